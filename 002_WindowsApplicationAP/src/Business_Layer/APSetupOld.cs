/*
 * Holds setup options as plain auto-properties with no logic or validation: seven on/off flags and
 * six integer intervals, three for aging and three for projection. Callers set and read them
 * directly, and the constructor puts every one at false or zero, so a fresh instance has all
 * options off until something assigns them.
 */
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer;

internal class APSetupOld
{
	public bool useDuplicateInvoice
	{
		// NoInlining on each accessor keeps every get and set a real method call instead of
		// letting the JIT fold it into the caller.
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool useDiscount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool useCurrentDate
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool useTerms
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool useCheckContinuationSheet
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool postToGLCashBasis
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	/// <summary>
	/// The intervals are raw ints with no range or order rule: negatives, zero and an
	/// agingInterval2 below agingInterval1 are all accepted as given.
	/// </summary>
	public int agingInterval1
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public int agingInterval2
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public int agingInterval3
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public int projectionInterval1
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public int projectionInterval2
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public int projectionInterval3
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	public bool retainDisplayedPeriod
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get;
		[MethodImpl(MethodImplOptions.NoInlining)]
		set;
	}

	[MethodImpl(MethodImplOptions.NoInlining)]
	public APSetupOld()
	{
		// These assignments match the defaults the properties already hold, so construction ends
		// in the same state as an empty constructor would.
		useDuplicateInvoice = false;
		useDiscount = false;
		useCurrentDate = false;
		useTerms = false;
		useCheckContinuationSheet = false;
		postToGLCashBasis = false;
		agingInterval1 = 0;
		agingInterval2 = 0;
		agingInterval3 = 0;
		projectionInterval1 = 0;
		projectionInterval2 = 0;
		projectionInterval3 = 0;
		retainDisplayedPeriod = false;
	}
}
