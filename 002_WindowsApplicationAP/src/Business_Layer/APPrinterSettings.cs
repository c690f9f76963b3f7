/*
 * Stores four page margins as plain integers with direct get and set accessors, and the
 * constructor starts each one at zero.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer
{
	public class APPrinterSettings
	{
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _topMargin;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _bottomMargin;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _leftMargin;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private int _rightMargin;

		/// <summary>
		/// No unit or range is enforced here: negative margins, or margins wider than the page, are
		/// stored unchanged, so any limits must come from the code that prints.
		/// </summary>
		public int topMargin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._topMargin;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._topMargin = value;
			}
		}

		public int bottomMargin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._bottomMargin;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._bottomMargin = value;
			}
		}

		public int leftMargin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._leftMargin;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._leftMargin = value;
			}
		}

		public int rightMargin
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._rightMargin;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._rightMargin = value;
			}
		}

		/// <summary>
		/// Zero on every side is also the int default; setting it through the properties keeps the
		/// starting state visible, and a caller that changes only one side leaves the other three
		/// at zero.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public APPrinterSettings()
		{
			this.topMargin = 0;
			this.bottomMargin = 0;
			this.leftMargin = 0;
			this.rightMargin = 0;
		}
	}
}
