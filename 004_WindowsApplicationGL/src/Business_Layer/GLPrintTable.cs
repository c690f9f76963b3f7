/*
 * Holds one row of general-ledger print data as plain settable properties and has no logic beyond
 * default values. The constructor gives every string property an empty string, both decimal
 * amounts and the id zero, and all three dates no value. Callers can therefore read the text
 * fields of a new instance without checking for null.
 */
namespace WindowsApplication_GL.Business_Layer;

using System;
using System.Data.Linq.Mapping;
using System.Data.Linq;
using WELSANOR;

public class GLPrintTable
{
	public long idLedger { get; set; }

	public string debitAccount { get; set; }

	public string creditAccount { get; set; }

	public string description { get; set; }

	public string checkNum { get; set; }

	public decimal debitAmount { get; set; }

	public decimal creditAmount { get; set; }

	public string debitAmountStr { get; set; }

	public string creditAmountStr { get; set; }

	public string dept { get; set; }

	public DateTime? entryDate { get; set; }

	public string fontType { get; set; }

	public DateTime? fromDate { get; set; }

	public DateTime? toDate { get; set; }

	public string businessName { get; set; }

	public string preparedBy { get; set; }

	public string closingStatement { get; set; }

	public GLPrintTable()
	{
		this.idLedger = 0L;
		this.debitAccount = string.Empty;
		this.creditAccount = string.Empty;
		this.description = string.Empty;
		this.checkNum = string.Empty;
		this.debitAmount = decimal.Zero;
		this.creditAmount = decimal.Zero;
		this.debitAmountStr = string.Empty;
		this.creditAmountStr = string.Empty;
		this.dept = string.Empty;
		this.fontType = string.Empty;
		// DateTime? is a value type, so each of the three properties below gets its own copy of
		// this null, and setting one later leaves the others unchanged.
		DateTime? nullable = null;
		this.entryDate = nullable;
		this.fromDate = nullable;
		this.toDate = nullable;
		this.businessName = string.Empty;
		this.preparedBy = string.Empty;
		this.closingStatement = string.Empty;
	}
}
