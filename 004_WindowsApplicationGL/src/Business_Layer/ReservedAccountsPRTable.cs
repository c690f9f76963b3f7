/*
 * Holds one row of amounts for a single departmentId: a string departmentId, a long id and
 * seventeen float amounts, of which eight are named as payables, eight as expenses, plus
 * CashInBank. Every property is a plain get/set over its own field with no checks, and the
 * constructor sets departmentId to an empty string and every number to zero.
 */
#pragma warning disable SYSLIB0011 // Tipo o miembro ya no se usa
namespace WindowsApplication_GL.Business_Layer
{
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	internal class ReservedAccountsPRTable
	{
		private string m_departmentId;
		/// <summary>
		/// Amounts are float, which holds about seven significant digits: 16777217 cannot be stored
		/// and reads back as 16777216, and 0.1f is really 0.100000001490116, so sums of many values
		/// can drift by cents.
		/// </summary>
		private float m_CashInBank;
		private float m_FedWHPayable;
		private float m_FICAPayable;
		private float m_FUTAPayable;
		private float m_StateWHPayable;
		private float m_StateOtherPayable;
		private float m_SUIPayable;
		private float m_WorkersCompPayable;
		private float m_LocalPayable;
		/// <summary>
		/// The expense fields share a name stem with payables above for FICA, FUTA, SUI,
		/// WorkersComp, StateOther and Local; PayrollExpense and Expense401k have no payable of the
		/// same stem, and FedWHPayable and StateWHPayable have no expense of the same stem.
		/// </summary>
		private float m_PayrollExpense;
		private float m_FICAExpense;
		private float m_FUTAExpense;
		private float m_SUIExpense;
		private float m_WorkersCompExpense;
		private float m_Expense401k;
		private float m_StateOtherExpense;
		private float m_LocalExpense;
		private long m_id;

		/// <summary>
		/// The setter accepts any value, null included; only the constructor guarantees a non-null
		/// empty string.
		/// </summary>
		public string departmentId
		{
			get
			{
				return this.m_departmentId;
			}
			set
			{
				this.m_departmentId = value;
			}
		}

		public float CashInBank
		{
			get
			{
				return this.m_CashInBank;
			}
			set
			{
				this.m_CashInBank = value;
			}
		}

		public float FedWHPayable
		{
			get
			{
				return this.m_FedWHPayable;
			}
			set
			{
				this.m_FedWHPayable = value;
			}
		}

		public float FICAPayable
		{
			get
			{
				return this.m_FICAPayable;
			}
			set
			{
				this.m_FICAPayable = value;
			}
		}

		public float FUTAPayable
		{
			get
			{
				return this.m_FUTAPayable;
			}
			set
			{
				this.m_FUTAPayable = value;
			}
		}

		public float StateWHPayable
		{
			get
			{
				return this.m_StateWHPayable;
			}
			set
			{
				this.m_StateWHPayable = value;
			}
		}

		public float StateOtherPayable
		{
			get
			{
				return this.m_StateOtherPayable;
			}
			set
			{
				this.m_StateOtherPayable = value;
			}
		}

		public float SUIPayable
		{
			get
			{
				return this.m_SUIPayable;
			}
			set
			{
				this.m_SUIPayable = value;
			}
		}

		public float WorkersCompPayable
		{
			get
			{
				return this.m_WorkersCompPayable;
			}
			set
			{
				this.m_WorkersCompPayable = value;
			}
		}

		public float LocalPayable
		{
			get
			{
				return this.m_LocalPayable;
			}
			set
			{
				this.m_LocalPayable = value;
			}
		}

		public float PayrollExpense
		{
			get
			{
				return this.m_PayrollExpense;
			}
			set
			{
				this.m_PayrollExpense = value;
			}
		}

		public float FICAExpense
		{
			get
			{
				return this.m_FICAExpense;
			}
			set
			{
				this.m_FICAExpense = value;
			}
		}

		public float FUTAExpense
		{
			get
			{
				return this.m_FUTAExpense;
			}
			set
			{
				this.m_FUTAExpense = value;
			}
		}

		public float SUIExpense
		{
			get
			{
				return this.m_SUIExpense;
			}
			set
			{
				this.m_SUIExpense = value;
			}
		}

		public float WorkersCompExpense
		{
			get
			{
				return this.m_WorkersCompExpense;
			}
			set
			{
				this.m_WorkersCompExpense = value;
			}
		}

		public float Expense401k
		{
			get
			{
				return this.m_Expense401k;
			}
			set
			{
				this.m_Expense401k = value;
			}
		}

		public float StateOtherExpense
		{
			get
			{
				return this.m_StateOtherExpense;
			}
			set
			{
				this.m_StateOtherExpense = value;
			}
		}

		public float LocalExpense
		{
			get
			{
				return this.m_LocalExpense;
			}
			set
			{
				this.m_LocalExpense = value;
			}
		}

		public long id
		{
			get
			{
				return this.m_id;
			}
			set
			{
				this.m_id = value;
			}
		}

		/// <summary>
		/// NoInlining keeps the JIT from folding this constructor into its callers. Setting each
		/// float to 0f repeats the CLR's default zeroing; only departmentId gets a value that
		/// differs from the default, since a string field would otherwise be null.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ReservedAccountsPRTable()
		{
			this.departmentId = string.Empty;
			this.CashInBank = 0f;
			this.FedWHPayable = 0f;
			this.FICAPayable = 0f;
			this.FUTAPayable = 0f;
			this.StateWHPayable = 0f;
			this.StateOtherPayable = 0f;
			this.SUIPayable = 0f;
			this.WorkersCompPayable = 0f;
			this.LocalPayable = 0f;
			this.PayrollExpense = 0f;
			this.FICAExpense = 0f;
			this.FUTAExpense = 0f;
			this.SUIExpense = 0f;
			this.WorkersCompExpense = 0f;
			this.Expense401k = 0f;
			this.StateOtherExpense = 0f;
			this.LocalExpense = 0f;
			this.id = 0L;
		}
	}
}
