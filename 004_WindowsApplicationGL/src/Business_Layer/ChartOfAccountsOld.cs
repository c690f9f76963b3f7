/*
 * Holds an account's number, name, type text, cash-flow value and consolidate-through value in
 * five settable properties, each backed by a private field that is hidden from the debugger. The
 * constructor starts the text at empty and the numbers at zero.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class ChartOfAccountsOld
    {
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_acctNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_acctName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_acctType;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_cashFlow;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_consolidateThru;

        /// <summary>
        /// A float holds integers exactly only up to 16,777,216, so larger account numbers lose
        /// their last digits.
        /// </summary>
        public float acctNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_acctNumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_acctNumber = value;
            }
        }
        public string acctName
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_acctName;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_acctName = value;
            }
        }
        public string acctType
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_acctType;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_acctType = value;
            }
        }
        /// <summary>
        /// Unlike the short cashFlow of ChartAccountDataTransfer and ChartOfAccountsTable, this is
        /// a float. It can hold fractions, and copying it into either of those would need an
        /// explicit cast.
        /// </summary>
        public float cashFlow
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_cashFlow;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_cashFlow = value;
            }
        }
        /// <summary>
        /// Float, with the same exact-integer limit as acctNumber; nothing here checks its order
        /// against acctNumber.
        /// </summary>
        public float consolidateThru
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_consolidateThru;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_consolidateThru = value;
            }
        }

        /// <summary>
        /// Assigning through the properties sends the starting values through the same setters
        /// callers use.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public ChartOfAccountsOld()
        {
            acctNumber = 0f;
            acctName = string.Empty;
            acctType = string.Empty;
            cashFlow = 0f;
            consolidateThru = 0f;
        }
    }
}
