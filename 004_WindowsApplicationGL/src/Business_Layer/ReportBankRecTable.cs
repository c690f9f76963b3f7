/*
 * Carries one record of report data as plain settable properties, with no logic beyond the
 * constructor's defaults.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class ReportBankRecTable
    {
        public string entryDate { get; set; }
        public string checkNumber { get; set; }
        public string vendorDescription { get; set; }
        /// <summary>
        /// The decimal amounts and their string counterparts below are independent fields; nothing
        /// here formats one into the other, so a caller must set both to keep them consistent.
        /// </summary>
        public decimal clearedAmount { get; set; }
        public decimal notClearedAmount { get; set; }
        public string clearedAmountStr { get; set; }
        public string notClearedAmountStr { get; set; }
        public string accountNumber { get; set; }
        public string bankRecDate { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string type { get; set; }
        public string reportName { get; set; }
        public string dateAndTime { get; set; }
     

        /// <summary>
        /// Sets every string property to empty and both amounts to zero, so a freshly built
        /// instance never holds null text.
        /// </summary>
        public ReportBankRecTable()
        {

            entryDate = string.Empty;
            checkNumber = string.Empty;
            vendorDescription = string.Empty;
            clearedAmount = decimal.Zero;
            notClearedAmount = decimal.Zero;
            clearedAmountStr = string.Empty;
            notClearedAmountStr = string.Empty;
            accountNumber = string.Empty;
            bankRecDate = string.Empty;
            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            type = string.Empty;
            reportName = string.Empty;
            dateAndTime = string.Empty;
        }
    }
}
