/*
 * Holds two plain data shapes with no behaviour: a vendor amount entry tied to department, vendor
 * and chart-of-accounts ids, and the filters for a history report. Each constructor resets its
 * properties to zero, false, null or empty.
 */
using System;
using System.Windows.Forms;
using WELSANOR;

namespace WindowsApplication_AP.Business_Layer
{
    class MainVendorDetails
    {
        public long departmentID { get; set; }
        public long vendorID { get; set; }
        public bool credit { get; set; }
        public decimal amount { get; set; }
        public long id { get; set; }
        public long chartOfAccountsId { get; set; }
        public DateTime? createDate { get; set; }
        public DateTime? changeDate { get; set; }

        public MainVendorDetails()
        {
            departmentID = 0;
            vendorID = 0;
            credit = false;
            chartOfAccountsId = 0;
            amount = 0m;
            id = 0;
            createDate = null;
            changeDate = null;
        }
    }

    public class HistoryReportOptions
    {
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public string selectedVendor { get; set; }

        /// <summary>
        /// Null dates leave a range end unset; selectedVendor starts empty rather than null, so
        /// string calls on it need no null check.
        /// </summary>
        public HistoryReportOptions()
        {
            startDate = null;
            endDate = null;
            selectedVendor = string.Empty;
        }
    }
}
