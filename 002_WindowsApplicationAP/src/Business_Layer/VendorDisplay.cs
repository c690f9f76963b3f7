/*
 * Carries one vendor's name, the amount to pay and the check number for display, with the check
 * number kept both as a number and as a string.
 */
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
    public class VendorDisplay
    {
        public string vendorName { get; set; }
        public decimal amtToPay { get; set; }
        public long checkNumber { get; set; }
        public string checkNumberStr { get; set; }

        public VendorDisplay()
        {
            vendorName = string.Empty;
            amtToPay = 0;
            checkNumber = 0;
            // Nothing here keeps checkNumber and checkNumberStr in step, so callers must set each
            // one.
            checkNumberStr = string.Empty;
        }
    }
}
