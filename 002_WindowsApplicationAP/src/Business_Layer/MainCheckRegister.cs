/*
 * Holds one check-register record in memory as a plain data object: twenty private backing fields,
 * each exposed through a public get/set property that reads or writes that field directly, with no
 * checks or side effects. The constructor writes a starting value into every property, so a
 * freshly built instance has no null strings. Text fields start empty, numeric and identifier
 * fields start at zero, flags start false, and every nullable date starts without a value. Nothing
 * in the class derives one field from another, so properties can be set in any order.
 */
namespace WindowsApplication_AP.Business_Layer
{
    using System;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;

    internal class MainCheckRegister
    {
        /// <summary>
        /// Each backing field is marked DebuggerBrowsable Never, which hides it from debugger
        /// variable and watch windows so that only the matching public property shows; the
        /// attribute changes nothing at run time.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _id;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _memoCheck;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private short _checkType;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _checkDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal _checkTotalAmount;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idCheckingAccount;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _oldAccountCode;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private short _prEntryMethod;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _prBeginPeriodDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _prEndPeriodDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private float _prWeeksWorked;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private bool _prDirectDeposit;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private bool _checkVoid;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _createDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTime? _changedDate;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _checkNumber;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idEmployee;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private short _userID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _postID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private bool _glPosted;

        /// <summary>
        /// NoInlining here and on every accessor keeps each member a real call, so it appears in
        /// stack traces and profilers and the JIT cannot fold it into the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public MainCheckRegister()
        {
            // Every default is written through the property setter rather than the field; since
            // each setter only stores its value, the outcome is the same as writing the fields
            // directly.
            this.id = 0L;
            // Text fields start as empty strings, not null, so code that reads memoCheck,
            // oldAccountCode or checkNumber on a fresh instance can call string members without a
            // null test.
            this.memoCheck = string.Empty;
            this.checkType = 0;
            // new DateTime?() is a nullable with HasValue false, so checkDate, both payroll period
            // dates, createDate and changedDate all start without a value, and reading .Value
            // throws until one is set.
            this.checkDate = new DateTime?();
            this.checkTotalAmount = 0M;
            this.idCheckingAccount = 0L;
            this.oldAccountCode = string.Empty;
            this.prEntryMethod = 0;
            this.prBeginPeriodDate = new DateTime?();
            this.prEndPeriodDate = new DateTime?();
            this.prWeeksWorked = 0f;
            this.prDirectDeposit = false;
            this.checkVoid = false;
            this.createDate = new DateTime?();
            this.changedDate = new DateTime?();
            this.checkNumber = string.Empty;
            this.idEmployee = 0L;
            this.userID = 0;
            this.postID = 0L;
            // The last assignment leaves glPosted false, so a new record starts with this flag
            // cleared along with prDirectDeposit and checkVoid.
            this.glPosted = false;
        }

        /// <summary>
        /// Spelled changedDate here, while the departments and vendor classes use changeDate; code
        /// that binds or maps properties by name must use this spelling for check records.
        /// </summary>
        public System.DateTime? changedDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._changedDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // Setters store what they are given with no range, null or consistency checks, so
                // null can be written back into any string property after construction.
                this._changedDate = value;
            }
        }

        public System.DateTime? checkDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._checkDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                // Nothing ties checkDate to createDate or changedDate; any ordering between these
                // dates comes only from what the caller writes.
                this._checkDate = value;
            }
        }

        public string checkNumber
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._checkNumber;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._checkNumber = value;
            }
        }

        /// <summary>
        /// checkType, prEntryMethod and userID are short, with a range of -32768 to 32767; writing
        /// an int needs an explicit cast, which wraps in an unchecked context, so (short)40000
        /// becomes -25536.
        /// </summary>
        public short checkType
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._checkType;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._checkType = value;
            }
        }

        public bool checkVoid
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._checkVoid;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._checkVoid = value;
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

        /// <summary>
        /// Any decimal is accepted, including zero and negative amounts; the class does not compare
        /// the total with any other field.
        /// </summary>
        public decimal checkTotalAmount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._checkTotalAmount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._checkTotalAmount = value;
            }
        }

        public bool glPosted
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._glPosted;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._glPosted = value;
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

        /// <summary>
        /// The identifier properties id, idCheckingAccount, idEmployee and postID are plain long
        /// values that start at 0; the class holds no reference to the related objects.
        /// </summary>
        public long idCheckingAccount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idCheckingAccount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idCheckingAccount = value;
            }
        }

        public long idEmployee
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idEmployee;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idEmployee = value;
            }
        }

        public string memoCheck
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._memoCheck;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._memoCheck = value;
            }
        }

        public string oldAccountCode
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._oldAccountCode;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._oldAccountCode = value;
            }
        }

        public long postID
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._postID;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._postID = value;
            }
        }

        public short prEntryMethod
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._prEntryMethod;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._prEntryMethod = value;
            }
        }

        public DateTime? prBeginPeriodDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._prBeginPeriodDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._prBeginPeriodDate = value;
            }
        }

        /// <summary>
        /// The end date is not checked against prBeginPeriodDate, so an end that falls before the
        /// begin date is stored as given.
        /// </summary>
        public DateTime? prEndPeriodDate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._prEndPeriodDate;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._prEndPeriodDate = value;
            }
        }

        public bool prDirectDeposit
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._prDirectDeposit;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._prDirectDeposit = value;
            }
        }

        public float prWeeksWorked
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._prWeeksWorked;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._prWeeksWorked = value;
            }
        }

        /// <summary>
        /// userID is a short while the other identifiers are long, so a value taken from a long
        /// source must be narrowed before assignment.
        /// </summary>
        public short userID
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._userID;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._userID = value;
            }
        }
    }
}
