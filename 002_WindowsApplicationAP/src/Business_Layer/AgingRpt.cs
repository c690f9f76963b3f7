/*
 * Holds plain data for an aging report: AgingRpt carries one row's invoice, vendor and amount
 * values, split into three interval buckets plus an over bucket with matching display strings, and
 * AgingReportOptions carries the settings a report is built with. Neither class has logic beyond
 * constructors that set defaults, so the caller fills in every value.
 */
using System;

namespace WindowsApplication_AP.Business_Layer {
    public class AgingRpt {
        /// <summary>
        /// Strings start empty and the three dates start null, so readers must check the nullable
        /// dates before using them.
        /// </summary>
        public AgingRpt() {
            this.interval1 = 0;
            this.interval2 = 0;
            this.interval3 = 0;
            this.invoiceDateStr = "";
            this.dueDateStr = "";
            this.vendorId = "";
            this.vendorName = "";
            this.vendorStr = "";
            this.invoiceDate = null;
            this.dueDate = null;
            this.asOfDate = null;
            this.invoiceNo = "";
            this.amountDue = 0;
            this.amountTotalDue = 0;
            this.amountInterval1 = 0;
            this.amountInterval2 = 0;
            this.amountInterval3 = 0;
            this.amountIntervalOver = 0;
            // Currency format follows the current thread culture, so these zero strings vary by
            // machine, e.g. $0.00 under en-US.
            this.amountInterval1Str = decimal.Zero.ToString("C");
            this.amountInterval2Str = decimal.Zero.ToString("C");
            this.amountInterval3Str = decimal.Zero.ToString("C");
            this.amountIntervalOverStr = decimal.Zero.ToString("C");
            this.amountTotalDueStr = decimal.Zero.ToString("C");
            this.businessName = "";
            this.preparedBy = "";
            this.closingStatement = "";
            this.headerBold = false;
        }

        public DateTime? invoiceDate { get; set; }
        public DateTime? dueDate { get; set; }
        public DateTime? asOfDate { get; set; }
        public string invoiceNo { get; set; }
        public string vendorId { get; set; }
        public string vendorName { get; set; }
        public string vendorStr { get; set; }
        public decimal amountDue { get; set; }
        public decimal amountTotalDue { get; set; }
        /// <summary>
        /// Each bucket amount and its Str twin are separate properties; setting an amount does not
        /// update its display string, so callers must keep both in step.
        /// </summary>
        public decimal amountInterval1 { get; set; }
        public decimal amountInterval2 { get; set; }
        public decimal amountInterval3 { get; set; }
        public decimal amountIntervalOver { get; set; }
        public int interval1 { get; set; }
        public int interval2 { get; set; }
        public int interval3 { get; set; }
        public string invoiceDateStr { get; set; }
        public string dueDateStr { get; set; }
        public string amountTotalDueStr { get; set; }
        public string amountInterval1Str { get; set; }
        public string amountInterval2Str { get; set; }
        public string amountInterval3Str { get; set; }
        public string amountIntervalOverStr { get; set; }
        /// <summary>
        /// These report-wide values live on every row object rather than in a separate header type.
        /// </summary>
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public bool headerBold { get; set; }
    }

    public class AgingReportOptions {
        public AgingReportOptions() {
            this.asOfDate = null;
            // The array starts with exactly three zero elements, matching interval1 to interval3,
            // but the setter can replace it with any length or null.
            this.interval = new int[3];
            this.sortByCustomerName = false;
            this.totalsOnly = false;
            this.selectedVendor = "";
        }

        public DateTime? asOfDate { get; set; }
        public int[] interval { get; set; }
        public bool sortByCustomerName { get; set; }
        public bool totalsOnly { get; set; }
        public string selectedVendor { get; set; }
    }
}
