/*
 * Holds five pieces of text about a check and an invoice as settable string properties. The
 * constructor starts all five at empty, so none reads as null until a caller assigns null. The
 * class is internal, so code outside this assembly cannot use it.
 */
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Internal: only types in the same assembly can create or read it.
    /// </summary>
    internal class CheckInfoOld
    {
        /// <summary>
        /// Hides the backing field from debugger variable windows; each field in this class carries
        /// the same attribute.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_postID;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_checkMemo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_checkingAccountID;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_invoiceNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_invoiceDate;

        /// <summary>
        /// The post id is held as text, so any numeric ordering or lookup must convert it first.
        /// </summary>
        public string postID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_postID;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_postID = value;
            }
        }
        public string checkMemo
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_checkMemo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_checkMemo = value;
            }
        }
        public string checkingAccountID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_checkingAccountID;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_checkingAccountID = value;
            }
        }
        public string invoiceNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_invoiceNumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_invoiceNumber = value;
            }
        }
        /// <summary>
        /// The invoice date is kept as text, not a DateTime. Any string is accepted, including the
        /// empty one the constructor sets, and nothing here parses or checks it.
        /// </summary>
        public string invoiceDate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_invoiceDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_invoiceDate = value;
            }
        }

        /// <summary>
        /// Each string starts at string.Empty, so callers can read Length or concatenate without a
        /// null check unless they assign null themselves.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public CheckInfoOld()
        {
            postID = string.Empty;
            checkMemo = string.Empty;
            checkingAccountID = string.Empty;
            invoiceNumber = string.Empty;
            invoiceDate = string.Empty;
        }
    }
}
