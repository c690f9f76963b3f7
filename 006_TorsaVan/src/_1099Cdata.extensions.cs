/*
 * Carries 1099-C total and detail values as strings; Form1099CProcessor creates a new instance per
 * call and fills either the totals or the detail fields.
 */
namespace TorsaVan
{
    class Form1099CData
    {
        //-------------------------------------//
        // Header Record-Total Fields          //
        //-------------------------------------//
        public string e1099C_TotalDebtDischargeAmt;
        public string e1099C_TotalInterestAmt;
        public string e1099C_TotalFairMarketValueAmt;

        //-------------------------------------//
        // Details Record Fields               //
        //-------------------------------------//
        public string e1099C_DetailIdentifiableEventDt;
        public string e1099C_DetailDebtDischargeAmt;
        public string e1099C_DetailInterestAmt;
        /// <summary>
        /// Filled from Field4 to Field6 joined with spaces and with trailing spaces trimmed.
        /// </summary>
        public string e1099C_DetailDebtDesc;
        public string e1099C_DetailDebtDesc1;
        public string e1099C_DetailDebtDesc2;
        /// <summary>
        /// The processor sets this to "X" or "".
        /// </summary>
        public string e1099C_DetailDebtorLiableDebtRepaymentInd;
        /// <summary>
        /// Stays null when the source code field is empty.
        /// </summary>
        public string e1099C_DetailIdentifiableEventCd;
        public string e1099C_DetailFairMarketValueAmt;
    }
}
