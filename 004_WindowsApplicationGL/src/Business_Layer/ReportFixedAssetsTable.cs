/*
 * Holds the values for one line of a fixed-assets report, plus the report's header and footer
 * text, as a plain property bag with no logic of its own. Callers fill it by setting properties
 * after construction. The constructor first sets every string to empty and the amount to zero, so
 * any field the caller leaves unset reads as empty rather than null.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer;

internal class ReportFixedAssetsTable
{
	/// <summary>
	/// The backing fields are hidden from the debugger's variable windows, so inspecting an
	/// instance shows only the public properties below.
	/// </summary>
	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _description;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _numberOfMonths;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private decimal _monthlyDepreciation;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _monthlyDepreciationStr;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _debitAccount;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _creditAccount;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _dateLastPosted;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _businessName;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _preparedBy;

	[DebuggerBrowsable(DebuggerBrowsableState.Never)]
	private string _closingStatement;

	public string description
	{
		// NoInlining on each accessor keeps it a real method call after JIT compilation, so it
		// shows up as its own frame in stack traces and profilers.
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _description;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_description = value;
		}
	}

	/// <summary>
	/// The month count is stored as text, and nothing here parses it or checks that it is numeric.
	/// </summary>
	public string numberOfMonths
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _numberOfMonths;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_numberOfMonths = value;
		}
	}

	public decimal monthlyDepreciation
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _monthlyDepreciation;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_monthlyDepreciation = value;
		}
	}

	/// <summary>
	/// This text is stored apart from monthlyDepreciation, and setting one leaves the other
	/// unchanged, so the two agree only if the caller sets both.
	/// </summary>
	public string monthlyDepreciationStr
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _monthlyDepreciationStr;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_monthlyDepreciationStr = value;
		}
	}

	public string debitAccount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _debitAccount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_debitAccount = value;
		}
	}

	public string creditAccount
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _creditAccount;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_creditAccount = value;
		}
	}

	/// <summary>
	/// The posting date is held as text, in whatever format the caller supplies.
	/// </summary>
	public string dateLastPosted
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		get
		{
			return _dateLastPosted;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		set
		{
			_dateLastPosted = value;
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
	/// Every property is set through its setter, giving string.Empty for all nine strings and
	/// decimal.Zero for the amount.
	/// </summary>
	[MethodImpl(MethodImplOptions.NoInlining)]
	public ReportFixedAssetsTable()
	{
		description = string.Empty;
		numberOfMonths = string.Empty;
		monthlyDepreciation = decimal.Zero;
		monthlyDepreciationStr = string.Empty;
		debitAccount = string.Empty;
		creditAccount = string.Empty;
		dateLastPosted = string.Empty;
		businessName = string.Empty;
		preparedBy = string.Empty;
		closingStatement = string.Empty;
	}
}
