/*
 * Holds a flat set of vendor ledger values as mutable properties, in the nested
 * WindowsApplication_GL.Business_Layer namespace. The constructor sets each of its seventeen
 * properties through its setter, leaving strings empty, numbers zero, the flag false and the entry
 * date null. Each property only reads or writes its backing field, with no validation. The decimal
 * amounts and their string forms, and creditAmount and ytdAmount, change only when a caller sets
 * each one. Accessors carry NoInlining, so every get and set remains its own method call.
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
        internal class ReportVendorLedgerTable
        {
            /// <summary>
            /// Text vendor key, separate from the numeric idVendor below; nothing ties the two
            /// together.
            /// </summary>
            private string vendorIdField;
            private string vendorNameField;
            /// <summary>
            /// Two independent decimals: setting creditAmount does not add to ytdAmount. With
            /// creditAmount set to 100 and then to 50, ytdAmount still reads 0 until a caller
            /// assigns it.
            /// </summary>
            private decimal creditAmountField;
            private decimal ytdAmountField;
            /// <summary>
            /// Nullable, so an instance can hold no entry date; it starts null.
            /// </summary>
            private DateTime? dateEntryField;
            /// <summary>
            /// Three numeric keys that start at zero; no check keeps them positive or matched to
            /// any record.
            /// </summary>
            private long idVendorField;
            private long idLedgerField;
            private long idCOAField;
            /// <summary>
            /// Text forms of the two amounts and a from-date string, each filled only by its own
            /// setter and never derived from the typed fields.
            /// </summary>
            private string creditAmountStrField;
            private string ytdAmountStrField;
            private string fromDateStrField;
            /// <summary>
            /// Same names as members of ReportVendorActivityTable but declared separately. This
            /// class has no dept, pageOptions or debit members, so code written against one class
            /// does not carry over unchanged.
            /// </summary>
            private string businessNameField;
            private string preparedByField;
            private string closingStatementField;
            private string typeField;
            private string dateAndTimeField;
            private bool showPageCountField;

            /// <summary>
            /// Assigns through the setters, so logic later added to a setter also runs at
            /// construction. Only the string assignments change state from the runtime defaults,
            /// replacing null with an empty string.
            /// </summary>
            [MethodImpl(MethodImplOptions.NoInlining)]
            public ReportVendorLedgerTable()
            {
                this.vendorId          = string.Empty;
                this.vendorName        = string.Empty;
                this.creditAmount      = decimal.Zero;
                this.ytdAmount         = decimal.Zero;
                // Null rather than a sentinel date: callers must check HasValue before reading
                // Value, which throws InvalidOperationException when empty.
                this.dateEntry         = null;
                this.idLedger          = 0L;
                this.idCOA             = 0L;
                this.idVendor          = 0L;
                this.creditAmountStr   = string.Empty;
                this.ytdAmountStr      = string.Empty;
                this.fromDateStr       = string.Empty;
                this.businessName      = string.Empty;
                this.preparedBy        = string.Empty;
                this.closingStatement  = string.Empty;
                this.type              = string.Empty;
                this.dateAndTime       = string.Empty;
                this.showPageCount     = false;
            }

            public string vendorId
            {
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
            /// Stores the value as given: no rounding, no sign rule and no update to
            /// creditAmountStr or ytdAmount.
            /// </summary>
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
            /// Not computed here from creditAmount or dateEntry; whatever total the caller assigns
            /// is returned unchanged.
            /// </summary>
            public decimal ytdAmount
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.ytdAmountField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.ytdAmountField = value;
                }
            }

            /// <summary>
            /// Accepts null to clear the date; no other member changes with it.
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

            /// <summary>
            /// Starts at zero like idCOA and idVendor; zero is simply the default and nothing here
            /// rejects it.
            /// </summary>
            public long idLedger
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.idLedgerField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.idLedgerField = value;
                }
            }

            public long idCOA
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.idCOAField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.idCOAField = value;
                }
            }

            /// <summary>
            /// Independent of creditAmount: setting the decimal to 25.00m leaves this text empty
            /// until a caller sets it too.
            /// </summary>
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

            public string ytdAmountStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.ytdAmountStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.ytdAmountStrField = value;
                }
            }

            /// <summary>
            /// Text only; no parsing, and no link to dateEntry.
            /// </summary>
            public string fromDateStr
            {
                [MethodImpl(MethodImplOptions.NoInlining)]
                get
                {
                    return this.fromDateStrField;
                }
                [MethodImpl(MethodImplOptions.NoInlining)]
                set
                {
                    this.fromDateStrField = value;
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
        }
    }
}
