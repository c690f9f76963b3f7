/*
 * Holds one detail line as a mutable object of six values: an amount, a credit flag and four long
 * identifiers. Each value sits in a private field behind a public get/set property that stores
 * whatever it is given. The constructor sets every value through those properties, and credit is
 * the only default that is not zero.
 */
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Internal, so only code in the same assembly can create or read these objects.
    /// </summary>
    internal class GLRecurringEntriesDetailsTable
    {
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _amount;
        /// <summary>
        /// _credit is a two-state flag kept apart from _amount; the class does not tie the sign of
        /// _amount to it, so a negative amount with credit true is stored as given.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool _credit;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _id;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idDepartment;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idAccount;
        /// <summary>
        /// _idRecurringEntries is a long that defaults to 0L; this class stores it but does not
        /// check it against any other object.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idRecurringEntries;
        public decimal amount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._amount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // Stored with full decimal precision and no rounding here, so 10.005 stays 10.005.
                this._amount = value;
            }
        }
        public bool credit
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._credit;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._credit = value;
            }
        }
        public long id
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._id;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._id = value;
            }
        }
        public long idDepartment
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idDepartment;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._idDepartment = value;
            }
        }
        public long idAccount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._idAccount = value;
            }
        }
        public long idRecurringEntries
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idRecurringEntries;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._idRecurringEntries = value;
            }
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLRecurringEntriesDetailsTable() : base()
        {
            this.amount = decimal.Zero;
            // credit starts true, so a new line left untouched reads credit = true with amount 0,
            // and a caller that wants the other state must set it explicitly.
            this.credit = true;
            // The four identifiers start at 0L, so a zero identifier cannot be told apart from one
            // that was never assigned.
            this.id = 0L;
            this.idDepartment = 0L;
            this.idAccount = 0L;
            this.idRecurringEntries = 0L;
        }
    }
}
