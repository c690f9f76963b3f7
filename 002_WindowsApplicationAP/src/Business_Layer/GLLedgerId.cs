/*
 * Holds a single general-ledger identifier as a long; it starts at zero until a caller assigns it,
 * and the class has no other behaviour.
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
    public class GLLedgerId
    {
        public long idGLLedger { get; set; }

        public GLLedgerId()
        {
            idGLLedger = 0;
        }

    }
}
