/*
 * Holds the values for one accounts-payable posting as a plain mutable object: debit and credit
 * account text, the matching amounts, invoice and check details, several optional dates, and the
 * numeric ids of the related ledger, payment, vendor, department, checking-account and
 * general-ledger records. Every property is a direct get and set over its own private field, with
 * no validation and no link between fields, so only callers keep debit and credit in step. The
 * constructor gives each field a known starting value, so a newly created instance holds no null
 * string.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer
{
	public class APPostInfo
	{
		/// <summary>
		/// Each backing field has DebuggerBrowsable Never, which hides it from debugger variable
		/// windows so that only the matching public property shows there.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _debit;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _credit;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _description;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _invoiceNo;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _checkNo;

		/// <summary>
		/// The three amounts are decimal, so currency values keep exact base-ten cents and avoid
		/// binary floating-point rounding; nothing here checks that debitAmount and creditAmount
		/// agree or that amountPaid stays within them.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _amountPaid;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _debitAmount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _creditAmount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _department;

		/// <summary>
		/// The four dates are nullable and start as null, so code that reads them must handle the
		/// no-value case, for example with HasValue, before using the date.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _date;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _invoiceDate;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _checkDate;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private DateTime? _dateToPost;

		/// <summary>
		/// The id fields are long and start at 0; nothing here stops two postings from sharing ids
		/// or checks that a nonzero id refers to an existing record.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idDebit;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idCredit;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idAPLedger;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idAPPayments;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idVendor;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idDept;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idMainCheckingAccount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private bool _payCheck;

		/// <summary>
		/// groupNumber is the only field whose starting value, -1, differs from its type's default,
		/// so reading 0 back means a caller set it.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _groupNumber;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idGLLedger;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idGLLedgerFromAPPayments;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idGLLedgerFromAPLedger;

		public string debit
		{
			// Every accessor is marked NoInlining, so the JIT keeps each get and set as a real
			// call; the behavior is still a plain read or write of the field.
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._debit;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				// Setters store the value as given, so a null here replaces the empty-string
				// default and later readers can receive null.
				this._debit = value;
			}
		}

		public string credit
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._credit;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._credit = value;
			}
		}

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

		public string invoiceNo
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._invoiceNo;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._invoiceNo = value;
			}
		}

		public string checkNo
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._checkNo;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._checkNo = value;
			}
		}

		public decimal amountPaid
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._amountPaid;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._amountPaid = value;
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

		public string department
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._department;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._department = value;
			}
		}

		public DateTime? date
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._date;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._date = value;
			}
		}

		public DateTime? invoiceDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._invoiceDate;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._invoiceDate = value;
			}
		}

		public DateTime? checkDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._checkDate;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._checkDate = value;
			}
		}

		public DateTime? dateToPost
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._dateToPost;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._dateToPost = value;
			}
		}

		public long idDebit
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idDebit;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idDebit = value;
			}
		}

		public long idCredit
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idCredit;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idCredit = value;
			}
		}

		public long idAPLedger
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idAPLedger;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idAPLedger = value;
			}
		}

		public long idAPPayments
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idAPPayments;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idAPPayments = value;
			}
		}

		public long idVendor
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idVendor;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idVendor = value;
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

		public long idMainCheckingAccount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idMainCheckingAccount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idMainCheckingAccount = value;
			}
		}

		/// <summary>
		/// A plain flag with no effect inside this class; setting it changes no other field.
		/// </summary>
		public bool payCheck
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._payCheck;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._payCheck = value;
			}
		}

		public int groupNumber
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._groupNumber;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._groupNumber = value;
			}
		}

		public long idGLLedger
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idGLLedger;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idGLLedger = value;
			}
		}

		public long idGLLedgerFromAPPayments
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idGLLedgerFromAPPayments;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idGLLedgerFromAPPayments = value;
			}
		}

		public long idGLLedgerFromAPLedger
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idGLLedgerFromAPLedger;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idGLLedgerFromAPLedger = value;
			}
		}

		/// <summary>
		/// Assigns every field through its property setter instead of relying on field defaults, so
		/// the whole starting state is written out in one place.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public APPostInfo()
		{
			// Strings start empty instead of null, so callers can concatenate or compare them
			// without a null check until they set a value.
			this.debit = string.Empty;
			this.credit = string.Empty;
			this.description = string.Empty;
			this.invoiceNo = string.Empty;
			this.checkNo = string.Empty;
			this.debitAmount = decimal.Zero;
			this.creditAmount = decimal.Zero;
			this.amountPaid = decimal.Zero;
			this.department = string.Empty;
			// These explicit nulls match the nullable default and leave every date unset.
			this.date = null;
			this.invoiceDate = null;
			this.checkDate = null;
			this.dateToPost = null;
			// Zero ids match the long default, so a 0 here reads the same whether the id was never
			// set or was set to 0.
			this.idDebit = 0L;
			this.idCredit = 0L;
			this.idAPLedger = 0L;
			this.idAPPayments = 0L;
			this.idVendor = 0L;
			this.idDept = 0L;
			this.idMainCheckingAccount = 0L;
			this.payCheck = false;
			// For example, a new instance reports groupNumber -1 until a caller assigns a group,
			// while every id still reports 0.
			this.groupNumber = -1;
			this.idGLLedger = 0L;
			this.idGLLedgerFromAPPayments = 0L;
			this.idGLLedgerFromAPLedger = 0L;
		}
	}
}
