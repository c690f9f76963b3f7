/*
 * Holds the values for one check print job as a flat set of properties: business and bank details,
 * payee and vendor, invoice data, an unnumbered account line plus five numbered ones, amounts and
 * totals, the three MICR strings, an image, and a few flags, counts and ids. Nothing here formats,
 * computes or validates, so every amount and date is held as text that the caller has already
 * built. Each property wraps a private field that is hidden from the debugger. The constructor
 * goes through the setters once to give the object a known starting state before any caller writes
 * to it.
 */
using System.Drawing;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer {
    /// <summary>
    /// Has no base type, interface or change notification, so an instance is only a bag of values.
    /// No property depends on another, so totals and the per-line amounts agree only if the caller
    /// sets them to agree.
    /// </summary>
    public class GLPrintChecksTable {
        /// <summary>
        /// DebuggerBrowsable set to Never keeps this field, and each field below that carries the
        /// same attribute, out of the debugger's variable windows, so a watch on an instance shows
        /// only the public properties. Inside this class each field is read and written only
        /// through its matching property, including in the constructor.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _business;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _checkDate;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _checkNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _invoiceNo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _invoiceDate;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _invoiceDescription;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _acctNumberOrCreditCard;
        /// <summary>
        /// _accountNumber, _description and _department stand apart from the numbered sets below,
        /// and _amountPaid further down is the fourth member of that unnumbered set. None of them
        /// is linked to a numbered set.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description;
        /// <summary>
        /// Fields ending in 1 to 5 make five parallel sets of account number, description, amount
        /// paid and department. No array or loop ties them together, so a sixth set would need its
        /// own four fields, four properties and four constructor lines.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber3;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description3;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid3;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department3;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber4;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description4;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid4;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department4;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _accountNumber5;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _description5;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid5;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department5;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _checkMemo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _businessAddress;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _bankName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _bankAddress;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _department;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _payAmountInWords;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _payToName;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _remittedTo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountDue;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountPaid;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _amountDiscount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _totalAmountDue;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _totalAmountDiscount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _totalAmountPaid;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _totalAmountPaidCheck;
        /// <summary>
        /// The three MICR fields are separate strings with no length or character checks, so
        /// whatever is stored is returned unchanged.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _checkNumberMICR;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _routingNumberMICR;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _bankAccountNumberMICR;
        /// <summary>
        /// _printed, _checkPreview and _multipleEntries are the only bool fields. Each starts false
        /// because that is the default for bool, whatever the constructor assigns.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool _printed;
        /// <summary>
        /// _checkFormat is an int that has no meaning inside this class. It is only stored and
        /// returned, so the meaning of each value lies with the code that reads it.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _checkFormat;
        /// <summary>
        /// Both ids are long and start at 0L. Nothing in this class looks them up or checks that
        /// they refer to anything.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idMainSignature;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idSpecialCheck;
        /// <summary>
        /// This is the only reference-type field that is not a string. It stays null until a caller
        /// assigns an image.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Drawing.Image _image;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _numberOfChecks;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool _checkPreview;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _payToVendor;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _payToVendorAddress;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _pageOptions;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool _multipleEntries;

        /// <summary>
        /// Backed by _business, not a field named after the property, so a text search for one name
        /// will not find the other.
        /// </summary>
        public string businessName {
            get {
                return this._business;
            }
            set {
                // The inequality test only skips rewriting an equal value. No event or flag
                // follows either way, so the setter acts like a plain assignment. For strings, !=
                // compares contents: setting "ABC" over "ABC" writes nothing, while setting null
                // over "ABC" stores null, because no setter here guards against null.
                if ((this._business != value)) {
                    this._business = value;
                }
            }
        }
        
        /// <summary>
        /// The check date is kept as text and is never parsed, so an impossible date is stored and
        /// returned as given.
        /// </summary>
        public string checkDate {
            get {
                return this._checkDate;
            }
            set {
                if ((this._checkDate != value)) {
                    this._checkDate = value;
                }
            }
        }
        
        /// <summary>
        /// Separate from checkNumberMICR. Setting one never updates the other, so a caller that
        /// changes the check number must set both.
        /// </summary>
        public string checkNumber {
            get {
                return this._checkNumber;
            }
            set {
                if ((this._checkNumber != value)) {
                    this._checkNumber = value;
                }
            }
        }

        public string invoiceNo {
            get {
                return this._invoiceNo;
            }
            set {
                if ((this._invoiceNo != value)) {
                    this._invoiceNo = value;
                }
            }
        }
        
        public string invoiceDate {
            get {
                return this._invoiceDate;
            }
            set {
                if ((this._invoiceDate != value)) {
                    this._invoiceDate = value;
                }
            }
        }
        
        public string invoiceDescription {
            get {
                return this._invoiceDescription;
            }
            set {
                if ((this._invoiceDescription != value)) {
                    this._invoiceDescription = value;
                }
            }
        }
        
        /// <summary>
        /// One string serves either kind of value, and nothing checks which kind it holds.
        /// </summary>
        public string acctNumberOrCreditCard {
            get {
                return this._acctNumberOrCreditCard;
            }
            set {
                if ((this._acctNumberOrCreditCard != value)) {
                    this._acctNumberOrCreditCard = value;
                }
            }
        }
        
        public string accountNumber {
            get {
                return this._accountNumber;
            }
            set {
                if ((this._accountNumber != value)) {
                    this._accountNumber = value;
                }
            }
        }
        
        /// <summary>
        /// Part of the unnumbered set with accountNumber and department. It has no link to
        /// description1 through description5.
        /// </summary>
        public string description {
            get {
                return this._description;
            }
            set {
                if ((this._description != value)) {
                    this._description = value;
                }
            }
        }

        /// <summary>
        /// First of the numbered sets. Its description, amount and department use the suffix 1 and
        /// are set independently.
        /// </summary>
        public string accountNumber1 {
            get {
                return this._accountNumber1;
            }
            set {
                if ((this._accountNumber1 != value)) {
                    this._accountNumber1 = value;
                }
            }
        }
        
        public string description1 {
            get {
                return this._description1;
            }
            set {
                if ((this._description1 != value)) {
                    this._description1 = value;
                }
            }
        }
        
        /// <summary>
        /// Kept as text, not a number. Nothing adds amountPaid1 through amountPaid5 into amountPaid
        /// or totalAmountPaid, so the totals hold whatever the caller last stored.
        /// </summary>
        public string amountPaid1 {
            get {
                return this._amountPaid1;
            }
            set {
                if ((this._amountPaid1 != value)) {
                    this._amountPaid1 = value;
                }
            }
        }
        
        public string department1 {
            get {
                return this._department1;
            }
            set {
                if ((this._department1 != value)) {
                    this._department1 = value;
                }
            }
        }

        /// <summary>
        /// Second numbered set. It works the same way as set 1, through its own fields.
        /// </summary>
        public string accountNumber2 {
            get {
                return this._accountNumber2;
            }
            set {
                if ((this._accountNumber2 != value)) {
                    this._accountNumber2 = value;
                }
            }
        }
        
        public string description2 {
            get {
                return this._description2;
            }
            set {
                if ((this._description2 != value)) {
                    this._description2 = value;
                }
            }
        }
        
        public string amountPaid2 {
            get {
                return this._amountPaid2;
            }
            set {
                if ((this._amountPaid2 != value)) {
                    this._amountPaid2 = value;
                }
            }
        }
        
        public string department2 {
            get {
                return this._department2;
            }
            set {
                if ((this._department2 != value)) {
                    this._department2 = value;
                }
            }
        }

        /// <summary>
        /// Third numbered set. Nothing requires sets 1 and 2 to be filled before this one.
        /// </summary>
        public string accountNumber3 {
            get {
                return this._accountNumber3;
            }
            set {
                if ((this._accountNumber3 != value)) {
                    this._accountNumber3 = value;
                }
            }
        }
        
        public string description3 {
            get {
                return this._description3;
            }
            set {
                if ((this._description3 != value)) {
                    this._description3 = value;
                }
            }
        }
        
        public string amountPaid3 {
            get {
                return this._amountPaid3;
            }
            set {
                if ((this._amountPaid3 != value)) {
                    this._amountPaid3 = value;
                }
            }
        }
        
        public string department3 {
            get {
                return this._department3;
            }
            set {
                if ((this._department3 != value)) {
                    this._department3 = value;
                }
            }
        }

        /// <summary>
        /// Fourth numbered set. It has the same pass-through setters as the others.
        /// </summary>
        public string accountNumber4 {
            get {
                return this._accountNumber4;
            }
            set {
                if ((this._accountNumber4 != value)) {
                    this._accountNumber4 = value;
                }
            }
        }
        
        public string description4 {
            get {
                return this._description4;
            }
            set {
                if ((this._description4 != value)) {
                    this._description4 = value;
                }
            }
        }
        
        public string amountPaid4 {
            get {
                return this._amountPaid4;
            }
            set {
                if ((this._amountPaid4 != value)) {
                    this._amountPaid4 = value;
                }
            }
        }
        
        public string department4 {
            get {
                return this._department4;
            }
            set {
                if ((this._department4 != value)) {
                    this._department4 = value;
                }
            }
        }

        /// <summary>
        /// Fifth and last numbered set. No property in this class holds a sixth.
        /// </summary>
        public string accountNumber5 {
            get {
                return this._accountNumber5;
            }
            set {
                if ((this._accountNumber5 != value)) {
                    this._accountNumber5 = value;
                }
            }
        }
        
        public string description5 {
            get {
                return this._description5;
            }
            set {
                if ((this._description5 != value)) {
                    this._description5 = value;
                }
            }
        }
        
        public string amountPaid5 {
            get {
                return this._amountPaid5;
            }
            set {
                if ((this._amountPaid5 != value)) {
                    this._amountPaid5 = value;
                }
            }
        }
        
        public string department5 {
            get {
                return this._department5;
            }
            set {
                if ((this._department5 != value)) {
                    this._department5 = value;
                }
            }
        }
        
        /// <summary>
        /// Stored as given. No length limit is applied here.
        /// </summary>
        public string checkMemo {
            get {
                return this._checkMemo;
            }
            set {
                if ((this._checkMemo != value)) {
                    this._checkMemo = value;
                }
            }
        }

        /// <summary>
        /// The business address is a single string, so any line breaks or separators come from the
        /// caller.
        /// </summary>
        public string businessAddress {
            get {
                return this._businessAddress;
            }
            set {
                if ((this._businessAddress != value)) {
                    this._businessAddress = value;
                }
            }
        }
        
        public string bankName {
            get {
                return this._bankName;
            }
            set {
                if ((this._bankName != value)) {
                    this._bankName = value;
                }
            }
        }
        
        public string bankAddress {
            get {
                return this._bankAddress;
            }
            set {
                if ((this._bankAddress != value)) {
                    this._bankAddress = value;
                }
            }
        }
        
        public string department {
            get {
                return this._department;
            }
            set {
                if ((this._department != value)) {
                    this._department = value;
                }
            }
        }

        /// <summary>
        /// Not derived from any amount property. If the caller changes totalAmountPaidCheck, this
        /// text keeps its old wording until it is set again.
        /// </summary>
        public string payAmountInWords {
            get {
                return this._payAmountInWords;
            }
            set {
                if ((this._payAmountInWords != value)) {
                    this._payAmountInWords = value;
                }
            }
        }
        
        /// <summary>
        /// Independent of payToVendor and remittedTo. Each of the three names is stored separately.
        /// </summary>
        public string payToName {
            get {
                return this._payToName;
            }
            set {
                if ((this._payToName != value)) {
                    this._payToName = value;
                }
            }
        }
        
        public string remittedTo {
            get {
                return this._remittedTo;
            }
            set {
                if ((this._remittedTo != value)) {
                    this._remittedTo = value;
                }
            }
        }

        /// <summary>
        /// amountDue, amountPaid and amountDiscount are three separate strings with no arithmetic
        /// between them. For example, due "100.00", discount "2.00" and paid "98.00" agree only
        /// because the caller set all three that way.
        /// </summary>
        public string amountDue {
            get {
                return this._amountDue;
            }
            set {
                if ((this._amountDue != value)) {
                    this._amountDue = value;
                }
            }
        }
        
        public string amountPaid {
            get {
                return this._amountPaid;
            }
            set {
                if ((this._amountPaid != value)) {
                    this._amountPaid = value;
                }
            }
        }
        
        public string amountDiscount {
            get {
                return this._amountDiscount;
            }
            set {
                if ((this._amountDiscount != value)) {
                    this._amountDiscount = value;
                }
            }
        }
        
        /// <summary>
        /// Totals are plain strings like the per-item amounts. Nothing accumulates them from the
        /// lines.
        /// </summary>
        public string totalAmountDue {
            get {
                return this._totalAmountDue;
            }
            set {
                if ((this._totalAmountDue != value)) {
                    this._totalAmountDue = value;
                }
            }
        }

        public string totalAmountDiscount {
            get {
                return this._totalAmountDiscount;
            }
            set {
                if ((this._totalAmountDiscount != value)) {
                    this._totalAmountDiscount = value;
                }
            }
        }
        
        public string totalAmountPaid {
            get {
                return this._totalAmountPaid;
            }
            set {
                if ((this._totalAmountPaid != value)) {
                    this._totalAmountPaid = value;
                }
            }
        }
        
        /// <summary>
        /// Separate from totalAmountPaid. Setting either one leaves the other as it was.
        /// </summary>
        public string totalAmountPaidCheck {
            get {
                return this._totalAmountPaidCheck;
            }
            set {
                if ((this._totalAmountPaidCheck != value)) {
                    this._totalAmountPaidCheck = value;
                }
            }
        }
        
        /// <summary>
        /// Held apart from checkNumber. Any padding or special characters must already be in the
        /// string the caller assigns.
        /// </summary>
        public string checkNumberMICR {
            get {
                return this._checkNumberMICR;
            }
            set {
                if ((this._checkNumberMICR != value)) {
                    this._checkNumberMICR = value;
                }
            }
        }

        public string routingNumberMICR {
            get {
                return this._routingNumberMICR;
            }
            set {
                if ((this._routingNumberMICR != value)) {
                    this._routingNumberMICR = value;
                }
            }
        }
        
        public string bankAccountNumberMICR {
            get {
                return this._bankAccountNumberMICR;
            }
            set {
                if ((this._bankAccountNumberMICR != value)) {
                    this._bankAccountNumberMICR = value;
                }
            }
        }

        /// <summary>
        /// For a bool the inequality test compares values, so setting true twice writes once.
        /// Nothing in this class sets printed after construction.
        /// </summary>
        public bool printed {
            get {
                return this._printed;
            }
            set {
                if ((this._printed != value)) {
                    this._printed = value;
                }
            }
        }

        /// <summary>
        /// Any int is accepted, including negative values. The class does not restrict it to a set
        /// of formats.
        /// </summary>
        public int checkFormat {
            get {
                return this._checkFormat;
            }
            set {
                if ((this._checkFormat != value)) {
                    this._checkFormat = value;
                }
            }
        }
        
        /// <summary>
        /// A long id with no lookup here. The value 0L is what a new instance reports.
        /// </summary>
        public long idMainSignature {
            get {
                return this._idMainSignature;
            }
            set {
                if ((this._idMainSignature != value)) {
                    this._idMainSignature = value;
                }
            }
        }

        /// <summary>
        /// Like idMainSignature, this is stored and returned unchanged. It also starts at 0L.
        /// </summary>
        public long idSpecialCheck {
            get {
                return this._idSpecialCheck;
            }
            set {
                if ((this._idSpecialCheck != value)) {
                    this._idSpecialCheck = value;
                }
            }
        }
        
        /// <summary>
        /// Stores the reference it receives without copying the image. This class never disposes
        /// it, so whoever created the Image still owns its lifetime.
        /// </summary>
        public System.Drawing.Image image {
            get {
                return this._image;
            }
            set {
                // Image does not overload !=, so this compares references. Assigning a second
                // Image object with identical pixels still replaces the stored one.
                if ((this._image != value)) {
                    this._image = value;
                }
            }
        }
        
        /// <summary>
        /// No range check, so zero or a negative count is stored as given. It starts at 0.
        /// </summary>
        public int numberOfChecks {
            get {
                return this._numberOfChecks;
            }
            set {
                if ((this._numberOfChecks != value)) {
                    this._numberOfChecks = value;
                }
            }
        }

        /// <summary>
        /// A plain flag with no effect inside this class. It starts false.
        /// </summary>
        public bool checkPreview {
            get {
                return this._checkPreview;
            }
            set {
                if ((this._checkPreview != value)) {
                    this._checkPreview = value;
                }
            }
        }
        
        /// <summary>
        /// Separate from payToName and payToVendorAddress. Each is set on its own.
        /// </summary>
        public string payToVendor {
            get {
                return this._payToVendor;
            }
            set {
                if ((this._payToVendor != value)) {
                    this._payToVendor = value;
                }
            }
        }
        
        public string payToVendorAddress {
            get {
                return this._payToVendorAddress;
            }
            set {
                if ((this._payToVendorAddress != value)) {
                    this._payToVendorAddress = value;
                }
            }
        }

        /// <summary>
        /// An uninterpreted string. Its contents are meaningful only to the code that reads it.
        /// </summary>
        public string pageOptions {
            get {
                return this._pageOptions;
            }
            set {
                if ((this._pageOptions != value)) {
                    this._pageOptions = value;
                }
            }
        }

        /// <summary>
        /// A plain flag that starts false. Nothing here changes it in response to how many numbered
        /// sets are filled.
        /// </summary>
        public bool multipleEntries {
            get {
                return this._multipleEntries;
            }
            set {
                if ((this._multipleEntries != value)) {
                    this._multipleEntries = value;
                }
            }
        }

        /// <summary>
        /// Assigns through the properties, so each setter's inequality test runs. A string field
        /// starts as null, and null != string.Empty is true, so string.Empty is written. For image,
        /// the bools and the numbers, the field already holds null, false or 0, so the test fails
        /// and nothing is written, which leaves the same value.
        /// </summary>
        public GLPrintChecksTable() {
            // Has no effect on a new instance, since _image is already null. It only makes the
            // starting value visible.
            image = null;
            // The strings set to string.Empty in the lines that follow can be read, concatenated
            // or measured straight after construction without a null check. A later setter can
            // still store null.
            businessName = string.Empty;
            checkDate = string.Empty;
            checkNumber = string.Empty;
            invoiceNo = string.Empty;
            invoiceDate = string.Empty;
            invoiceDescription = string.Empty;
            acctNumberOrCreditCard = string.Empty;
            accountNumber = string.Empty;
            accountNumber1 = string.Empty;
            description1 = string.Empty;
            amountPaid1 = string.Empty;
            department1 = string.Empty;
            accountNumber2 = string.Empty;
            description2 = string.Empty;
            amountPaid2 = string.Empty;
            department2 = string.Empty;
            accountNumber3 = string.Empty;
            description3 = string.Empty;
            amountPaid3 = string.Empty;
            department3 = string.Empty;
            accountNumber4 = string.Empty;
            description4 = string.Empty;
            amountPaid4 = string.Empty;
            department4 = string.Empty;
            accountNumber5 = string.Empty;
            description5 = string.Empty;
            amountPaid5 = string.Empty;
            department5 = string.Empty;
            // These lines do not follow the field order. The order does not matter, because each
            // setter touches only its own field.
            payAmountInWords = string.Empty;
            checkMemo = string.Empty;
            businessAddress = string.Empty;
            bankName = string.Empty;
            bankAddress = string.Empty;
            remittedTo = string.Empty;
            department = string.Empty;
            payToName = string.Empty;
            amountDue = string.Empty;
            amountDiscount = string.Empty;
            amountPaid = string.Empty;
            totalAmountDue = string.Empty;
            totalAmountPaid = string.Empty;
            totalAmountDiscount = string.Empty;
            totalAmountPaidCheck = string.Empty;
            checkNumberMICR = string.Empty;
            routingNumberMICR = string.Empty;
            bankAccountNumberMICR = string.Empty;
            // These values match the defaults for bool, int and long, so the setters skip the
            // write. They state the starting state rather than change it.
            printed = false;
            checkFormat = 0;
            idMainSignature = 0L;
            idSpecialCheck = 0L;
            numberOfChecks = 0;
            checkPreview = false;
            // The vendor name and address also start empty, apart from payToName, which was set
            // above.
            payToVendor = string.Empty;
            payToVendorAddress = string.Empty;
            pageOptions = string.Empty;
            // The last assignment. After this, every flag reads false and every number reads zero.
            multipleEntries = false;
        }
    }
}
