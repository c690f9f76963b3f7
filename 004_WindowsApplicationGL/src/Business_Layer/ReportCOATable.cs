/*
 * Describes one chart-of-accounts row: numeric account fields and their text forms, a date range,
 * header values, and an account total with its string. The class has no access modifier, so it is
 * internal to its assembly. Its constructor sets strings to empty and numbers to zero, which
 * leaves entryDateReal as the only property that starts out null.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq.Expressions;

namespace WindowsApplication_GL.Business_Layer
{
    class ReportCOATable
    {
        public float accountNumber { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public float accountConsolidateThru { get; set; }
        public int accountCashFlow { get; set; }
        public string dept { get; set; }
        public long idChartOfAccounts { get; set; }
        /// <summary>
        /// Nullable so a row can have no entry date; the constructor leaves it null, unlike
        /// startDate and endDate, which are text and start empty.
        /// </summary>
        public DateTime? entryDateReal { get; set; }
        public string startDate { get; set; }
        public string endDate { get; set; }
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }


        // For Chart the AccountTotal Amound and the String
        public decimal accountTotal { get; set; }
        public string accountTotalStr { get; set; }

        /// <summary>
        /// Text forms of accountNumber, accountConsolidateThru and accountCashFlow; they are
        /// separate properties and are not computed from those fields.
        /// </summary>
        public string accountNumberStr { get; set; }
        public string accountConsolidateThruStr { get; set; }
        public string accountCashFlowStr { get; set; }


        public ReportCOATable()
        {
            this.accountNumber = 0;
            this.accountType = string.Empty;
            this.accountConsolidateThru = 0;
            this.accountCashFlow = 0;
            this.idChartOfAccounts = 0;
            this.dept = string.Empty;
            this.accountName = string.Empty;
            this.entryDateReal = null;
            this.startDate = string.Empty;
            this.endDate = string.Empty;
            this.businessName = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;

            this.accountTotal = (decimal)0;
            this.accountTotalStr = string.Empty;

            this.accountNumberStr = string.Empty;
            this.accountConsolidateThruStr = string.Empty;
            this.accountCashFlowStr = string.Empty;
        } // ReportCOATable()
    } // ReportCOATable
} // WindowsApplication_GL.Business_Layer
