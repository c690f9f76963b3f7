/*
 * Holds one row of an asset depreciation report as a plain bag of settable properties: numeric and
 * date values, separate string properties with matching names, report-level text such as business
 * name and closing statement, and department and account ids. No property depends on another, so
 * each is filled in by whatever code builds the report.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
	internal class ReportDepreciationOfAssetsTable
	{
		/// <summary>
		/// Gives every property a non-null default. Strings become empty, numbers zero and the flag
		/// false. The one exception is dateAcquired, which stays null.
		/// </summary>
		public ReportDepreciationOfAssetsTable()
		{
			this.description = string.Empty;
			this.startDateStr = string.Empty;
			this.bookValue = 0f;
			this.dateAcquired = null;
			this.term = string.Empty;
			this.monthlyDepreciation = 0f;
			this.accumDepreciation = 0f;
			this.currentValue = 0m;
			this.residualValue = 0f;
			this.bookValueStr = string.Empty;
			this.dateAcquiredStr = string.Empty;
			this.monthlyDepreciationStr = string.Empty;
			this.accumDepreciationStr = string.Empty;
			this.currentValueStr = string.Empty;
			this.residualValueStr = string.Empty;
			this.businessName = string.Empty;
			this.preparedBy = string.Empty;
			this.closingStatement = string.Empty;
			this.type = string.Empty;
			this.dateAndTime = string.Empty;
			this.showPageCount = false;
			this.assetID = string.Empty;
			this.idDept = 0L;
			this.idContraAccount = 0L;
			this.idExpenseAccount = 0L;
		}

		public string description { get; set; }

		public string startDateStr { get; set; }

		public float bookValue { get; set; }

		/// <summary>
		/// Left null by the constructor, so reading Value before a date is assigned throws
		/// InvalidOperationException; check HasValue first.
		/// </summary>
		public Nullable<DateTime> dateAcquired { get; set; }

		public string term { get; set; }

		public float monthlyDepreciation { get; set; }

		public float accumDepreciation { get; set; }

		/// <summary>
		/// This is decimal while the other amounts are float, so arithmetic mixing them needs an
		/// explicit cast.
		/// </summary>
		public decimal currentValue { get; set; }

		public float residualValue { get; set; }

		/// <summary>
		/// Auto-properties with no link to bookValue and the other numbers; changing a number
		/// leaves its string untouched.
		/// </summary>
		public string bookValueStr { get; set; }

		public string dateAcquiredStr { get; set; }

		public string monthlyDepreciationStr { get; set; }

		public string accumDepreciationStr { get; set; }

		public string currentValueStr { get; set; }

		public string residualValueStr { get; set; }

		public string businessName { get; set; }

		public string preparedBy { get; set; }

		public string closingStatement { get; set; }

		public string type { get; set; }

		public string dateAndTime { get; set; }

		public bool showPageCount { get; set; }

		public string assetID { get; set; }

		public long idDept { get; set; }

		public long idContraAccount { get; set; }

		public long idExpenseAccount { get; set; }
	}
}
