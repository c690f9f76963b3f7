/*
 * Holds two parallel sets of account details, one under the h prefix and one under the t prefix,
 * each with an account name, a Coa account name, a float account number, an exists flag and a type
 * string, plus an int groupIndex. All members are plain get/set properties, and the constructor
 * sets every string to empty and every number and flag to zero or false.
 */
#pragma warning disable SYSLIB0011 // Tipo o miembro ya no se usa
namespace WindowsApplication_GL.Business_Layer
{
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	public class RoaOldTable
	{
		private string m_hAcctName;
		private string m_hCoaAcctName;
		private string m_tAcctName;
		private string m_tCoaAcctName;
		/// <summary>
		/// Account numbers are float, so whole numbers above 16777216 are not all exact: 16777217
		/// reads back as 16777216, and two distinct numbers can compare equal.
		/// </summary>
		private float m_hAcctNum;
		private float m_tAcctNum;
		private bool m_hExists;
		private bool m_tExists;
		private string m_hType;
		private string m_tType;
		/// <summary>
		/// Starts at 0, so a row that was never assigned a group cannot be told apart from one in
		/// group 0.
		/// </summary>
		private int m_groupIndex;

		public string hAcctName
		{
			get
			{
				return this.m_hAcctName;
			}
			set
			{
				this.m_hAcctName = value;
			}
		}

		public string hCoaAcctName
		{
			get
			{
				return this.m_hCoaAcctName;
			}
			set
			{
				this.m_hCoaAcctName = value;
			}
		}

		public string tAcctName
		{
			get
			{
				return this.m_tAcctName;
			}
			set
			{
				this.m_tAcctName = value;
			}
		}

		public string tCoaAcctName
		{
			get
			{
				return this.m_tCoaAcctName;
			}
			set
			{
				this.m_tCoaAcctName = value;
			}
		}

		public float hAcctNum
		{
			get
			{
				return this.m_hAcctNum;
			}
			set
			{
				this.m_hAcctNum = value;
			}
		}

		public float tAcctNum
		{
			get
			{
				return this.m_tAcctNum;
			}
			set
			{
				this.m_tAcctNum = value;
			}
		}

		public bool hExists
		{
			get
			{
				return this.m_hExists;
			}
			set
			{
				this.m_hExists = value;
			}
		}

		public bool tExists
		{
			get
			{
				return this.m_tExists;
			}
			set
			{
				this.m_tExists = value;
			}
		}

		public string hType
		{
			get
			{
				return this.m_hType;
			}
			set
			{
				this.m_hType = value;
			}
		}

		public string tType
		{
			get
			{
				return this.m_tType;
			}
			set
			{
				this.m_tType = value;
			}
		}

		public int groupIndex
		{
			get
			{
				return this.m_groupIndex;
			}
			set
			{
				this.m_groupIndex = value;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public RoaOldTable()
		{
			this.hAcctName = string.Empty;
			this.tAcctName = string.Empty;
			this.hCoaAcctName = string.Empty;
			this.tCoaAcctName = string.Empty;
			this.hAcctNum = 0f;
			this.tAcctNum = 0f;
			this.hExists = false;
			this.tExists = false;
			this.hType = string.Empty;
			this.tType = string.Empty;
			this.groupIndex = 0;
		}
	}
}
