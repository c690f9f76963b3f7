/*
 * Gathers a set of filter values: a date range, an account-number range, debit and credit account
 * ids, vendor, department and journal ids, a check number, an amount and a check status. Each
 * value lives in a private field behind a NoInlining get/set pair, and the constructor resets them
 * to null, zero or empty string. Nothing here applies the values; callers read the properties and
 * decide how to use them.
 */
using System;
using System.Runtime.CompilerServices;
namespace WindowsApplication_GL.Business_Layer;
internal class GLFilterOptions
{
	/// <summary>
	/// Nullable, so an unset bound is distinct from any real date; both bounds start null.
	/// </summary>
	private DateTime? _startDate;

	private DateTime? _endDate;

	/// <summary>
	/// Stored as float, which holds whole numbers exactly only up to 16,777,216; an account number
	/// such as 16,777,217 comes back as 16,777,216.
	/// </summary>
	private float _startAcctNum;

	private float _endAcctNum;

	private long _idDebitCAO;

	private long _idCreditCAO;

	private long _idVendor;

	private long _idDebitDept;

	private long _idCreditDept;

	private long _idJournal;

	private string _checkNum;

	/// <summary>
	/// Decimal, so a value like 10.10 round-trips exactly, unlike the float account bounds.
	/// </summary>
	private decimal _amount;

	private string _checkStatus;

	public DateTime? startDate
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _startDate;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_startDate = value;
		}
	}

	public DateTime? endDate
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _endDate;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_endDate = value;
		}
	}

	public float startAcctNum
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _startAcctNum;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_startAcctNum = value;
		}
	}

	public float endAcctNum
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _endAcctNum;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_endAcctNum = value;
		}
	}

	public long idDebitCAO
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idDebitCAO;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idDebitCAO = value;
		}
	}

	public long idCreditCAO
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idCreditCAO;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idCreditCAO = value;
		}
	}

	public long idVendor
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idVendor;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idVendor = value;
		}
	}

	public long idDebitDept
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idDebitDept;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idDebitDept = value;
		}
	}

	public long idCreditDept
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idCreditDept;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idCreditDept = value;
		}
	}

	public long idJournal
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idJournal;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idJournal = value;
		}
	}

	public string checkNum
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _checkNum;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_checkNum = value;
		}
	}

	public decimal amount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _amount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_amount = value;
		}
	}

	public string checkStatus
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _checkStatus;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_checkStatus = value;
		}
	}

	[MethodImpl(MethodImplOptions.NoInlining)]
	public GLFilterOptions()
	{
		startDate = null;
		endDate = null;
		startAcctNum = 0f;
		endAcctNum = 0f;
		idDebitCAO = 0L;
		idCreditDept = 0L;
		idVendor = 0L;
		idDebitDept = 0L;
		idCreditDept = 0L;
		idJournal = 0L;
		// The string filters start as empty strings rather than null, so reading checkNum or
		// checkStatus on a fresh instance gives a usable empty value.
		checkNum = string.Empty;
		amount = 0m;
		checkStatus = string.Empty;
	}
}
