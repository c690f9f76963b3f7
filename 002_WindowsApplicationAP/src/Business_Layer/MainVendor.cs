/*
 * Holds one vendor record in memory: fifteen private backing fields, each exposed through a public
 * get/set property that stores and returns the value with no checks. The constructor gives every
 * property a starting value: text fields start empty except type1099, which takes the class
 * constant; numeric fields start at zero, activeVendor starts false and both dates start without a
 * value. Unlike the other record classes here, this one is public, so it can be used from outside
 * its assembly.
 */
namespace WindowsApplication_AP.Business_Layer
{
    using System;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;

    public class MainVendor
    {
        /// <summary>
        /// Starting value for type1099, so a new vendor begins with this constant rather than an
        /// empty string; being private, it is visible only inside this class.
        /// </summary>
        private const string DefaultType1099 = "UNREADABLE_STRING";

        /// <summary>
        /// Fields are hidden from debugger windows by DebuggerBrowsable Never, leaving only the
        /// properties visible while debugging.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _accountNumber;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _comments;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _federalId;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _paymentTerms;
        /// <summary>
        /// discountPercentage is a float, so values such as 0.1f are stored as binary
        /// approximations; the class does not fix whether a value is a fraction or a whole percent.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private float _discountPercentage;
        /// <summary>
        /// numberOfDaysForDiscount and paymentTerms are independent ints; nothing compares the two
        /// values or rejects negatives.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _numberOfDaysForDiscount;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _type1099;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _boxNumber1099;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _vendorID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _vendorName;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _id;
        /// <summary>
        /// idAddressInfo holds only the key of an address record and starts at 0; no address object
        /// is loaded or kept here.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idAddressInfo;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private bool _activeVendor;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _createDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _changeDate;

        /// <summary>
        /// NoInlining on the constructor and every accessor keeps each as a separate call that
        /// shows in stack traces.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public MainVendor()
        {
            this.accountNumber = string.Empty;
            this.comments = string.Empty;
            this.federalId = string.Empty;
            this.paymentTerms = 0;
            this.discountPercentage = 0f;
            this.numberOfDaysForDiscount = 0;
            // type1099 is the only text field not started empty; boxNumber1099 still starts empty,
            // so the two can disagree until a caller sets both.
            this.type1099 = DefaultType1099;
            this.boxNumber1099 = string.Empty;
            this.vendorID = string.Empty;
            this.vendorName = string.Empty;
            this.id = 0L;
            this.idAddressInfo = 0L;
            // activeVendor starts false, so a newly built vendor counts as inactive until a caller
            // sets the flag.
            this.activeVendor = false;
            this.createDate = new DateTime?();
            this.changeDate = new DateTime?();
        }

        public string accountNumber
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._accountNumber;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._accountNumber = value;
            }
        }

        public bool activeVendor
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._activeVendor;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._activeVendor = value;
            }
        }

        public string boxNumber1099
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._boxNumber1099;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._boxNumber1099 = value;
            }
        }

        /// <summary>
        /// Named changeDate, as in the departments class, while the check register class uses
        /// changedDate.
        /// </summary>
        public System.DateTime? changeDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._changeDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._changeDate = value;
            }
        }

        public string comments
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._comments;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._comments = value;
            }
        }

        public DateTime? createDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._createDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._createDate = value;
            }
        }

        public float discountPercentage
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._discountPercentage;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._discountPercentage = value;
            }
        }

        /// <summary>
        /// federalId is stored as plain text with no format check; whatever string is set is
        /// returned unchanged.
        /// </summary>
        public string federalId
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._federalId;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._federalId = value;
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

        public long idAddressInfo
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idAddressInfo;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idAddressInfo = value;
            }
        }

        public int numberOfDaysForDiscount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._numberOfDaysForDiscount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._numberOfDaysForDiscount = value;
            }
        }

        public int paymentTerms
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._paymentTerms;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._paymentTerms = value;
            }
        }

        public string type1099
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._type1099;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // The setter accepts any string, including null or empty, and replaces the
                // constant default without checks.
                this._type1099 = value;
            }
        }

        public string vendorID
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._vendorID;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._vendorID = value;
            }
        }

        public string vendorName
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._vendorName;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // vendorName is stored separately from vendorID and id; the class does not check
                // that any of the three is unique or non-empty.
                this._vendorName = value;
            }
        }
    }
}
