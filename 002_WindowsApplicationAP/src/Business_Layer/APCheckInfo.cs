/*
 * Carries the invoice, check, amount, ledger-posting and date fields of one record as a mutable
 * data object: each property reads and writes its backing field directly with no checks, and the
 * constructor gives every field an empty, zero, false or null starting value.
 */
using System;
#pragma warning disable CS0114, CS1591

namespace WindowsApplication_AP.Business_Layer
{
	/// <summary>
	/// The setters store values exactly as given, so callers must keep related fields consistent,
	/// such as amountDue, discount and amountPaid, or postedGL and datePostedGL.
	/// </summary>
	public class APCheckInfo
	{
		private string _invoiceNumber;

		private string _checkNumber;

		/// <summary>
		/// Nullable, so an unset date stays null rather than reading as DateTime.MinValue.
		/// </summary>
		private DateTime? _checkDate;

		private decimal _discount;

		private decimal _amountDue;

		private decimal _amountPaid;

		private bool _postedGL;

		private DateTime? _datePostedGL;

		private string _description;

		/// <summary>
		/// The constructor sets this to 0, and the class itself never assigns any other id value.
		/// </summary>
		private long _id;

		private long _idLedger;

		private long _idAPLedger;

		private string _vendorName;

		private DateTime? _invoiceDate;

		private DateTime? _dueDate;

		private DateTime? _changedDate;

		private DateTime? _createdDate;

		private DateTime? _datePaid;

		public string invoiceNumber
		{
			get
			{
				return _invoiceNumber;
			}
			set
			{
				_invoiceNumber = value;
			}
		}

		public string checkNumber
		{
			get
			{
				return _checkNumber;
			}
			set
			{
				_checkNumber = value;
			}
		}

		public DateTime? checkDate
		{
			get
			{
				return _checkDate;
			}
			set
			{
				_checkDate = value;
			}
		}

		public decimal discount
		{
			get
			{
				return _discount;
			}
			set
			{
				_discount = value;
			}
		}

		public decimal amountDue
		{
			get
			{
				return _amountDue;
			}
			set
			{
				_amountDue = value;
			}
		}

		public decimal amountPaid
		{
			get
			{
				return _amountPaid;
			}
			set
			{
				_amountPaid = value;
			}
		}

		public bool postedGL
		{
			get
			{
				return _postedGL;
			}
			set
			{
				_postedGL = value;
			}
		}

		public DateTime? datePostedGL
		{
			get
			{
				return _datePostedGL;
			}
			set
			{
				_datePostedGL = value;
			}
		}

		public string description
		{
			get
			{
				return _description;
			}
			set
			{
				_description = value;
			}
		}

		public long id
		{
			get
			{
				return _id;
			}
			set
			{
				_id = value;
			}
		}

		public long idLedger
		{
			get
			{
				return _idLedger;
			}
			set
			{
				_idLedger = value;
			}
		}

		public long idAPLedger
		{
			get
			{
				return _idAPLedger;
			}
			set
			{
				_idAPLedger = value;
			}
		}

		public string vendorName
		{
			get
			{
				return _vendorName;
			}
			set
			{
				_vendorName = value;
			}
		}

		public DateTime? invoiceDate
		{
			get
			{
				return _invoiceDate;
			}
			set
			{
				_invoiceDate = value;
			}
		}

		public DateTime? dueDate
		{
			get
			{
				return _dueDate;
			}
			set
			{
				_dueDate = value;
			}
		}

		public DateTime? changedDate
		{
			get
			{
				return _changedDate;
			}
			set
			{
				_changedDate = value;
			}
		}

		public DateTime? createdDate
		{
			get
			{
				return _createdDate;
			}
			set
			{
				_createdDate = value;
			}
		}

		public DateTime? datePaid
		{
			get
			{
				return _datePaid;
			}
			set
			{
				_datePaid = value;
			}
		}

		/// <summary>
		/// Strings start as string.Empty rather than null, so invoiceNumber, checkNumber,
		/// vendorName and description read as empty on a new object until a setter stores something
		/// else, which may include null.
		/// </summary>
		public APCheckInfo()
		{
			vendorName = string.Empty;
			// The explicit nulls, zeros and false repeat the defaults the runtime already gives
			// fields, so the string.Empty assignments are the only ones that change a new object's
			// state.
			invoiceDate = null;
			invoiceNumber = string.Empty;
			checkNumber = string.Empty;
			dueDate = null;
			checkDate = null;
			datePaid = null;
			// Amounts are decimal, so currency sums avoid binary floating-point rounding.
			discount = (decimal)0;
			amountDue = (decimal)0;
			amountPaid = (decimal)0;
			postedGL = false;
			datePostedGL = null;
			description = string.Empty;
			id = 0L;
			idLedger = 0L;
			idAPLedger = 0L;
			changedDate = null;
			createdDate = null;
		}
	}
}
