/*
 * Holds a flat set of vendor activity values as mutable properties, in the nested
 * WindowsApplication_GL.Business_Layer namespace. The constructor passes every property through
 * its setter once, so a new instance has empty strings, zero numbers, a false flag and a null
 * entry date. Each property only reads or writes its backing field, with no validation or
 * conversion. Typed values and their string forms are stored separately, so a caller must fill
 * both. Accessors are marked NoInlining, so each get or set stays its own method call.
 */
namespace WindowsApplication_GL
{
    using System;
    using System.CodeDom.Compiler;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Runtime.CompilerServices;
    using System.Runtime.Versioning;
    using System.Windows.Forms;
    using System.Xml.Serialization;

    namespace Business_Layer
    {
        internal class ReportVendorActivityTable
        {
            /// <summary>
            /// Text vendor key, held apart from the numeric idVendor below; nothing checks that the
            /// two refer to the same vendor.
            /// </summary>
            private string vendorIdField;
            private string vendorNameField;
            /// <summary>
            /// Typed credit and debit account values, held as float. The accountCreditedStrField
            /// and accountDebitedStrField fields further down hold text forms with no link to
            /// these, so setting one never updates the other.
            /// </summary>
            private float accountCreditedField;
            private float accountDebitedField;
            /// <summary>
            /// Numeric department key, independent of the dept text field; each is set separately
            /// and neither is derived from the other.
            /// </summary>
            private long idDeptField;
            private long idVendorField;
            private string deptField;
            /// <summary>
            /// Nullable, so an instance can carry no entry date at all; that is its starting state.
            /// </summary>
            private DateTime? dateEntryField;
            private string checkNumberField;
            /// <summary>
            /// Decimal amounts, so values such as 0.10 are stored exactly and sums of them do not
            /// pick up binary rounding drift.
            /// </summary>
            private decimal debitAmountField;
            private decimal creditAmountField;
            private string vendorType1099Field;
            /// <summary>
            /// Kept as text, not as a DateTime; this class does no parsing or format check on it.
            /// </summary>
            private string dateFromField;
            /// <summary>
            /// Text counterparts of the typed values above, each filled only by its own setter.
            /// After debitAmount = 12.50m, debitAmountStr still reads an empty string until a
            /// caller sets it.
            /// </summary>
            private string accountCreditedStrField;
            private string accountDebitedStrField;
            private string dateEntryStrField;
            private string debitAmountStrField;
            private string creditAmountStrField;
            /// <summary>
            /// Descriptive text and the page-count flag. ReportVendorLedgerTable declares members
            /// with the same names separately, with no shared base type, so changing one class's
            /// set does not change the other's.
            /// </summary>
            private string businessNameField;
            private string preparedByField;
            private string closingStatementField;
            private string dateAndTimeField;
            private bool showPageCountField;
            private string typeField;
            private string pageOptionsField;

            /// <summary>
            /// Assigns through the property setters rather than the fields, so any logic later
            /// added to a setter also runs here. Value-type members already start at zero, false or
            /// null by runtime default. The string assignments are the ones that change state,
            /// replacing null with an empty string so a new instance can be concatenated or
            /// measured without a null check.
            /// </summary>
            [MethodImpl(MethodImplOptions.NoInlining)]
            public ReportVendorActivityTable()
            {
                this.vendorId          = string.Empty;
                this.vendorName        = string.Empty;
                this.accountCredited   = 0f;
                this.accountDebited    = 0f;
                this.idDept            = 0L;
                this.idVendor          = 0L;
                this.vendorType1099    = string.Empty;
                this.dept              = string.Empty;
                this.checkNumber       = string.Empty;
                // Null, not DateTime.MinValue: readers must test HasValue first, because reading
                // Value on an empty DateTime? throws InvalidOperationException.
                this.dateEntry         = null;
                this.debitAmount       = decimal.Zero;
                this.creditAmount      = decimal.Zero;
                // Starts as an empty string, so code that parses it must handle the empty case
                // before any date conversion.
                this.dateFrom          = string.Empty;
                this.accountDebitedStr = string.Empty;
                this.accountCreditedStr = string.Empty;
                this.dateEntryStr      = string.Empty;
                this.debitAmountStr    = string.Empty;
                this.creditAmountStr   = string.Empty;
                this.businessName      = string.Empty;
                this.preparedBy        = string.Empty;
                this.closingStatement  = string.Empty;
                this.type              = string.Empty;
                this.dateAndTime       = string.Empty;
                // False by default; only a caller setting showPageCount changes it.
                this.showPageCount     = false;
                this.pageOptions       = string.Empty;
            }

            /// <summary>
            /// Every property follows this pattern: a getter and a setter that read and write one
            /// backing field with no validation. Null, empty or any length of string is accepted
            /// and stored as given, even after the constructor set an empty default.
            /// </summary>
            public string vendorId
            {
                // NoInlining stops the JIT from folding this accessor into its caller, so each
                // read or write is a real call and shows as its own stack frame.
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.vendorIdField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.vendorIdField = value;
                }
            }

            public string vendorName
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.vendorNameField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.vendorNameField = value;
                }
            }

            /// <summary>
            /// Accepts any float, including negative values, NaN and the infinities; no range is
            /// enforced here.
            /// </summary>
            public float accountCredited
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.accountCreditedField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.accountCreditedField = value;
                }
            }

            public float accountDebited
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.accountDebitedField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.accountDebitedField = value;
                }
            }

            public long idDept
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.idDeptField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.idDeptField = value;
                }
            }

            public long idVendor
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.idVendorField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.idVendorField = value;
                }
            }

            public string dept
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.deptField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.deptField = value;
                }
            }

            /// <summary>
            /// The setter accepts null to clear the date, and leaves dateEntryStr unchanged either
            /// way.
            /// </summary>
            public DateTime? dateEntry
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.dateEntryField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.dateEntryField = value;
                }
            }

            public string checkNumber
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.checkNumberField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.checkNumberField = value;
                }
            }

            /// <summary>
            /// No sign rule: a negative debit is stored as given, and debitAmount and creditAmount
            /// are never netted against each other in this class.
            /// </summary>
            public decimal debitAmount
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.debitAmountField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.debitAmountField = value;
                }
            }

            public decimal creditAmount
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.creditAmountField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.creditAmountField = value;
                }
            }

            /// <summary>
            /// Free text; no check limits it to a fixed list of values.
            /// </summary>
            public string vendorType1099
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.vendorType1099Field;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.vendorType1099Field = value;
                }
            }

            public string dateFrom
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.dateFromField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.dateFromField = value;
                }
            }

            /// <summary>
            /// Plain string store with no link at run time to accountCredited; keeping the two in
            /// step is up to the caller.
            /// </summary>
            public string accountCreditedStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.accountCreditedStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.accountCreditedStrField = value;
                }
            }

            public string accountDebitedStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.accountDebitedStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.accountDebitedStrField = value;
                }
            }

            /// <summary>
            /// Independent of dateEntry: setting dateEntry to null does not clear this text, and
            /// setting this text does not fill dateEntry.
            /// </summary>
            public string dateEntryStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.dateEntryStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.dateEntryStrField = value;
                }
            }

            public string debitAmountStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.debitAmountStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.debitAmountStrField = value;
                }
            }

            public string creditAmountStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.creditAmountStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.creditAmountStrField = value;
                }
            }

            public string businessName
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.businessNameField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.businessNameField = value;
                }
            }

            public string preparedBy
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.preparedByField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.preparedByField = value;
                }
            }

            public string closingStatement
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.closingStatementField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.closingStatementField = value;
                }
            }

            public string dateAndTime
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.dateAndTimeField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.dateAndTimeField = value;
                }
            }

            /// <summary>
            /// The only bool member; it starts false and changes only through this setter.
            /// </summary>
            public bool showPageCount
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.showPageCountField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.showPageCountField = value;
                }
            }

            public string type
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.typeField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.typeField = value;
                }
            }

            /// <summary>
            /// An unconstrained string like type; it starts empty and keeps whatever the caller
            /// assigns.
            /// </summary>
            public string pageOptions
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.pageOptionsField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.pageOptionsField = value;
                }
            }
        }
    }
}
