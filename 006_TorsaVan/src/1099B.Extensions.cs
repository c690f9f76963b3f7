/*
 * Holds one 1099-B return's values as plain string fields in three groups (header totals,
 * per-record details and per-state totals), plus two lists of state data. It has no methods and no
 * initializers, so whatever code fills it decides the formatting and which groups get set.
 */
using System.Collections.Generic;
using System.Data.Linq;
using System.Windows.Forms;
using WelsaNor;


namespace TorsaVan
{
    class Form1099BData
    {
        /// <summary>
        /// Neither list is created here, so both stay null until a caller assigns them; adding to
        /// one without assigning it first throws.
        /// </summary>
        public List<_1099BStateData> e1099B_TotalStateList;
        public List<Form1099StateEntry> e1099B_DetailsStateList;
        //-------------------------------------//
		// Header Record-Total Fields			//
		//-------------------------------------//
        public string e1099B_TotalFederalIncomeTaxWithheldAmt;
        /// <summary>
        /// Amounts are kept as strings like every other field here, so any parsing, summing or
        /// validation has to happen before the value is stored or after it is read.
        /// </summary>
        public string e1099B_TotalProceedsAmt;
        public string e1099B_TotalCostOrOtherBasisAmt;
        public string e1099B_TotalAccruedMarketDiscountAmt;
        public string e1099B_TotalNondeductibleWashSaleLossAmt;
        public string e1099B_TotalTYClosedContractProfitLossAmt;
        public string e1099B_TotalPriorYrOpenCntrctProfitLossAmt;
        public string e1099B_TotalCYOpenCntrctProfitLossAmt;
        public string e1099B_TotalCntrctAggregateProfitLossAmt;
        public string e1099B_TotalBarterAmt;
        
        //-------------------------------------//
		// Details Record Fields				//
		//-------------------------------------//
        public string e1099B_DetailSecondTINNoticeInd;
        public string e1099B_DetailCUSIPNum;
        public string e1099B_DetailFATCAFilingRequirementInd;
        /// <summary>
        /// Stored as text with no constraint, so this class does not limit which checkbox codes can
        /// appear.
        /// </summary>
        public string e1099B_DetailForm8949ApplicableCheckboxCd;
        public string e1099B_DetailPropertyDesc;
        public string e1099B_DetailAcquiredDt;
        public string e1099B_DetailSoldOrDisposedDt;
        public string e1099B_DetailProceedsAmt;
        public string e1099B_DetailCostOrOtherBasisAmt;
        public string e1099B_DetailAccruedMarketDiscountAmt;
        public string e1099B_DetailNondeductibleWashSaleLossAmt;
        /// <summary>
        /// Each indicator is an independent string; nothing here stops several indicators from
        /// being set at once.
        /// </summary>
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

        //-------------------------------------//
		//  State Total Fields					//
		//-------------------------------------//
        public string e1099B_StateTotalStateAbbreviationCd;
        /// <summary>
        /// The form count is a string too, so it cannot be summed or compared numerically without
        /// parsing it first.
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


    }
} 
