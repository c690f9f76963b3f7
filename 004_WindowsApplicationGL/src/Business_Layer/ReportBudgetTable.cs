/*
 * Holds one row of budget report data as plain settable properties, carrying each amount both as a
 * decimal and as a separate string alongside department, budget period and header text. Nothing
 * here converts between the two forms, so a caller fills both.
 */
namespace WindowsApplication_GL.Business_Layer
{
	public class ReportBudgetTable
	{
		public string accountType { get; set; }
		public string accountNumber { get; set; }
		public string description { get; set; }
		public decimal monthlyAmount { get; set; }
		public decimal yearlyAmount { get; set; }
		public string monthlyAmountStr { get; set; }
		public string yearlyAmountStr { get; set; }
		public string dept { get; set; }
		public string monthBudget { get; set; }
		public string yearBudget { get; set; }
		public string businessName { get; set; }
		public string preparedBy { get; set; }
		public string closingStatement { get; set; }

		/// <summary>
		/// Starts every string at empty rather than null and both decimal amounts at zero.
		/// </summary>
		public ReportBudgetTable()
		{
			accountNumber = string.Empty;
			description = string.Empty;
			accountType = string.Empty;
			monthlyAmount = 0;
			yearlyAmount = 0;
			dept = string.Empty;
			monthBudget = string.Empty;
			yearBudget = string.Empty;
			businessName = string.Empty;
			preparedBy = string.Empty;
			closingStatement = string.Empty;
			monthlyAmountStr = string.Empty;
			yearlyAmountStr = string.Empty;
		}
	}
}
