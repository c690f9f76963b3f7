using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Drawing;

namespace WindowsApplication_AP.Properties
{
    [DebuggerNonUserCode]
    [GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0")]
    internal class Resources
    {
        private static ResourceManager resourceMan;

        private static CultureInfo resourceCulture;

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal Resources()
        {
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                bool flag = Resources.resourceMan == null;
                if (flag)
                {
                    ResourceManager resourceManager = new ResourceManager("WindowsApplication_AP.Properties.Resources", typeof(Resources).Assembly);
                    Resources.resourceMan = resourceManager;
                }
                return Resources.resourceMan;
            }
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static CultureInfo Culture
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.resourceCulture;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                Resources.resourceCulture = value;
            }
        }

        internal static Bitmap _24
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("_24", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Accounting_Add
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Accounting-Add", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Accounting_Add1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Accounting-Add1", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Accounting_Information
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Accounting-Information", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Calculator
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Calculator", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Check_Book
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Check-Book", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Payment_Modes1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Payment-Modes1", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Portfolio_Configuration
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Portfolio-Configuration", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Records_Information
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Records-Information", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static Bitmap Red_X
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                object @object = Resources.ResourceManager.GetObject("Red-X", Resources.resourceCulture);
                return (Bitmap)@object;
            }
        }

        internal static string AllDepartmentsConsolidated
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.ResourceManager.GetString("AllDepartmentsConsolidated", Resources.resourceCulture);
            }
        }

        internal static string AllDepartmentsNotConsolidated
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.ResourceManager.GetString("AllDepartmentsNotConsolidated", Resources.resourceCulture);
            }
        }

        internal static string DateCannotBeEmpty
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.ResourceManager.GetString("DateCannotBeEmpty", Resources.resourceCulture);
            }
        }

        internal static string ErrorOnForm
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.ResourceManager.GetString("ErrorOnForm", Resources.resourceCulture);
            }
        }

        internal static string ThisDepartmentNumberInvalid
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return Resources.ResourceManager.GetString("ThisDepartmentNumberInvalid", Resources.resourceCulture);
            }
        }
    }
}
