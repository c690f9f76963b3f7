/*
 * Holds one entry of an optional date, decimal credit and debit amounts and two long ids, as plain
 * get/set properties; a new instance has no date, zero amounts and ids of 0.
 */
#pragma warning disable SYSLIB0011 // Tipo o miembro ya no se usa
namespace WindowsApplication_GL.Business_Layer
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	internal class YearEndCloseOutTable
	{
		/// <summary>
		/// Nullable, so a new instance has no date and reading entryDate.Value before a date is set
		/// throws InvalidOperationException.
		/// </summary>
		private DateTime? m_entryDate;
		/// <summary>
		/// Decimal keeps amounts exact, so 0.1m + 0.2m is exactly 0.3m.
		/// </summary>
		private decimal m_creditAmount;
		private decimal m_debitAmount;
		private long m_idCoa;
		private long m_idDept;

		public DateTime? entryDate
		{
			get
			{
				return this.m_entryDate;
			}
			set
			{
				this.m_entryDate = value;
			}
		}

		public decimal creditAmount
		{
			get
			{
				return this.m_creditAmount;
			}
			set
			{
				this.m_creditAmount = value;
			}
		}

		public decimal debitAmount
		{
			get
			{
				return this.m_debitAmount;
			}
			set
			{
				this.m_debitAmount = value;
			}
		}

		public long idCoa
		{
			get
			{
				return this.m_idCoa;
			}
			set
			{
				this.m_idCoa = value;
			}
		}

		public long idDept
		{
			get
			{
				return this.m_idDept;
			}
			set
			{
				this.m_idDept = value;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public YearEndCloseOutTable()
		{
			this.entryDate = null;
			this.creditAmount = decimal.Zero;
			this.debitAmount = decimal.Zero;
			this.idCoa = 0L;
			this.idDept = 0L;
		}
	}
}
