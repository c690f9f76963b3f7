/*
 * Holds one opening-balance row, keyed by a long id, that links an account id and a department id
 * to a starting year.
 */
using Microsoft.VisualBasic;

namespace WindowsApplication_AP.Business_Layer
{
    class GLMasterTable
    {
        public long id { get; set; }
        public long idChartOfAccounts { get; set; }
        public long idDepartment { get; set; }
        public int beginningYear { get; set; }
        public decimal openingBalance { get; set; }




        /// <summary>
        /// Every field starts at zero, so beginningYear reads 0 until a caller sets it.
        /// </summary>
        public GLMasterTable()
        {
            id = 0;
            idChartOfAccounts = 0;
            idDepartment = 0;
            beginningYear = 0;
            openingBalance = 0;
        }

    }
}
