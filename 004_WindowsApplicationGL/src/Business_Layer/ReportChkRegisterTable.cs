/*
 * Holds one row of a check register report along with the report-wide header and summary values,
 * as plain get/set properties with no logic of their own. Raw values such as dates, decimals and
 * ids sit beside string fields for display text, and nothing here converts one into the other, so
 * whatever fills an instance must set both sides itself. The constructor gives most members a
 * neutral start: null dates, zero numbers, empty strings and a false page-count flag.
 */
using System;

namespace WindowsApplication_GL.Business_Layer;

/// <summary>
/// An instance can serve as a detail line (check date, payee, amount, running balance) or carry
/// header and footer text, since every field lives on the same type; unused fields keep their
/// constructor defaults.
/// </summary>
internal class ReportChkRegisterTable
{
	/// <summary>
	/// Nullable so "no date chosen" can be told apart from a real date; the constructor starts all
	/// three dates as null.
	/// </summary>
	private DateTime? _startDate;

	private DateTime? _endDate;

	private DateTime? _checkDate;

	/// <summary>
	/// Kept as float, so it holds the account number as a number; the display form goes in
	/// debitAcctNumStr or debitAcctNumStr2, which are set separately.
	/// </summary>
	private float _debitAcctNum;

	private string _debitAcctName;

	private string _payableTo;

	private string _nameOrDescription;

	private string _cleared;

	private string _checkNumber;

	/// <summary>
	/// The class never works out balance from amount, or amount from creditAmount and debitAmount;
	/// each is stored exactly as assigned.
	/// </summary>
	private decimal _amount;

	private decimal _balance;

	private decimal _creditAmount;

	private decimal _debitAmount;

	private long _idLedger;

	private long _idChartOfAccounts;

	private long _idDept;

	/// <summary>
	/// Cash summary figures: cashBalanceEnd is not computed from the start balance, deposits and
	/// checks here, so the caller must keep the four values consistent.
	/// </summary>
	private decimal _cashBalanceStart;

	private decimal _plusDeposits;

	private decimal _minusTotalChecks;

	private decimal _cashBalanceEnd;

	/// <summary>
	/// Header and page text fields are stored as given, with no trimming or formatting applied.
	/// </summary>
	private string _headerAcctNumberStartStr;

	private string _headerAcctNumberEndStr;

	private string _headerAccNameStr;

	/// <summary>
	/// startDateStr and endDateStr are not assigned in the constructor, so they start as null,
	/// while the other string members start as empty strings.
	/// </summary>
	private string _startDateStr;

	private string _endDateStr;

	/// <summary>
	/// Two text slots for the debit account number, so two different renderings can be kept side by
	/// side.
	/// </summary>
	private string _debitAcctNumStr;

	private string _debitAcctNumStr2;

	private string _amountStr;

	private string _balanceStr;

	private string _checkDateStr;

	private string _cashBalanceStartStr;

	private string _plusDepositsStr;

	private string _minusTotalChecksStr;

	private string _cashBalanceEndStr;

	/// <summary>
	/// Free-form labels, such as type and department, kept as strings and not tied to idDept or any
	/// other id.
	/// </summary>
	private string _typeStr;

	private string _deptStr;

	/// <summary>
	/// Report-level text, such as the business name, preparer, closing text, report name and
	/// timestamp, is repeated on every instance that carries it.
	/// </summary>
	private string _businessName;

	private string _preparedBy;

	private string _closingStatement;

	private string _reportName;

	private string _dateAndTime;

	/// <summary>
	/// Defaults to false in the constructor; pageOptions is a separate string and is not checked
	/// against this flag.
	/// </summary>
	private bool _showPageCount;

	private string _pageOptions;

	private string _title;

	private string _titleAmountStr;

	/// <summary>
	/// Every property just reads or writes its backing field, with no validation, so null strings
	/// or any numeric value can be assigned after construction.
	/// </summary>
	public DateTime? startDate
	{
		get
		{
			return _startDate;
		}
		set
		{
			_startDate = value;
		}
	}

	public DateTime? endDate
	{
		get
		{
			return _endDate;
		}
		set
		{
			_endDate = value;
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

	/// <summary>
	/// Passes float values through unchanged; any rounding of large account numbers happens when
	/// the caller assigns the value, not here.
	/// </summary>
	public float debitAcctNum
	{
		get
		{
			return _debitAcctNum;
		}
		set
		{
			_debitAcctNum = value;
		}
	}

	public string debitAcctName
	{
		get
		{
			return _debitAcctName;
		}
		set
		{
			_debitAcctName = value;
		}
	}

	public string payableTo
	{
		get
		{
			return _payableTo;
		}
		set
		{
			_payableTo = value;
		}
	}

	public string nameOrDescription
	{
		get
		{
			return _nameOrDescription;
		}
		set
		{
			_nameOrDescription = value;
		}
	}

	public string cleared
	{
		get
		{
			return _cleared;
		}
		set
		{
			_cleared = value;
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

	public decimal amount
	{
		get
		{
			return _amount;
		}
		set
		{
			_amount = value;
		}
	}

	public decimal balance
	{
		get
		{
			return _balance;
		}
		set
		{
			_balance = value;
		}
	}

	public decimal creditAmount
	{
		get
		{
			return _creditAmount;
		}
		set
		{
			_creditAmount = value;
		}
	}

	public decimal debitAmount
	{
		get
		{
			return _debitAmount;
		}
		set
		{
			_debitAmount = value;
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

	public long idChartOfAccounts
	{
		get
		{
			return _idChartOfAccounts;
		}
		set
		{
			_idChartOfAccounts = value;
		}
	}

	public long idDept
	{
		get
		{
			return _idDept;
		}
		set
		{
			_idDept = value;
		}
	}

	/// <summary>
	/// Decimal summary amounts keep exact cents, unlike the float account number above.
	/// </summary>
	public decimal cashBalanceStart
	{
		get
		{
			return _cashBalanceStart;
		}
		set
		{
			_cashBalanceStart = value;
		}
	}

	public decimal plusDeposits
	{
		get
		{
			return _plusDeposits;
		}
		set
		{
			_plusDeposits = value;
		}
	}

	public decimal minusTotalChecks
	{
		get
		{
			return _minusTotalChecks;
		}
		set
		{
			_minusTotalChecks = value;
		}
	}

	public decimal cashBalanceEnd
	{
		get
		{
			return _cashBalanceEnd;
		}
		set
		{
			_cashBalanceEnd = value;
		}
	}

	public string headerAcctNumberStartStr
	{
		get
		{
			return _headerAcctNumberStartStr;
		}
		set
		{
			_headerAcctNumberStartStr = value;
		}
	}

	public string headerAcctNumberEndStr
	{
		get
		{
			return _headerAcctNumberEndStr;
		}
		set
		{
			_headerAcctNumberEndStr = value;
		}
	}

	public string headerAccNameStr
	{
		get
		{
			return _headerAccNameStr;
		}
		set
		{
			_headerAccNameStr = value;
		}
	}

	public string startDateStr
	{
		get
		{
			return _startDateStr;
		}
		set
		{
			_startDateStr = value;
		}
	}

	public string endDateStr
	{
		get
		{
			return _endDateStr;
		}
		set
		{
			_endDateStr = value;
		}
	}

	public string debitAcctNumStr
	{
		get
		{
			return _debitAcctNumStr;
		}
		set
		{
			_debitAcctNumStr = value;
		}
	}

	public string debitAcctNumStr2
	{
		get
		{
			return _debitAcctNumStr2;
		}
		set
		{
			_debitAcctNumStr2 = value;
		}
	}

	public string amountStr
	{
		get
		{
			return _amountStr;
		}
		set
		{
			_amountStr = value;
		}
	}

	public string balanceStr
	{
		get
		{
			return _balanceStr;
		}
		set
		{
			_balanceStr = value;
		}
	}

	public string checkDateStr
	{
		get
		{
			return _checkDateStr;
		}
		set
		{
			_checkDateStr = value;
		}
	}

	public string cashBalanceStartStr
	{
		get
		{
			return _cashBalanceStartStr;
		}
		set
		{
			_cashBalanceStartStr = value;
		}
	}

	public string plusDepositsStr
	{
		get
		{
			return _plusDepositsStr;
		}
		set
		{
			_plusDepositsStr = value;
		}
	}

	public string minusTotalChecksStr
	{
		get
		{
			return _minusTotalChecksStr;
		}
		set
		{
			_minusTotalChecksStr = value;
		}
	}

	public string cashBalanceEndStr
	{
		get
		{
			return _cashBalanceEndStr;
		}
		set
		{
			_cashBalanceEndStr = value;
		}
	}

	public string typeStr
	{
		get
		{
			return _typeStr;
		}
		set
		{
			_typeStr = value;
		}
	}

	public string deptStr
	{
		get
		{
			return _deptStr;
		}
		set
		{
			_deptStr = value;
		}
	}

	public string businessName
	{
		get
		{
			return _businessName;
		}
		set
		{
			_businessName = value;
		}
	}

	public string preparedBy
	{
		get
		{
			return _preparedBy;
		}
		set
		{
			_preparedBy = value;
		}
	}

	public string closingStatement
	{
		get
		{
			return _closingStatement;
		}
		set
		{
			_closingStatement = value;
		}
	}

	public string reportName
	{
		get
		{
			return _reportName;
		}
		set
		{
			_reportName = value;
		}
	}

	public string dateAndTime
	{
		get
		{
			return _dateAndTime;
		}
		set
		{
			_dateAndTime = value;
		}
	}

	public bool showPageCount
	{
		get
		{
			return _showPageCount;
		}
		set
		{
			_showPageCount = value;
		}
	}

	public string pageOptions
	{
		get
		{
			return _pageOptions;
		}
		set
		{
			_pageOptions = value;
		}
	}

	public string title
	{
		get
		{
			return _title;
		}
		set
		{
			_title = value;
		}
	}

	public string titleAmountStr
	{
		get
		{
			return _titleAmountStr;
		}
		set
		{
			_titleAmountStr = value;
		}
	}

	/// <summary>
	/// Assigns through the properties, which only store values, so this has the same effect as
	/// setting the fields directly.
	/// </summary>
	public ReportChkRegisterTable()
	{
		// Null, not DateTime.MinValue, marks the dates as unset.
		startDate = null;
		endDate = null;
		checkDate = null;
		// Numeric defaults are zero, so an instance that is never filled shows 0 amounts rather
		// than failing.
		debitAcctNum = 0f;
		debitAcctName = string.Empty;
		payableTo = string.Empty;
		nameOrDescription = string.Empty;
		cleared = string.Empty;
		checkNumber = string.Empty;
		amount = decimal.Zero;
		balance = decimal.Zero;
		creditAmount = decimal.Zero;
		debitAmount = decimal.Zero;
		idChartOfAccounts = 0L;
		idLedger = 0L;
		idDept = 0L;
		cashBalanceStart = decimal.Zero;
		plusDeposits = decimal.Zero;
		minusTotalChecks = decimal.Zero;
		cashBalanceEnd = decimal.Zero;
		headerAcctNumberStartStr = string.Empty;
		headerAcctNumberEndStr = string.Empty;
		headerAccNameStr = string.Empty;
		// Display strings start empty so they can be concatenated or bound without null checks,
		// except the two date strings noted above.
		amountStr = string.Empty;
		debitAcctNumStr = string.Empty;
		debitAcctNumStr2 = string.Empty;
		balanceStr = string.Empty;
		checkDateStr = string.Empty;
		cashBalanceStartStr = string.Empty;
		plusDepositsStr = string.Empty;
		minusTotalChecksStr = string.Empty;
		cashBalanceEndStr = string.Empty;
		typeStr = string.Empty;
		deptStr = string.Empty;
		businessName = string.Empty;
		preparedBy = string.Empty;
		closingStatement = string.Empty;
		reportName = string.Empty;
		dateAndTime = string.Empty;
		// The page count is off unless a caller turns it on.
		showPageCount = false;
		pageOptions = string.Empty;
		title = string.Empty;
		titleAmountStr = string.Empty;
	}
}
