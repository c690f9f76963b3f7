/*
 * Holds one quick-entry line as settable properties: three text fields, a decimal amount and three
 * long ids.
 */
namespace WindowsApplication_GL.Business_Layer;

using System.Data.Linq.Mapping;
using System.Data.Linq;
using WELSANOR;

internal class GLQuickEntriesTable
{
	public string itemNumber { get; set; }

	public string checkNumber { get; set; }

	public string description { get; set; }

	public decimal amount { get; set; }

	public long idDept { get; set; }

	public long idVendor { get; set; }

	public long idCoa { get; set; }

	/// <summary>
	/// Texts start empty and the amount and ids start at zero, so an id the caller never sets reads
	/// as zero.
	/// </summary>
	public GLQuickEntriesTable()
	{
		this.itemNumber = string.Empty;
		this.checkNumber = string.Empty;
		this.description = string.Empty;
		this.amount = decimal.Zero;
		this.idDept = 0L;
		this.idVendor = 0L;
		this.idCoa = 0L;
	}
}
