/*
 * Holds one inventory account row with settable properties for number, name, type, debit and
 * credit amounts, and ids.
 */
namespace WindowsApplication_GL.Business_Layer;

using System.Data.Linq.Mapping;
using System.Data.Linq;
using WELSANOR;

internal class InventoryTable
{
	/// <summary>
	/// float keeps only about seven significant digits, so a longer account number is stored
	/// rounded, not exactly.
	/// </summary>
	public float accountNumber { get; set; }

	public string accountName { get; set; }

	public int accountType { get; set; }

	public decimal creditAmount { get; set; }

	public decimal debitAmount { get; set; }

	public long idCOA { get; set; }

	public long idDept { get; set; }

	public float consolidateThru { get; set; }

	/// <summary>
	/// Every numeric property starts at zero and the name starts as an empty string.
	/// </summary>
	public InventoryTable()
	{
		this.accountNumber = 0f;
		this.accountName = string.Empty;
		this.accountType = 0;
		this.creditAmount = decimal.Zero;
		this.debitAmount = decimal.Zero;
		this.idCOA = 0L;
		this.idDept = 0L;
		this.consolidateThru = 0f;
	}
}
