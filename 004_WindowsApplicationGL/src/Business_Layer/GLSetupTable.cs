/*
 * Holds one general-ledger settings record in memory: report headings, page-break and printing
 * options, credit account ranges and budget flags. updateGLSetup finds the stored GL_Setup row
 * whose Id equals id, then copies every property onto it and saves them in one SubmitChanges call.
 * getPreparedBy returns preparedBy from the record readGLSetup gives back.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// The GL_Setup row (one a company): report headings and options. DBase.readGLSetup fills it
    /// and writeGLSetup/updateGLSetup store it; a new instance has empty strings, false and zero.
    /// </summary>
    class GLSetupTable
    {
        /// <summary>
        /// getPreparedBy returns this value as it is. It gives an empty string only when
        /// readGLSetup returns null.
        /// </summary>
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string businessYearEnd { get; set; }
        public bool pageBreakAfterGrossProfitPL { get; set; }
        public bool pageBreakAfterOperIncomePL { get; set; }
        public bool pageBreakAfterTotalAssetsBS { get; set; }
        /// <summary>
        /// Unlike the three page-break flags above, these two are strings. updateGLSetup copies
        /// them unchanged to PageBreakAfterAccounts and PageBreakAfterAccountsSS.
        /// </summary>
        public string pageBreakAfterAccounts { get; set; }
        public string pageBreakAfterAccountsSS { get; set; }
        public bool printInventoryPL { get; set; }
        public bool yearlyBudgets { get; set; }
        public bool useAnnualBudget { get; set; }
        public bool numericSortVendors { get; set; }
        public bool autoNumberVendors { get; set; }
        public bool extraDescriptionOnJournals { get; set; }
        public bool useGrossPercentage { get; set; }
        public bool extraDescriptionOnGL { get; set; }
        public bool useSpecialSymbols { get; set; }
        public bool separateDepositAmounts { get; set; }
        public bool creditFirstByDefault { get; set; }
        public string EFTPSPinNumber { get; set; }
        public bool suppressDeptCodesOnGL { get; set; }
        /// <summary>
        /// These six range bounds go to the columns of the same name with an underscore before CR.
        /// For example, startInventoryAcctCR is written to StartInventoryAcct_CR.
        /// </summary>
        public string startInventoryAcctCR { get; set; }
        public string endInventoryAcctCR { get; set; }
        public string startSalesAcctCR { get; set; }
        public string endSalesAcctCR { get; set; }
        public string startCostAcctCR { get; set; }
        public string endCostAcctCR { get; set; }
        public string open3 { get; set; }
        public string open4 { get; set; }
        public string open5 { get; set; }
        public string PLSGrossProfit { get; set; }
        public string PLSNetOperIncome { get; set; }
        public string PLSNetIncomeOrLoss { get; set; }
        public string BSNetProfitOrLoss { get; set; }
        public bool checkUnpostedItems { get; set; }
        public string reportHeader1 { get; set; }
        public string reportHeader2 { get; set; }
        public string reportHeader3 { get; set; }
        public string reportHeader4 { get; set; }
        /// <summary>
        /// updateGLSetup matches on this value. A fresh instance has id 0, so if no stored row has
        /// Id 0, the update changes nothing and still returns 0.
        /// </summary>
        public long id { get; set; }
        public bool retainedDisplayedPeriod { get; set; }
        public bool truncateCentsOnBalanceSheet { get; set; }
        public bool previewChecksOnTheScreen { get; set; }
        /// <summary>
        /// The retained month and year are kept as strings and stored unparsed, so updateGLSetup
        /// does not check their format.
        /// </summary>
        public string retainedMonth { get; set; }
        public string retainedYear { get; set; }
        /// <summary>
        /// This name does not match its column, DoNotIncrementCheckNumberInGL. Renaming it means
        /// editing the matching assignment in updateGLSetup by hand.
        /// </summary>
        public bool doNotIncrementGlEntryCheck { get; set; }

        /// <summary>
        /// updateGLSetup overwrites every column, so a property the caller never set replaces the
        /// stored value with the empty string or false given here.
        /// </summary>
        public GLSetupTable()
        {
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            businessYearEnd = string.Empty;
            pageBreakAfterGrossProfitPL = false;
            pageBreakAfterOperIncomePL = false;
            pageBreakAfterTotalAssetsBS = false;
            pageBreakAfterAccounts = string.Empty;
            pageBreakAfterAccountsSS = string.Empty;
            printInventoryPL = false;
            yearlyBudgets = false;
            useAnnualBudget = false;
            numericSortVendors = false;
            autoNumberVendors = false;
            extraDescriptionOnJournals = false;
            useGrossPercentage = false;
            extraDescriptionOnGL = false;
            useSpecialSymbols = false;
            separateDepositAmounts = false;
            creditFirstByDefault = false;
            EFTPSPinNumber = string.Empty;
            suppressDeptCodesOnGL = false;
            startInventoryAcctCR = string.Empty;
            endInventoryAcctCR = string.Empty;
            startSalesAcctCR = string.Empty;
            endSalesAcctCR = string.Empty;
            startCostAcctCR = string.Empty;
            endCostAcctCR = string.Empty;
            open3 = string.Empty;
            open4 = string.Empty;
            open5 = string.Empty;
            PLSGrossProfit = string.Empty;
            PLSNetOperIncome = string.Empty;
            PLSNetIncomeOrLoss = string.Empty;
            BSNetProfitOrLoss = string.Empty;
            checkUnpostedItems = false;
            reportHeader1 = string.Empty;
            reportHeader2 = string.Empty;
            reportHeader3 = string.Empty;
            reportHeader4 = string.Empty;
            id = 0L;
            retainedDisplayedPeriod = false;
            truncateCentsOnBalanceSheet = false;
            previewChecksOnTheScreen = false;
            retainedMonth = string.Empty;
            retainedYear = string.Empty;
            doNotIncrementGlEntryCheck = false;
        }
    }
}
