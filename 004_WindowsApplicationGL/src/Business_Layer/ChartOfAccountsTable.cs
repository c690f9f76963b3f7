/*
 * Holds one chart-of-accounts row. Eight debugger-hidden fields behind NoInlining properties are
 * set by the constructor. Six auto-properties marked Browsable(false) add a derived start-of-range
 * value, in-use dates, inventory marks and a list of account ids. A new instance starts with zero
 * ids, inactive, an empty name, a MinValue effective date, no inactive date and an empty list. The
 * enum names three inventory-related account types whose underlying values are 8, 9 and 10.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class ChartOfAccountsTable
    {
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long p_id;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long p_idGroup;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool p_accountActive;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_accountNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string p_accountName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private short p_accountCashFlow;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private float p_accountConsolidateThru;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int p_accountType;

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
        /// <summary>
        /// Float: account numbers above 16,777,216 are not all exact, and accountConsolidateFrom
        /// returns this same value.
        /// </summary>
        public float accountNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountNumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountNumber = value;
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
        /// Short, so values outside -32,768 to 32,767 cannot be stored.
        /// </summary>
        public short accountCashFlow
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountCashFlow;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountCashFlow = value;
            }
        }
        public float accountConsolidateThru
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return p_accountConsolidateThru;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                p_accountConsolidateThru = value;
            }
        }
        /// <summary>
        /// A plain int, so comparing it with ACCOUNT_TYPES needs a cast, for example accountType ==
        /// (int)ACCOUNT_TYPES.COST_OF_SALE for the value 9.
        /// </summary>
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
        /// An account as the older statements read it: the account types of the inventory accounts
        /// (as in chartOfAccounts), the start of a consolidated account's range (the account
        /// itself, through accountConsolidateThru), the dates it is in use (effective from the
        /// start, no inactive date: the chart does not store them), and the inventory and grouped
        /// accounts' marks, which the chart does not store either. They are no columns of the
        /// combos the chart is bound to.
        /// </summary>
        public enum ACCOUNT_TYPES
        {
            /// <summary>
            /// No member is 0, so the int 0 that the constructor gives accountType, and that
            /// inventoryType starts with, matches none of these names; default(ACCOUNT_TYPES) is
            /// also an unnamed 0.
            /// </summary>
            INVENTORY = 8,
            COST_OF_SALE = 9,
            INVENTORY_ENDING = 10
        }

        /// <summary>
        /// Browsable(false) makes TypeDescriptor-based views, such as a PropertyGrid or the columns
        /// a DataGridView generates on its own, leave this property out; each property below is
        /// marked the same way.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public float accountConsolidateFrom { get { return accountNumber; } }
        [System.ComponentModel.Browsable(false)]
        public System.DateTime effectiveDate { get; set; }
        [System.ComponentModel.Browsable(false)]
        public System.DateTime? inactiveDate { get; set; }
        [System.ComponentModel.Browsable(false)]
        public bool isInventory { get; set; }
        /// <summary>
        /// Starts at 0, which is none of the ACCOUNT_TYPES values, and nothing here links it to
        /// isInventory.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public int inventoryType { get; set; }
        /// <summary>
        /// The property initializer runs before the constructor body, so every new instance has its
        /// own empty list, never a shared one; the setter still lets a caller replace it with null.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        public System.Collections.Generic.List<long> accounts { get; set; } = new System.Collections.Generic.List<long>();

        /// <summary>
        /// Sets only the eight field-backed properties; the auto-properties keep their initializer
        /// or default values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public ChartOfAccountsTable()
        {
            id = 0L;
            idGroup = 0L;
            accountActive = false;
            accountName = string.Empty;
            accountNumber = 0f;
            accountCashFlow = 0;
            accountConsolidateThru = 0f;
            accountType = 0;
        }
    }
}
