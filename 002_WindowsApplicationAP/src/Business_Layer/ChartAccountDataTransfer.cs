/*
 * Carries one account entry between layers as a public class of private fields behind pass-through
 * properties: a float account number and total, name and type strings, three flags, a short
 * cash-flow value, an int account type and long keys. No setter validates or converts, so whatever
 * a caller assigns is read back unchanged, and the constructor gives every field a zero, false or
 * empty value.
 */
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer;

public class ChartAccountDataTransfer
{
	/// <summary>
	/// A float holds about seven significant digits, so large whole account numbers lose exactness:
	/// 16777217 is stored as 16777216.
	/// </summary>
	private float _account;

	private string _accountName;

	/// <summary>
	/// short limits cashFlow to -32768 through 32767.
	/// </summary>
	private short _cashFlow;

	private float _consThru;

	/// <summary>
	/// type is free text while accountType is a separate int, and neither is checked against the
	/// other.
	/// </summary>
	private string _type;

	private bool _subGroup;

	private bool _accountActive;

	private bool _isChartAccount;

	private long _id;

	private long _idGroup;

	/// <summary>
	/// totalAccount is also a float, so decimal fractions such as 0.1 are stored approximately and
	/// sums can drift by small amounts.
	/// </summary>
	private float _totalAccount;

	private int _accountType;

	public float account
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _account;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_account = value;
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

	public short cashFlow
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _cashFlow;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_cashFlow = value;
		}
	}

	public float consThru
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _consThru;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_consThru = value;
		}
	}

	public string type
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _type;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_type = value;
		}
	}

	public bool subGroup
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _subGroup;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_subGroup = value;
		}
	}

	public bool accountActive
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _accountActive;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_accountActive = value;
		}
	}

	public bool isChartAccount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _isChartAccount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_isChartAccount = value;
		}
	}

	public long id
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _id;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_id = value;
		}
	}

	public long idGroup
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idGroup;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idGroup = value;
		}
	}

	public float totalAccount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _totalAccount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_totalAccount = value;
		}
	}

	public int accountType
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

	[MethodImpl(MethodImplOptions.NoInlining)]
	public ChartAccountDataTransfer()
	{
		account = 0f;
		// Both strings start as string.Empty rather than null, so reading them on a new instance
		// gives an empty string; the setters still accept null if a caller assigns it.
		accountName = string.Empty;
		cashFlow = 0;
		consThru = 0f;
		type = string.Empty;
		subGroup = false;
		accountActive = false;
		isChartAccount = false;
		id = 0L;
		idGroup = 0L;
		totalAccount = 0f;
		accountType = 0;
	}
}
