/*
 * Holds one asset's values as a mutable object. Each private field is read and written through a
 * matching public property whose getter returns the field and whose setter stores the value as
 * given. The constructor sets every default through those setters: strings start empty, numbers
 * start at zero and the three dates start null, so a new instance never begins with a null string.
 * No member computes anything, so monthlyDepreciation and accumDepreciation are stored rather than
 * derived from bookValue, residualValue or numberOfMonth, and whatever code fills the object must
 * keep them consistent.
 */
using System;
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Public, unlike the two internal record classes beside it, so code outside this assembly can
    /// use it. It has no base class other than object and does not override equality, so two
    /// instances holding the same values still compare unequal by reference.
    /// </summary>
    public class GLAssetsTable
    {
        /// <summary>
        /// DebuggerBrowsable Never hides each backing field from the debugger's variable windows,
        /// so while debugging the values appear only through the properties below; it has no effect
        /// at run time.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _assetID;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _assetName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private DateTime? _purchaseDate;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _bookValue;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _numberOfMonth;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _contraAccount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _expenseAccount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _residualValue;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _monthlyDepreciation;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _accumDepreciation;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private DateTime? _saleDate;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private DateTime? _lastPosted;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _departmentID;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _id;
        public string assetID
        {
            // NoInlining on each accessor stops the JIT from inlining it, so every property read
            // or write stays a real method call that shows in stack traces and profilers;
            // otherwise it behaves like a plain auto-property.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._assetID;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // The setter accepts null, so after assetID = null the constructor's empty-string
                // default no longer holds, and readers must then check for null.
                this._assetID = value;
            }
        }
        public string assetName
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._assetName;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // Like assetID, this is stored as given, including null or an empty string, with
                // no trimming and no length limit.
                this._assetName = value;
            }
        }
        public DateTime? purchaseDate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._purchaseDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // No order against saleDate is enforced, so a purchaseDate later than saleDate is
                // stored without complaint.
                this._purchaseDate = value;
            }
        }
        public decimal bookValue
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._bookValue;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // Stored as given, so negative values and values below residualValue are both
                // accepted.
                this._bookValue = value;
            }
        }
        public int numberOfMonth
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._numberOfMonth;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._numberOfMonth = value;
            }
        }
        public long contraAccount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._contraAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._contraAccount = value;
            }
        }
        public long expenseAccount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._expenseAccount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._expenseAccount = value;
            }
        }
        public decimal residualValue
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._residualValue;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._residualValue = value;
            }
        }
        public decimal monthlyDepreciation
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._monthlyDepreciation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // Setting this changes neither accumDepreciation nor bookValue, because each of
                // the three decimals changes only through its own setter.
                this._monthlyDepreciation = value;
            }
        }
        public decimal accumDepreciation
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._accumDepreciation;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // accumDepreciation never changes on its own: setting monthlyDepreciation to 100
                // twice leaves this at whatever was last assigned here, which is 0 for a new
                // instance.
                this._accumDepreciation = value;
            }
        }
        public DateTime? saleDate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._saleDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._saleDate = value;
            }
        }
        public DateTime? lastPosted
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._lastPosted;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._lastPosted = value;
            }
        }
        public long departmentID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._departmentID;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // 0L is the constructor default, so a zero here cannot be told apart from a value
                // that was never set.
                this._departmentID = value;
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
                // id is separate from the string assetID, and nothing ties the two together or
                // keeps either one unique.
                this._id = value;
            }
        }
        /// <summary>
        /// Assigns every default through the property setters rather than the fields, so any logic
        /// placed in a setter also runs during construction. The base() call is object's
        /// constructor.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLAssetsTable() : base()
        {
            // The two string assignments are the only ones that change a new object's state,
            // because without them assetID and assetName would start null; every other line
            // repeats the default the runtime already gives a field.
            this.assetID = string.Empty;
            this.assetName = string.Empty;
            this.purchaseDate = null;
            this.bookValue = decimal.Zero;
            this.numberOfMonth = 0;
            this.contraAccount = 0L;
            this.expenseAccount = 0L;
            this.residualValue = decimal.Zero;
            this.monthlyDepreciation = decimal.Zero;
            this.accumDepreciation = decimal.Zero;
            this.saleDate = null;
            this.lastPosted = null;
            this.departmentID = 0L;
            this.id = 0L;
        }
    }
}
