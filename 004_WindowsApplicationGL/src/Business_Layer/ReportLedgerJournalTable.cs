/*
 * Holds one journal entry record as plain data, with a set of report-level text and option values
 * kept next to it. Every field has a public property that only reads or writes its backing field.
 * There are no checks, conversions or links between members. The constructor puts each member into
 * a known empty state: zero for numbers, no value for the date, empty text for strings and false
 * for the flag. After that, callers fill the object in any order.
 */
using System;
using System.Runtime.CompilerServices;
using System.Diagnostics;
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Several values are kept twice, once as a number or date and once as a string. Setting one
    /// never updates the other. For example, assigning debitAmount = 125.50m leaves debitAmountStr
    /// as whatever it was before, an empty string after construction. Whoever fills the object must
    /// set both forms if consumers read both.
    /// </summary>
    internal class ReportLedgerJournalTable
    {
        /// <summary>
        /// DebuggerBrowsableState.Never hides this backing field from debugger variable windows, so
        /// only the matching property shows there. The same attribute on every field below stops
        /// each value from showing twice.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idLedger;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idDept;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private long _idJournal;
        
        /// <summary>
        /// Nullable, so a record can carry no entry date at all: HasValue is false. That is the
        /// state the constructor leaves it in.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<DateTime> _dateEntry;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _description;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _additionalEntryDesc;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _checkNumber;
        
        /// <summary>
        /// Stored as float, which keeps about seven significant digits. Whole numbers above
        /// 16,777,216 are not all exact: assigning 16777217 reads back as 16777216. The credit
        /// account number below follows the same rule.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private float _debitAccountNumber;
        
        /// <summary>
        /// decimal keeps base-10 amounts exactly, so a value like 0.10 is stored without binary
        /// rounding. The same holds for the credit amount.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal _debitAmount;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private float _creditAccountNumber;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal _creditAmount;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _subTitle;
        
        /// <summary>
        /// Text form of the entry date, kept apart from _dateEntry. Nothing in this type formats
        /// one into the other.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _dateEntryStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _deptStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _debitAccountNumberStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _creditAccountNumberStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _debitAmountStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _creditAmountStr;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _businessName;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _preparedBy;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _closingStatement;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _type;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _dateAndTime;
        
        /// <summary>
        /// The only boolean member. It defaults to false both through the constructor and through
        /// the type's own default.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private bool _showPageCount;
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _pageOptions;
        
        public long idLedger
        {
            // NoInlining tells the JIT to keep this accessor as a real call instead of folding it
            // into the caller. The accessor then appears as its own frame in stack traces and
            // profilers. Every accessor and the constructor carry the same attribute.
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idLedger;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idLedger = value;
            }
        }
        
        public long idDept
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idDept;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idDept = value;
            }
        }
        
        public long idJournal
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._idJournal;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._idJournal = value;
            }
        }
        
        /// <summary>
        /// The setter accepts null as well as a date. Readers must check HasValue before using
        /// Value, which throws InvalidOperationException when no date is set.
        /// </summary>
        public Nullable<DateTime> dateEntry
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._dateEntry;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._dateEntry = value;
            }
        }
        
        /// <summary>
        /// The constructor starts this at an empty string. The setter still accepts null, so after
        /// a caller assigns null, readers cannot assume a non-null value. This holds for every
        /// string property here.
        /// </summary>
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
        
        public string additionalEntryDesc
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._additionalEntryDesc;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._additionalEntryDesc = value;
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
        /// The setter stores the float as given, with no rounding or range check. Any precision
        /// lost to float happens when the caller converts its value to float.
        /// </summary>
        public float debitAccountNumber
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._debitAccountNumber;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._debitAccountNumber = value;
            }
        }
        
        public decimal debitAmount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._debitAmount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._debitAmount = value;
            }
        }
        
        public float creditAccountNumber
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._creditAccountNumber;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._creditAccountNumber = value;
            }
        }
        
        public decimal creditAmount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._creditAmount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._creditAmount = value;
            }
        }
        
        /// <summary>
        /// Like the members that follow, this value is not tied to a single entry. Each instance
        /// still carries its own copy, and nothing here shares it between instances.
        /// </summary>
        public string subTitle
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._subTitle;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._subTitle = value;
            }
        }
        
        public string dateEntryStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._dateEntryStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._dateEntryStr = value;
            }
        }
        
        public string deptStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._deptStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._deptStr = value;
            }
        }
        
        public string debitAccountNumberStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._debitAccountNumberStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._debitAccountNumberStr = value;
            }
        }
        
        public string creditAccountNumberStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._creditAccountNumberStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._creditAccountNumberStr = value;
            }
        }
        
        public string debitAmountStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._debitAmountStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._debitAmountStr = value;
            }
        }
        
        public string creditAmountStr
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._creditAmountStr;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._creditAmountStr = value;
            }
        }
        
        public string businessName
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._businessName;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._businessName = value;
            }
        }
        
        public string preparedBy
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._preparedBy;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._preparedBy = value;
            }
        }
        
        public string closingStatement
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._closingStatement;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._closingStatement = value;
            }
        }
        
        public string type
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._type;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._type = value;
            }
        }
        
        public string dateAndTime
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._dateAndTime;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._dateAndTime = value;
            }
        }
        
        /// <summary>
        /// No member in this type reads this flag. It only stores the caller's choice.
        /// </summary>
        public bool showPageCount
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._showPageCount;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._showPageCount = value;
            }
        }
        
        public string pageOptions
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._pageOptions;
            }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                this._pageOptions = value;
            }
        }

        /// <summary>
        /// Parameterless, so the type can be created with new() and filled through its setters. The
        /// body assigns every property so no member is left at a value the constructor did not
        /// choose.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public ReportLedgerJournalTable()
        {
            // Each default is assigned through the property rather than the field. Any logic later
            // added to a setter therefore also runs during construction.
            this.idLedger = ((long)(0));
            this.idDept = ((long)(0));
            this.idJournal = ((long)(0));
            // new Nullable<DateTime>() gives a value with HasValue false. It is not
            // DateTime.MinValue, so "no date" stays distinct from any real date.
            this.dateEntry = new Nullable<System.DateTime>();
            // Strings start as string.Empty rather than null. Code that reads Length or
            // concatenates right after construction gets "" instead of a NullReferenceException.
            this.description = string.Empty;
            this.additionalEntryDesc = string.Empty;
            this.checkNumber = string.Empty;
            // Casting 0 to float gives exactly 0.0f, which is also the field's type default. The
            // explicit assignment just makes the starting value visible.
            this.debitAccountNumber = ((float)(0));
            // Gives exactly zero as a decimal, so a total built from a new record starts at 0.
            this.debitAmount = ((decimal)(0));
            this.creditAccountNumber = ((float)(0));
            this.creditAmount = ((decimal)(0));
            this.subTitle = string.Empty;
            this.dateEntryStr = string.Empty;
            this.deptStr = string.Empty;
            // These string assignments come in a different order from the field declarations.
            // Order does not matter, because every setter writes only its own field.
            this.debitAmountStr = string.Empty;
            this.creditAmountStr = string.Empty;
            this.debitAccountNumberStr = string.Empty;
            this.creditAccountNumberStr = string.Empty;
            this.businessName = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.type = string.Empty;
            this.dateAndTime = string.Empty;
            // Same as the bool default. It is set here so every member is listed in one place.
            this.showPageCount = false;
            // Last assignment, which leaves the object fully defaulted. Nothing is computed at
            // construction time, so every other value comes from later setter calls.
            this.pageOptions = string.Empty;
        }
    }
}
