/*
 * Carries one budget row: a year and month, a yearly and a monthly decimal amount, and three long
 * keys. Each property reads or writes its private field directly, and the constructor sets all
 * seven to zero.
 */
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer;

internal class BudgetTable
{
	private int _year;

	private int _month;

	private decimal _yearlyAmount;

	/// <summary>
	/// The two amounts are stored separately, and nothing here derives monthlyAmount from
	/// yearlyAmount or keeps them in step, so 1200 yearly with 50 monthly is a valid state.
	/// </summary>
	private decimal _monthlyAmount;

	private long _idCoa;

	private long _idDept;

	private long _id;

	public int year
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _year;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_year = value;
		}
	}

	/// <summary>
	/// No range check is made, so 0 (the constructor value) or 13 is kept as given.
	/// </summary>
	public int month
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _month;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_month = value;
		}
	}

	public decimal yearlyAmount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _yearlyAmount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_yearlyAmount = value;
		}
	}

	public decimal monthlyAmount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _monthlyAmount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_monthlyAmount = value;
		}
	}

	public long idCoa
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idCoa;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idCoa = value;
		}
	}

	public long idDept
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _idDept;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_idDept = value;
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

	[MethodImpl(MethodImplOptions.NoInlining)]
	public BudgetTable()
	{
		year = 0;
		month = 0;
		yearlyAmount = decimal.Zero;
		monthlyAmount = decimal.Zero;
		idCoa = 0L;
		idDept = 0L;
		id = 0L;
	}
}
