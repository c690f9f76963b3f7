/*
 * Holds one Form 1099-S result as plain strings. Form1099SProcessor fills the Total fields in
 * totals records and the Detail fields in per-recipient records. Indicator fields hold "X" or an
 * empty string, and date fields hold the validator's converted date text.
 */
namespace TorsaVan
{
    class Form1099SData
    {
        public string e1099S_TotalGrossProceedsAmt;
        public string e1099S_TotalBuyerRealEstateTaxAmt;
        public string e1099S_TotalCashGrossProceedsAmt;
        public string e1099S_TotalDAGrossProceedsAmt;
        
        public string e1099S_DetailClosingDt;
        public string e1099S_DetailTotalGrossProceedsAmt;
        /// <summary>
        /// Filled with Field3, Field4 and Field5 joined by commas.
        /// </summary>
        public string e1099S_DetailAddressOrLegalDesc;
        public string e1099S_DetailAddressOrLegalDesc1;
        public string e1099S_DetailAddressOrLegalDesc2;
        public string e1099S_DetailTransferorRcvdConsiderationInd;
        public string e1099S_DetailTransferorForeignPersonInd;
        public string e1099S_DetailBuyerRealEstateTaxAmt;
        public string e1099S_DetailCashGrossProceedsAmt;
        public string e1099S_DetailDAGrossProceedsAmt;
        public string e1099S_DetailDATypeCd;
        public string e1099S_DetailDANm;
        public string e1099S_DetailDAUnitQty;

        public string e1099S_DetailAcquiredDt;
       
    }

    
}
