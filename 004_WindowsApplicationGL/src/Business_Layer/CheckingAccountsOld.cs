/*
 * Holds one checking account's settings as twenty-one settable properties over private fields:
 * identifiers, check format text, a memo flag, the last check number, a float balance and two
 * groups of five numbered text lines. Unlike the other classes here, its fields have no debugger
 * attribute and its constructor sets nothing. A new instance therefore has null for every string,
 * false for UseMemo and 0 for CurrentBalance. The class is internal, so only code in this assembly
 * can use it.
 */
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Internal: visible only inside this assembly.
    /// </summary>
    internal class CheckingAccountsOld
    {
        /// <summary>
        /// These fields have no DebuggerBrowsable attribute, so the debugger shows each value
        /// twice, once as the field and once as its property.
        /// </summary>
        private string p_AccountID;
        private string p_BankName;
        private string p_GLAccountID;
        private string p_CheckFormatAP;
        private string p_CheckFormatPR;
        private string p_Type;
        private bool p_UseMemo;
        private string p_LastCheckNumber;
        private float p_CurrentBalance;
        /// <summary>
        /// Five separate fields with no array or indexer over them, so code that fills or reads all
        /// five must name each one; the BankInfo fields below follow the same pattern.
        /// </summary>
        private string p_CompInfo1;
        private string p_CompInfo2;
        private string p_CompInfo3;
        private string p_CompInfo4;
        private string p_CompInfo5;
        private string p_BankInfo1;
        private string p_BankInfo2;
        private string p_BankInfo3;
        private string p_BankInfo4;
        private string p_BankInfo5;
        /// <summary>
        /// Routing and account numbers are held as text, so leading zeros such as in 000123 are
        /// kept, which a numeric type would drop.
        /// </summary>
        private string p_RoutingNumber;
        private string p_AccountNumber;

        /// <summary>
        /// Each accessor is written on one line but still carries NoInlining, so the JIT keeps it
        /// as a separate call.
        /// </summary>
        public string AccountID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_AccountID; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_AccountID = value; }
        }

        public string BankName
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankName = value; }
        }

        /// <summary>
        /// Stored as a string, while the chart classes hold account numbers as float, so matching
        /// this to a chart account needs a conversion between text and number.
        /// </summary>
        public string GLAccountID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_GLAccountID; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_GLAccountID = value; }
        }

        /// <summary>
        /// This string and CheckFormatPR below are two independent values; setting one does not
        /// change the other.
        /// </summary>
        public string CheckFormatAP
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CheckFormatAP; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CheckFormatAP = value; }
        }

        public string CheckFormatPR
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CheckFormatPR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CheckFormatPR = value; }
        }

        public string Type
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_Type; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_Type = value; }
        }

        /// <summary>
        /// False on a new instance, because the constructor leaves it at the runtime default.
        /// </summary>
        public bool UseMemo
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_UseMemo; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_UseMemo = value; }
        }

        /// <summary>
        /// Kept as text, so it holds whatever characters are assigned, including leading zeros.
        /// Producing the next number means parsing the text first, and that fails on an empty or
        /// null value.
        /// </summary>
        public string LastCheckNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_LastCheckNumber; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_LastCheckNumber = value; }
        }

        /// <summary>
        /// A float keeps about seven significant digits: assigning 123456.78f stores 123456.78125,
        /// so cents drift once balances reach six figures.
        /// </summary>
        public float CurrentBalance
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CurrentBalance; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CurrentBalance = value; }
        }

        public string CompInfo1
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CompInfo1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CompInfo1 = value; }
        }

        public string CompInfo2
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CompInfo2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CompInfo2 = value; }
        }

        public string CompInfo3
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CompInfo3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CompInfo3 = value; }
        }

        public string CompInfo4
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CompInfo4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CompInfo4 = value; }
        }

        public string CompInfo5
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_CompInfo5; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_CompInfo5 = value; }
        }

        public string BankInfo1
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankInfo1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankInfo1 = value; }
        }

        public string BankInfo2
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankInfo2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankInfo2 = value; }
        }

        public string BankInfo3
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankInfo3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankInfo3 = value; }
        }

        public string BankInfo4
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankInfo4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankInfo4 = value; }
        }

        public string BankInfo5
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_BankInfo5; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_BankInfo5 = value; }
        }

        public string RoutingNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_RoutingNumber; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_RoutingNumber = value; }
        }

        public string AccountNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get { return p_AccountNumber; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { p_AccountNumber = value; }
        }

        /// <summary>
        /// The body is empty, so every string property starts as null rather than empty, unlike
        /// CheckInfoOld. Callers must check for null before using BankName, AccountNumber or the
        /// other text values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public CheckingAccountsOld()
        {
        }
    }
}
