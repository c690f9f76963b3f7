using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// One chart-of-accounts group (a GL_GroupChartOfAccounts row): header and total account with
    /// their names. A new instance has empty strings and zero numbers, never null.
    /// </summary>
    public class GLGroupChartOfAccountsTable
    {
        public long id { get; set; }
        public string headerName { get; set; }
        public string totalName { get; set; }
        public float headerAccount { get; set; }
        public float totalAccount { get; set; }
        public bool subGroup { get; set; }
        public float consolidateThru { get; set; }
        public string type { get; set; }

        public GLGroupChartOfAccountsTable()
        {
            id = 0;
            headerName = string.Empty;
            totalName = string.Empty;
            headerAccount = 0;
            totalAccount = 0;
            subGroup = false;
            consolidateThru = 0;
            type = string.Empty;
        }

        /// <summary>
        /// The statement section ("SALESINCOME", "COSTOFSALES"...) and kind ("SUB") of a sub-group
        /// in the comparative income statement's layout; the group table does not store them, so
        /// they stay empty and the statement shows no sub-groups.
        /// </summary>
        public string activityType { get; set; } = string.Empty;
        public string headerType { get; set; } = string.Empty;

        /// <summary>
        /// A group as the older statements (frmReportPL, frmReportPLComparative,
        /// frmReportBudgetComparativeIncomeStatement) read it: a sub-group, its account range
        /// (header to total account, consolidated through consolidateThru). The section a sub-group
        /// belongs to (SUB_GROUP_NUMBER, accountTypeBlockID, accountGroup) and its header and total
        /// marks are not stored in the group table; they stay at their defaults, so these
        /// statements show no sub-groups.
        /// </summary>
        public bool isSubGroup { get { return subGroup; } }
        public float startRange { get { return headerAccount; } }
        public float endRange { get { return totalAccount; } }
        public float RANGE_END { get { return consolidateThru; } }
        public byte SUB_GROUP_NUMBER { get; set; }
        public int accountTypeBlockID { get; set; }
        public string accountGroup { get; set; } = string.Empty;
        public bool isHeader { get; set; }
        public bool isTotal { get; set; }
    }
}
