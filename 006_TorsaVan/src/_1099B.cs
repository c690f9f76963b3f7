/*
 * Holds 1099-B values as plain strings in two data-only classes. _1099Bdata carries a filing's
 * total amounts, one detail row's fields and two state lists, and _1099BStateData carries one
 * state's totals. Neither class has logic, so every field starts null and stays so until a caller
 * assigns it.
 */
using WELSANOR;
using System.Collections.Generic;

namespace TorsaVan
{
    class _1099Bdata
    {
        /// <summary>
        /// Amounts are kept as strings, so nothing here parses or formats them; whatever text a
        /// caller assigns, such as "0.00", is stored as given.
        /// </summary>
        public string e1099B_TotalFederalIncomeTaxWithheldAmt;
        public string e1099B_TotalProceedsAmt;
        public string e1099B_TotalCostOrOtherBasisAmt;
        public string e1099B_TotalAccruedMarketDiscountAmt;
        public string e1099B_TotalNondeductibleWashSaleLossAmt;
        public string e1099B_TotalTYClosedContractProfitLossAmt;
        public string e1099B_TotalPriorYrOpenCntrctProfitLossAmt;
        public string e1099B_TotalCYOpenCntrctProfitLossAmt;
        public string e1099B_TotalCntrctAggregateProfitLossAmt;
        public string e1099B_TotalBarterAmt;
        /// <summary>
        /// Indicator fields are strings rather than bools, so the encoding (for example "1"/"0") is
        /// chosen by the code that fills them.
        /// </summary>
        public string e1099B_DetailSecondTINNoticeInd;
        public string e1099B_DetailCUSIPNum;
        public string e1099B_DetailFATCAFilingRequirementInd;
        public string e1099B_DetailForm8949ApplicableCheckboxCd;
        public string e1099B_DetailPropertyDesc;
        /// <summary>
        /// Dates are strings too, and no format is checked in this class.
        /// </summary>
        public string e1099B_DetailAcquiredDt;
        public string e1099B_DetailSoldOrDisposedDt;
        public string e1099B_DetailProceedsAmt;
        public string e1099B_DetailCostOrOtherBasisAmt;
        public string e1099B_DetailAccruedMarketDiscountAmt;
        public string e1099B_DetailNondeductibleWashSaleLossAmt;
        public string e1099B_DetailShortTermGainLossInd;
        public string e1099B_DetailLongTermGainLossInd;
        public string e1099B_DetailOrdinaryInd;
        public string e1099B_DetailCollectiblesInd;
        public string e1099B_DetailQOFInd;
        public string e1099B_DetailFederalIncomeTaxWithheldAmt;
        public string e1099B_DetailNoncoveredSecurityInd;
        public string e1099B_DetailGrossProceedsInd;
        public string e1099B_DetailNetProceedsInd;
        public string e1099B_DetailLossNotAllowedInd;
        public string e1099B_DetailTYClosedContractProfitLossAmt;
        public string e1099B_DetailPriorYrOpenCntrctProfitLossAmt;
        public string e1099B_DetailCYOpenCntrctProfitLossAmt;
        public string e1099B_DetailCntrctAggregateProfitLossAmt;
        public string e1099B_DetailBasisReportedInd;
        public string e1099B_DetailBarterAmt;
        /// <summary>
        /// The state totals use _1099BStateData, but the detail rows use the shared
        /// Form1099StateEntry. The constructor leaves both lists null, so a caller must assign them
        /// before adding to them.
        /// </summary>
        public List<_1099BStateData> e1099B_TotalStateList;
        public List<Form1099StateEntry> e1099B_DetailsStateList;
        /// <summary>
        /// The empty constructor leaves every field, including both lists, null, so a reader of an
        /// unassigned field gets null rather than an empty string.
        /// </summary>
        public _1099Bdata()
        {

        }
    }

    /// <summary>
    /// One instance holds the totals for a single state. It mirrors the Total fields of _1099Bdata
    /// and adds a state code, a form count and state and local withholding.
    /// </summary>
    class _1099BStateData
    {
        public string e1099B_StateTotalStateAbbreviationCd;
        /// <summary>
        /// The form count is a string like the amounts, so no numeric range is enforced here.
        /// </summary>
        public string e1099B_StateTotalTotalReportedRcpntFormCnt;
        public string e1099B_StateTotalFederalIncomeTaxWithheldAmt;
        public string e1099B_StateTotalStateTaxWithheldAmt;
        public string e1099B_StateTotalLocalTaxWithheldAmt;
        public string e1099B_StateTotalProceedsAmt;
        public string e1099B_StateTotalCostOrOtherBasisAmt;
        public string e1099B_StateTotalAccruedMarketDiscountAmt;
        public string e1099B_StateTotalNondeductibleWashSaleLossAmt;
        public string e1099B_StateTotalTYClosedContractProfitLossAmt;
        public string e1099B_StateTotalPriorYrOpenCntrctProfitLossAmt;
        public string e1099B_StateTotalCYOpenCntrctProfitLossAmt;
        public string e1099B_StateTotalCntrctAggregateProfitLossAmt;
        public string e1099B_StateTotalBarterAmt;
        /// <summary>
        /// As with _1099Bdata, nothing is initialised, so all fields start null.
        /// </summary>
        public _1099BStateData()
        {


        }
    }
}
