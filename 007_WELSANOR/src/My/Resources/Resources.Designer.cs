namespace WELSANOR.My.Resources
{
    using System.CodeDom.Compiler;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Globalization;
    using System.Resources;
    using System.Runtime.CompilerServices;

    [global::Microsoft.VisualBasic.HideModuleName,
     DebuggerNonUserCode,
     GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder",
     "4.0.0.0"), global::Microsoft.VisualBasic.CompilerServices.StandardModule]
    internal sealed class Resources
    {
        private static ResourceManager resourceMan;

        private static CultureInfo resourceCulture;

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static ResourceManager ResourceManager
        {
            get;
        }

        [EditorBrowsable(EditorBrowsableState.Advanced)]
        internal static CultureInfo Culture
        {
            get { return null; }
            set { }
        }
    }
}
