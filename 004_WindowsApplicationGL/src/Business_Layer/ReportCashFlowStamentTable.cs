/*
 * Holds one row of values for a cash flow statement report as a mutable object whose only job is
 * storage. Each private field backs exactly one public property: the getter returns the field and
 * the setter overwrites it, with no check or conversion, so any value is accepted, including null
 * for the string properties. The constructor gives every property a known starting value, so a row
 * read before it is filled yields empty strings, zeros and false rather than nulls. No property is
 * derived from another, so callers must fill each one themselves.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
	public class ReportCashFlowStamentTable
	{
		/// <summary>
		/// DebuggerBrowsable with Never hides each backing field from the debugger's variable
		/// windows, so values are inspected through the public properties instead.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private float _accountNumber;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _accountName;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _accountType;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _businessName;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _accountCashFlow;

		/// <summary>
		/// Stored as float, like _accountNumber, rather than as an integer or decimal type.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private float _consolidateThru;

		/// <summary>
		/// Amounts use decimal, which keeps base-10 values such as 0.10 exact, so adding many
		/// credits and debits does not drift the way float arithmetic would.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _creditAmount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _debitAmount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idCOA;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _asOfDate;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _deptStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _preparedBy;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _closingStatement;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _col1AccountAmount;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _col2AccountAmount;

		/// <summary>
		/// The text forms of the two column amounts live in their own fields and are never computed
		/// from _col1AccountAmount or _col2AccountAmount.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col1AccountAmountStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col2AccountAmountStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _reportName;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _dateAndTime;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private bool _showPageCount;

		/// <summary>
		/// A float holds whole numbers exactly only up to 16,777,216; assigning 16777217, for
		/// example, stores 16777216, so larger account numbers lose precision in their last digits.
		/// </summary>
		public float accountNumber
		{
			// NoInlining stops the JIT from inlining the accessor, so every get and set stays a
			// real method call.
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _accountNumber;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_accountNumber = value;
			}
		}

		public string accountName
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _accountName;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_accountName = value;
			}
		}

		public string accountType
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _accountType;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_accountType = value;
			}
		}

		public string businessName
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _businessName;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_businessName = value;
			}
		}

		/// <summary>
		/// A plain int with no range check; the constructor starts it at 0, and any other value is
		/// kept as given.
		/// </summary>
		public int accountCashFlow
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _accountCashFlow;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_accountCashFlow = value;
			}
		}

		public float consolidateThru
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _consolidateThru;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_consolidateThru = value;
			}
		}

		public decimal creditAmount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _creditAmount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_creditAmount = value;
			}
		}

		public decimal debitAmount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _debitAmount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_debitAmount = value;
			}
		}

		public long idCOA
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _idCOA;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_idCOA = value;
			}
		}

		public string asOfDate
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _asOfDate;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_asOfDate = value;
			}
		}

		public string deptStr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _deptStr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_deptStr = value;
			}
		}

		public string preparedBy
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _preparedBy;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_preparedBy = value;
			}
		}

		public string closingStatement
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _closingStatement;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_closingStatement = value;
			}
		}

		/// <summary>
		/// Setting this amount leaves col1AccountAmountStr untouched, so a caller that changes one
		/// must also set the other to keep the two matching.
		/// </summary>
		public decimal col1AccountAmount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col1AccountAmount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col1AccountAmount = value;
			}
		}

		public decimal col2AccountAmount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col2AccountAmount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col2AccountAmount = value;
			}
		}

		public string col1AccountAmountStr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col1AccountAmountStr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col1AccountAmountStr = value;
			}
		}

		/// <summary>
		/// Kept apart from col2AccountAmount, so the text shown for column two can differ from the
		/// stored number if only one of them is updated.
		/// </summary>
		public string col2AccountAmountStr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col2AccountAmountStr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col2AccountAmountStr = value;
			}
		}

		public string reportName
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _reportName;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_reportName = value;
			}
		}

		public string dateAndTime
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _dateAndTime;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_dateAndTime = value;
			}
		}

		/// <summary>
		/// Starts as false from the constructor, so a row shows no page count unless a caller turns
		/// it on.
		/// </summary>
		public bool showPageCount
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _showPageCount;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_showPageCount = value;
			}
		}

		/// <summary>
		/// Assigns through the properties rather than the fields, so any logic added to a setter
		/// later also runs for these starting values.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ReportCashFlowStamentTable()
		{
			// Strings start as string.Empty rather than null, so concatenating or measuring them
			// on a row that was never filled does not throw.
			accountName = string.Empty;
			accountNumber = 0f;
			accountType = string.Empty;
			creditAmount = 0m;
			debitAmount = 0m;
			idCOA = 0L;
			asOfDate = string.Empty;
			businessName = string.Empty;
			deptStr = string.Empty;
			preparedBy = string.Empty;
			closingStatement = string.Empty;
			consolidateThru = 0f;
			accountCashFlow = 0;
			// Both column amounts start at zero, and their text forms start empty; a zero amount
			// is not turned into "0" text.
			col1AccountAmount = 0m;
			col2AccountAmount = 0m;
			col1AccountAmountStr = string.Empty;
			col2AccountAmountStr = string.Empty;
			reportName = string.Empty;
			dateAndTime = string.Empty;
			showPageCount = false;
		}
	}
}
