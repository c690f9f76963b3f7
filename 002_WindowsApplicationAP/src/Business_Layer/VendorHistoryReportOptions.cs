/*
 * Holds the choices for a vendor history report: the vendor's id and name and an optional start
 * and end date.
 */
using System;
using System.Data.Linq;
using System.Data.SqlClient;
using System.Windows.Forms;
using WELSANOR.Interface;
using WELSANOR.BusinessEnitities;
using WELSANOR.DataRepository;
using C1.Win.C1Pdf;
using C1.Win.C1Ribbon;
using C1.C1Pdf.Export;

namespace WindowsApplication_AP.Business_Layer
{
    public class VendorHistoryReportOptions
    {
        public long idVendor { get; set; }
        public string vendorName { get; set; }
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }

        public VendorHistoryReportOptions()
        {
            idVendor = 0;
            vendorName = string.Empty;
            // A new instance has an id of zero, an empty name and neither date set, so callers
            // must check HasValue before using a date.
            startDate = null;
            endDate = null;
        }
    }
}
