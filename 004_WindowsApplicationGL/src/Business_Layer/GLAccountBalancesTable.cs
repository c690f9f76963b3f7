/*
 * Holds one opening-balance record: an id, chart-of-accounts, group and department ids, a starting
 * year and an opening amount, each stored in a private field behind a NoInlining get/set pair. The
 * constructor sets every field to zero through those setters.
 */
using System.Runtime.CompilerServices;
namespace WindowsApplication_GL.Business_Layer;
internal class GLAccountBalancesTable
{
	private long _id;

	private long _idChartOfAccounts;

	private long _idGroupChartOfAccounts;

	private long _idDepartment;

	/// <summary>
	/// A plain int with no range check, so any value is accepted, including the 0 the constructor
	/// assigns.
	/// </summary>
	private int _beginningYear;

	private decimal _openingBalance;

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

	public long idGroupChartOfAccounts
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idGroupChartOfAccounts;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idGroupChartOfAccounts = value;
		}
	}

	public long idDepartment
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idDepartment;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idDepartment = value;
		}
	}

	public int beginningYear
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _beginningYear;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_beginningYear = value;
		}
	}

	public decimal openingBalance
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _openingBalance;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_openingBalance = value;
		}
	}

	[MethodImpl(MethodImplOptions.NoInlining)]
	public GLAccountBalancesTable()
	{
		id = 0L;
		idChartOfAccounts = 0L;
		idGroupChartOfAccounts = 0L;
		idDepartment = 0L;
		beginningYear = 0;
		openingBalance = 0m;
	}
}
