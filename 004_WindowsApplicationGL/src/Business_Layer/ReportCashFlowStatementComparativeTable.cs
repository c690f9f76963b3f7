/*
 * Holds one row of a comparative cash flow statement report, where two amount columns sit side by
 * side and each column carries its own date label. It has the same fields as the single-period
 * row, plus col1DateStr and col2DateStr. Every private field backs one public property whose
 * accessors only read or write it, with no check, conversion or link between properties. The
 * constructor starts each string at string.Empty, each number at zero and showPageCount at false,
 * so an unfilled row returns no nulls unless a caller assigns one.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
	public class ReportCashFlowStatementComparativeTable
	{
		/// <summary>
		/// DebuggerBrowsable with Never keeps every backing field out of the debugger's variable
		/// windows, so only the properties show there.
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
		/// Another float field: like _accountNumber, it stores whole numbers exactly only up to
		/// 16,777,216.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private float _consolidateThru;

		/// <summary>
		/// Credit and debit amounts use decimal, so base-10 values such as 0.10 are stored exactly
		/// and totals built from many rows do not pick up binary rounding error.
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
		/// Text forms of the two column amounts, stored separately and never produced from the
		/// decimal fields.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col1AccountAmountStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col2AccountAmountStr;

		/// <summary>
		/// One date label per amount column; both are free text, so any date format written by the
		/// caller is kept as is.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col1DateStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _col2DateStr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _reportName;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private string _dateAndTime;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private bool _showPageCount;

		/// <summary>
		/// Float storage means an account number such as 16777217 reads back as 16777216, because
		/// float cannot hold every integer above 2^24.
		/// </summary>
		public float accountNumber
		{
			// NoInlining prevents the JIT from inlining this accessor; the same attribute is on
			// every getter and setter in the class.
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
		/// A plain int with no range check; it starts at 0, and any value a caller sets is kept
		/// unchanged.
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
		/// Updating this decimal does not refresh col1AccountAmountStr or col1DateStr; a caller
		/// must set all three together to keep column one consistent.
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

		/// <summary>
		/// Column two's amount, which pairs with col2AccountAmountStr and col2DateStr, and likewise
		/// is never synchronised with them.
		/// </summary>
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

		/// <summary>
		/// A plain string with no parsing or format check, so neither an empty value nor malformed
		/// date text is rejected.
		/// </summary>
		public string col1DateStr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col1DateStr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col1DateStr = value;
			}
		}

		public string col2DateStr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return _col2DateStr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				_col2DateStr = value;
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
		/// Starts as false, so a row asks for no page count unless a caller sets it to true.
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
		/// Sets every property through its setter rather than its field, so any logic later added
		/// to a setter also applies to these starting values.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ReportCashFlowStatementComparativeTable()
		{
			// Strings start as string.Empty rather than null, so string operations on a row that
			// was never filled do not throw.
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
			col1AccountAmount = 0m;
			col2AccountAmount = 0m;
			col1AccountAmountStr = string.Empty;
			col2AccountAmountStr = string.Empty;
			// The comparative date labels also start empty, so a row whose dates were never set
			// shows blank column dates rather than null.
			col1DateStr = string.Empty;
			col2DateStr = string.Empty;
			reportName = string.Empty;
			dateAndTime = string.Empty;
			// The starting state ends with showPageCount false, the same value the bool field
			// would hold by default.
			showPageCount = false;
		}
	}
}
