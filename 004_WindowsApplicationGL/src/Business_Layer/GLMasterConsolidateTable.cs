/*
 * Holds one opening-balance row: its own id, chart-of-accounts and department ids, beginning year,
 * opening balance, account number and department id as text, all starting at zero or empty.
 */
namespace WindowsApplication_GL.Business_Layer
{
    class GLMasterConsolidateTable
    {
        public long id { get; set; }
        public long idChartOfAccounts { get; set; }
        public long idDepartment { get; set; }
        public int beginningYear { get; set; }
        public decimal openingBalance { get; set; }
        public float accountNumber { get; set; }
        public string deptIdStr { get; set; }

        public GLMasterConsolidateTable()
        {
            id = 0;
            idChartOfAccounts = 0;
            idDepartment = 0;
            beginningYear = 0;
            openingBalance = 0;
            accountNumber = 0;
            deptIdStr = string.Empty;
        }

    }
}
