/*
 * Holds a signature record in memory: a numeric id, a description string and a System.Drawing
 * Image, each exposed through a plain get/set property.
 */
namespace WindowsApplication_AP.Business_Layer
{
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;

    internal class MainSignature
    {
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _id;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _description;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Image _signatureImage;

        /// <summary>
        /// A new instance has id 0, an empty description and no image, so callers must check
        /// signatureImage for null before drawing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public MainSignature()
        {
            this.id = 0L;
            this.description = string.Empty;
            this.signatureImage = null;
        }

        public string description
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._description;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._description = value;
            }
        }

        public long id
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._id;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._id = value;
            }
        }

        public Image signatureImage
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._signatureImage;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // The setter only swaps the reference; it does not dispose the previous Image, so
                // releasing an image's resources is left to whoever created it.
                this._signatureImage = value;
            }
        }
    }
}
