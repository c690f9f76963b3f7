/*
 * Holds twelve integer values, one per calendar month from January to December, each behind its
 * own get/set property with no range check. Any int, including a negative one, is stored as given.
 * There is no array, index or month-number lookup, so code that walks the year must name each of
 * the twelve properties in turn. A new instance starts with all twelve values at zero.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_GL.Business_Layer
{
	/// <summary>
	/// The months are independent slots with no total or link between them, so any yearly sum must
	/// be computed by the caller from all twelve properties.
	/// </summary>
	internal class MonthTable
	{
		/// <summary>
		/// Backing fields are hidden from debugger variable windows, leaving the properties as the
		/// visible members.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _jan;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _feb;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _mar;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _apr;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _may;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _jun;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _jul;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _aug;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _sep;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _oct;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _nov;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _dec;

		/// <summary>
		/// Each accessor is marked NoInlining, so every read or write stays a separate method call.
		/// </summary>
		public int jan
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._jan;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._jan = value;
			}
		}

		public int feb
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._feb;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._feb = value;
			}
		}

		public int mar
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._mar;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._mar = value;
			}
		}

		public int apr
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._apr;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._apr = value;
			}
		}

		public int may
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._may;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._may = value;
			}
		}

		public int jun
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._jun;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._jun = value;
			}
		}

		public int jul
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._jul;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._jul = value;
			}
		}

		public int aug
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._aug;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._aug = value;
			}
		}

		public int sep
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._sep;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._sep = value;
			}
		}

		public int oct
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._oct;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._oct = value;
			}
		}

		public int nov
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._nov;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._nov = value;
			}
		}

		/// <summary>
		/// dec is an ordinary identifier here, not a keyword, and names the December slot.
		/// </summary>
		public int dec
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._dec;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._dec = value;
			}
		}

		/// <summary>
		/// Each assignment passes through its setter. Zero is also each field's type default, so
		/// the result matches an instance whose fields were never written.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public MonthTable()
		{
			this.jan = 0;
			this.feb = 0;
			this.mar = 0;
			this.apr = 0;
			this.may = 0;
			this.jun = 0;
			this.jul = 0;
			this.aug = 0;
			this.sep = 0;
			this.oct = 0;
			this.nov = 0;
			this.dec = 0;
		}
	}
}
