/*
 * Holds one opening-balance row: its record id, links to a chart-of-accounts entry and to a
 * department, a starting year and a signed opening balance. The stored values sit in private
 * fields behind plain get/set properties that do no checks. The read-only properties are computed
 * from those fields on each read, so they always follow the current balance and year.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
	internal class GLMasterTable
	{
		/// <summary>
		/// Backing fields are hidden from debugger variable windows, so only the properties show
		/// there while debugging.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _id;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idChartOfAccounts;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private long _idDepartment;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _beginningYear;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private decimal _openingBalance;

		/// <summary>
		/// Each accessor is marked NoInlining, so the JIT keeps it as its own method call rather
		/// than merging it into the caller.
		/// </summary>
		public long id
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._id;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._id = value;
			}
		}

		public long idChartOfAccounts
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idChartOfAccounts;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idChartOfAccounts = value;
			}
		}

		public long idDepartment
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._idDepartment;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._idDepartment = value;
			}
		}

		public int beginningYear
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._beginningYear;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._beginningYear = value;
			}
		}

		public decimal openingBalance
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._openingBalance;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._openingBalance = value;
			}
		}

		// The opening balance as the old screens read it: its debit side and its credit side
		// (debitAmount - creditAmount == openingBalance).
		public decimal debitAmount => openingBalance > decimal.Zero ? openingBalance : decimal.Zero;

		/// <summary>
		/// Example: an openingBalance of -250 gives creditAmount 250 and debitAmount 0, while 400
		/// gives debit 400 and credit 0. Zero gives 0 on both sides, so the two sides are never
		/// positive at once.
		/// </summary>
		public decimal creditAmount => openingBalance < decimal.Zero ? -openingBalance : decimal.Zero;

		// The year of the opening balance, as the old budget comparative statement reads it.
		public int noType => beginningYear;

		/// <summary>
		/// Every assignment goes through a setter, and each value equals its type's default, so a
		/// new row starts with all ids, the year and the balance at zero.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public GLMasterTable()
		{
			this.id = 0L;
			this.idChartOfAccounts = 0L;
			this.idDepartment = 0L;
			this.beginningYear = 0;
			this.openingBalance = decimal.Zero;
		}
	}
}
