/*
 * Holds one chart-of-accounts record as a mutable bag of values with no logic of its own. Every
 * value lives in a private field that is read and written only through a matching public property.
 * The constructor gives each property a starting value: empty text for the two strings, and zero
 * or false for the rest. Nothing in the class checks or connects its values. For example, the text
 * type and the integer accountType are stored apart, and setting one leaves the other as it was.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class ChartAccountDataTransfer
    {
        /// <summary>
        /// DebuggerBrowsableState.Never hides this backing field from the debugger's variable
        /// windows, so each value shows only once, under its property; each private field below
        /// carries the same attribute.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_account;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_accountName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private short p_cashFlow;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_consThru;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_type;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool p_subGroup;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool p_accountActive;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool p_isChartAccount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long p_id;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long p_idGroup;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_totalAccount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int p_accountType;

        /// <summary>
        /// A float keeps whole numbers exact only up to 16,777,216. A larger value such as
        /// 16,777,217 is stored as 16,777,216, so two account numbers that far up can read back as
        /// equal.
        /// </summary>
        public float account
        {
            // NoInlining on each accessor makes the JIT keep the getter and setter as real method
            // calls, so they stay visible in stack traces and profilers. Every accessor and the
            // constructor in this class are marked the same way.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_account;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_account = value;
            }
        }
        public string accountName
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountName;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountName = value;
            }
        }
        /// <summary>
        /// A short ranges from -32,768 to 32,767, so any value assigned from a wider integer must
        /// be cast, and a cast value outside that range wraps in an unchecked context.
        /// </summary>
        public short cashFlow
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
        /// Stored as a float like account, with the same exact-integer limit; nothing here ties it
        /// to account or checks that it is not below account.
        /// </summary>
        public float consThru
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_consThru;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_consThru = value;
            }
        }
        /// <summary>
        /// Free text that is kept apart from the integer accountType below; no code here keeps the
        /// two in step.
        /// </summary>
        public string type
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_type;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_type = value;
            }
        }
        public bool subGroup
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_subGroup;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_subGroup = value;
            }
        }
        public bool accountActive
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountActive;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountActive = value;
            }
        }
        public bool isChartAccount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_isChartAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_isChartAccount = value;
            }
        }
        public long id
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_id;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_id = value;
            }
        }
        /// <summary>
        /// Same long type as id, so it can hold another record's id value; nothing here checks that
        /// such a record exists.
        /// </summary>
        public long idGroup
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_idGroup;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_idGroup = value;
            }
        }
        /// <summary>
        /// Float sums build up rounding error: adding 0.1f ten times into this field gives about
        /// 1.0000001, not 1, so compare totals with a tolerance rather than with ==.
        /// </summary>
        public float totalAccount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_totalAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_totalAccount = value;
            }
        }
        public int accountType
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountType;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountType = value;
            }
        }

        /// <summary>
        /// The constructor assigns through the properties rather than the fields, so any logic
        /// later added to a setter also runs for the starting values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public ChartAccountDataTransfer()
        {
            account = 0f;
            // Starting the strings at string.Empty means a new instance returns non-null text
            // until a caller assigns null explicitly.
            accountName = string.Empty;
            cashFlow = 0;
            consThru = 0f;
            type = string.Empty;
            // These false and zero assignments match the values the runtime already gives new
            // fields, so a new instance starts all-zero and all-false either way.
            subGroup = false;
            accountActive = false;
            isChartAccount = false;
            id = 0L;
            idGroup = 0L;
            totalAccount = 0f;
            accountType = 0;
        }
    }
}
