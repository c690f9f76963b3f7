/*
 * Carries one bank reconciliation row as a plain mutable object: a ledger entry's date, check
 * number, description, debit and credit amounts and cleared flag, plus account number, charge,
 * deposit and balance values. Every stored field sits behind a get/set pair marked NoInlining, so
 * each read or write is a real method call and is not folded into the caller. Two read-only
 * properties derive their values from the stored fields. Four auto-properties hold extra values
 * that the constructor leaves at their defaults.
 */
using System;
using System.Runtime.CompilerServices;
namespace WindowsApplication_GL.Business_Layer;
public class BankRecTable
{
	/// <summary>
	/// Nullable so a row can exist without a date; the constructor starts it at null, as it does
	/// _timeStamp.
	/// </summary>
	private DateTime? _entryDate;

	private string _checkNumber;

	private string _vendorDescription;

	/// <summary>
	/// Summed with _debitAmount by amount: a row with credit 0 and debit 200.00 yields 200.00, and
	/// a row with both sides set yields their plain sum.
	/// </summary>
	private decimal _creditAmount;

	private decimal _debitAmount;

	private bool _cleared;

	/// <summary>
	/// Unlike the other ids, this is never assigned in the constructor, so it keeps the long
	/// default of 0.
	/// </summary>
	private long _idLedger;

	/// <summary>
	/// Also read back through ID, so changing this value changes ID as well.
	/// </summary>
	private long _idLedgerDetails;

	private long _idChartOfAccounts;

	private DateTime? _timeStamp;

	private string _acctNumber;

	private decimal _chargeAmount;

	private decimal _depositAmount;

	private decimal _bankBalance;

	private decimal _beginningBankBalance;

	public DateTime? entryDate
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _entryDate;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_entryDate = value;
		}
	}

	public string checkNumber
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _checkNumber;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_checkNumber = value;
		}
	}

	public string vendorDescription
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _vendorDescription;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_vendorDescription = value;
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

	public bool cleared
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _cleared;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_cleared = value;
		}
	}

	public long idLedger
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idLedger;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idLedger = value;
		}
	}

	public long idLedgerDetails
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idLedgerDetails;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idLedgerDetails = value;
		}
	}

	public long idChartOfAccounts
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idChartOfAccounts;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idChartOfAccounts = value;
		}
	}

	public DateTime? timeStamp
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _timeStamp;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_timeStamp = value;
		}
	}

	public string acctNumber
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _acctNumber;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_acctNumber = value;
		}
	}

	public decimal chargeAmount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _chargeAmount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_chargeAmount = value;
		}
	}

	public decimal depositAmount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _depositAmount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_depositAmount = value;
		}
	}

	public decimal bankBalance
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _bankBalance;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_bankBalance = value;
		}
	}

	public decimal beginningBankBalance
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _beginningBankBalance;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_beginningBankBalance = value;
		}
	}

	// Read by the old reconciliation wizard (frmBankReconcilation): the net amount of the row
	// (credits are negative), its ledger detail id, the entry's type ("JE" journal entry, "AC"
	// check) and the statement fields its credit grid sorts by.
	public decimal amount => creditAmount + debitAmount;

	/// <summary>
	/// Has no storage of its own: every read returns the current idLedgerDetails value.
	/// </summary>
	public long ID => idLedgerDetails;

	/// <summary>
	/// The constructor does not touch these four auto-properties, so a new row has null
	/// glMasterType and BankTrnsSerialNumber, StatementDate equal to DateTime.MinValue and a
	/// StatementBalance of 0.
	/// </summary>
	public string glMasterType { get; set; }

	public string BankTrnsSerialNumber { get; set; }

	public DateTime StatementDate { get; set; }

	public decimal StatementBalance { get; set; }

	[MethodImpl(MethodImplOptions.NoInlining)]
	public BankRecTable()
	{
		entryDate = null;
		checkNumber = string.Empty;
		vendorDescription = string.Empty;
		creditAmount = 0m;
		debitAmount = 0m;
		cleared = false;
		idLedgerDetails = 0L;
		idChartOfAccounts = 0L;
		timeStamp = null;
		acctNumber = string.Empty;
		chargeAmount = 0m;
		depositAmount = 0m;
		bankBalance = 0m;
		beginningBankBalance = 0m;
	}
}
