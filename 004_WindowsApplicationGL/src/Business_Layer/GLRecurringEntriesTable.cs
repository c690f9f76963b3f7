/*
 * Holds one header record as a mutable object: three strings, a total, a nullable date and four
 * long identifiers, each behind a public property whose setter stores the value unchanged. The
 * constructor starts the strings empty, the numbers at zero and the date at null, all through the
 * setters. totalAmount is stored rather than computed, and nothing here sums the amounts of
 * GLRecurringEntriesDetailsTable objects into it, so whatever code fills it must keep the two in
 * step.
 */
using System;
namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Internal, like the detail class beside it. It holds no collection of detail objects and no
    /// reference to them; GLRecurringEntriesDetailsTable carries a long idRecurringEntries, but
    /// neither class reads the other.
    /// </summary>
    internal class GLRecurringEntriesTable
    {
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _checkNumber;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private decimal _totalAmount;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _vendorItemDesc;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _additionalEntryDesc;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _id;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private DateTime? _entryDate;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idVendor;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idJournal;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private long _idLedger;
        public string checkNumber
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._checkNumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // The setter accepts null, which replaces the empty-string default, so readers
                // that call string methods on it must allow for null.
                this._checkNumber = value;
            }
        }
        public decimal totalAmount
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._totalAmount;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._totalAmount = value;
            }
        }
        public string vendorItemDesc
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._vendorItemDesc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // No length limit and no trimming, so a string of any length, including one of
                // only whitespace, is stored as given.
                this._vendorItemDesc = value;
            }
        }
        public string additionalEntryDesc
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._additionalEntryDesc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._additionalEntryDesc = value;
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
        public DateTime? entryDate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._entryDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // The whole DateTime is stored, including its Kind and time of day; nothing here
                // strips the time, so a value of 14:30 on a date keeps the 14:30.
                this._entryDate = value;
            }
        }
        public long idVendor
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idVendor;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                // idVendor, idJournal and idLedger are independent longs, and setting one never
                // changes another.
                this._idVendor = value;
            }
        }
        public long idJournal
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idJournal;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._idJournal = value;
            }
        }
        public long idLedger
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            get
            {
                return this._idLedger;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set
            {
                this._idLedger = value;
            }
        }
        /// <summary>
        /// Runs every assignment through the setters. Only the three string lines differ from field
        /// defaults, because strings would otherwise start null rather than empty.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public GLRecurringEntriesTable() : base()
        {
            this.checkNumber = string.Empty;
            this.totalAmount = decimal.Zero;
            this.vendorItemDesc = string.Empty;
            this.additionalEntryDesc = string.Empty;
            this.id = 0L;
            // entryDate starts null, so reading entryDate.Value before a date is set throws
            // InvalidOperationException.
            this.entryDate = null;
            this.idVendor = 0L;
            this.idJournal = 0L;
            // idLedger starts at 0L like the other identifiers, so it reads the same as an
            // identifier that was never assigned.
            this.idLedger = 0L;
        }
    }
}
