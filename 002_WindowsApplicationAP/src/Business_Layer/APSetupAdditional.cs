/*
 * Holds one on/off setting, useAutomatedDecimalPoint, which the constructor turns off; the class
 * is internal, so only this assembly can create or read it.
 */
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace WindowsApplication_AP.Business_Layer
{
	internal class APSetupAdditional
    {
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		private bool _useAutomatedDecimalPoint;

		public bool useAutomatedDecimalPoint
		{
			[MethodImpl(MethodImplOptions.NoInlining)]
			get
			{
				return this._useAutomatedDecimalPoint;
			}
			[MethodImpl(MethodImplOptions.NoInlining)]
			set
			{
				this._useAutomatedDecimalPoint = value;
			}
		}

		/// <summary>
		/// Starts false, which is also the bool default.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public APSetupAdditional()
		{
			this.useAutomatedDecimalPoint = false;
		}
    }
}
