/*
 * Three plain data holders with settable properties and no behaviour: a group of on/off options
 * with interval counts and optional links, a small summary record, and one row of a balance
 * report. Each constructor sets every property explicitly. A new instance therefore starts with
 * false flags, zero numbers, empty rather than null strings, and null dates or references.
 * Instances share no state, and nothing beyond construction needs a set order of calls.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class APSetup
    {
        public bool accrualTransaction { get; set; }
        public bool cashTransaction { get; set; }
        public bool useVendorPaymentTerms { get; set; }
        public bool allowDuplicateInvoiceNumber { get; set; }
        public bool useCurrentDateForInvoiceDate { get; set; }
        public bool useCheckContinuationSheet { get; set; }
        public bool previewChecks { get; set; }
        public bool useDiscount { get; set; }

        /// <summary>
        /// The three intervals all start at 0, and the class enforces no ordering or range between
        /// them. The projection intervals below behave the same way.
        /// </summary>
        public int agingInterval1 { get; set; }
        public int agingInterval2 { get; set; }
        public int agingInterval3 { get; set; }

        public int projectionInterval1 { get; set; }
        public int projectionInterval2 { get; set; }
        public int projectionInterval3 { get; set; }

        public bool retainDisplayedPeriod { get; set; }

        public long id { get; set; }

        /// <summary>
        /// Being nullable, the absence of a link is null here, unlike id, whose default is 0.
        /// </summary>
        public long? idCoa { get; set; }
        
        public APSetup()
        {
            // Both transaction flags start false, and the class keeps no rule that links them, so
            // any combination can be set.
            accrualTransaction = false;
            cashTransaction = false;
            useVendorPaymentTerms = false;
            allowDuplicateInvoiceNumber = false;
            useCurrentDateForInvoiceDate = false;
            useCheckContinuationSheet = false;
            previewChecks = false;
            useDiscount = false;

            agingInterval1 = 0;
            agingInterval2 = 0;
            agingInterval3 = 0;

            projectionInterval1 = 0;
            projectionInterval2 = 0;
            projectionInterval3 = 0;

            retainDisplayedPeriod = false;

            id = 0;
            idCoa = null;
        }
    }

    class APSysInfo
    {
        public long id { get; set; }
        /// <summary>
        /// A null date means no date was given; nothing here checks that endDate falls after
        /// startDate.
        /// </summary>
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public String vendorName { get; set; }
        public Decimal lastAmountPaid { get; set; }

        public APSysInfo()
        {
            id = 0;
            startDate = null;
            endDate = null;
            // The name starts empty rather than null, so it can be read or concatenated straight
            // after construction.
            vendorName = String.Empty;
            lastAmountPaid = 0;
        }
    }

    class BalanceRpt
    {
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }
        public decimal checkAmountPaid { get; set; }

        public String vendor { get; set; }
        public String checkNo { get; set; }
        public String invoiceNo { get; set; }

        public DateTime? entryDate { get; set; }
        public DateTime? invoiceDate { get; set; }
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }

        public long idAPLedger { get; set; }
        public long idAPPayments { get; set; }

        /// <summary>
        /// These strings are not derived from the decimal amounts above. Setting creditAmount
        /// leaves creditAmountStr unchanged, so callers must fill both.
        /// </summary>
        public string creditAmountStr { get; set; }
        public string debitAmountStr { get; set; }
        public string checkAmountPaidStr { get; set; }

        public String businessName { get; set; }
        public String preparedBy { get; set; }
        public String closingStatement { get; set; }

        public bool bold { get; set; }

        public BalanceRpt()
        {
            creditAmount = 0;
            debitAmount = 0;
            creditAmountStr = String.Empty;
            debitAmountStr = String.Empty;

            vendor = String.Empty;

            checkAmountPaid = 0;
            checkAmountPaidStr = String.Empty;
            checkNo = String.Empty;
            invoiceNo = String.Empty;

            entryDate = null;
            invoiceDate = null;

            idAPLedger = 0;
            idAPPayments = 0;

            startDate = null;
            endDate = null;

            businessName = String.Empty;
            preparedBy = String.Empty;
            closingStatement = String.Empty;

            bold = false;
        }
    }
}
