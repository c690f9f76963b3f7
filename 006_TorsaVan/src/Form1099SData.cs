/*
 * Holds 1099-S values as strings: four total-group amounts and, per record, a closing date,
 * proceeds amounts, three address or legal description lines, two transferor indicators, buyer
 * real estate tax, and DA type, name, quantity and acquired date. Form1099Totals keeps one
 * instance of it.
 */
using System;

namespace TorsaVan
{
    class Form1099SData
    {
        #region Variables

        #region Total Group

        public String e1099S_TotalGrossProceedsAmt;
        public String e1099S_TotalBuyerRealEstateTaxAmt;
        public String e1099S_TotalCashGrossProceedsAmt;
        public String e1099S_TotalDAGrossProceedsAmt;      
        #endregion

        #region Detail

        public String e1099S_DetailClosingDt;
        public String e1099S_DetailTotalGrossProceedsAmt;
        public String e1099S_DetailAddressOrLegalDesc;
        public String e1099S_DetailAddressOrLegalDesc1;
        public String e1099S_DetailAddressOrLegalDesc2;        
        public String e1099S_DetailTransferorRcvdConsiderationInd;
        public String e1099S_DetailTransferorForeignPersonInd;
        public String e1099S_DetailBuyerRealEstateTaxAmt;
        public String e1099S_DetailCashGrossProceedsAmt;
        public String e1099S_DetailDAGrossProceedsAmt;
        public String e1099S_DetailDATypeCd;
        public String e1099S_DetailDANm;
        public String e1099S_DetailDAUnitQty;
        public String e1099S_DetailAcquiredDt;     
        #endregion

        #endregion
    }
}
