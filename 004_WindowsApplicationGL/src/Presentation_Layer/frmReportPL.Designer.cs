using System;
using WELSANOR;
using CoolPrintPreview;
using System.Collections.Generic;
using C1.Win.C1Input;
using System.Linq;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL
    {
        private decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal acctEntriesOpeningBAL = 0;
            acctEntriesOpeningBAL = masterEntries.FindAll(i => i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance) ;
            return acctEntriesOpeningBAL;
        }

        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("startMonthOfFinancialYear", "Value must be in the range [1-12]");

            DateTime financialYearBeginning = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            if (date.Month < startMonthOfFinancialYear)
            {
                financialYearBeginning = financialYearBeginning.AddYears(-1);
            }

            return financialYearBeginning;
        }

        private void GetAllAccountEntries(ReportOptions options)
        {
            ReportOptions accountOptions = new ReportOptions();
            accountOptions.startAccountNumber = gcoas[6].headerAccount;
            accountOptions.endAccountNumber = gcoas[11].totalAccount;
            accountOptions.idDept = options.idDept;
            accountOptions.startDate = options.startDate;
            accountOptions.endDate = options.endDate;

            acctEntriesFromTo = glc.populatePLTable(accountOptions);
            if (glSetUp.businessYearEnd.Equals("December"))
            {
                accountOptions.startDate = new DateTime(accountOptions.endDate.Value.Year, 1, 1);
                acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            else
            {
                int startMonthOfBusinessYear = Int32.Parse(glSetUp.businessYearEnd); //get the start of the business year

                //reset the start date since the year end is not December
                DateTime startDateReset = GetStartOfFinancialYear(accountOptions.endDate.Value, startMonthOfBusinessYear % 12 + 1);
                accountOptions.startDate = startDateReset;

                acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
            if (accountOptions.idDept == 0)
            {
            }
            else if (accountOptions.idDept == -1)
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(i => i.idDept > 1);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(i => i.idDept > 1);
                masterEntries = masterEntries.FindAll(i => i.idDepartment > 1);
            }
            else
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(i => i.idDept == accountOptions.idDept);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(i => i.idDept == accountOptions.idDept);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == accountOptions.idDept);
            }
            if (glSetUp.printInventoryPL)
            {
                int acctType = 8;
                ChartOfAccountsTable tempAcctinventory = glc.populateCOAbyAcctType(acctType);
                    if (tempAcctinventory != null)
                    {
                        accountOptions.startAccountNumber = tempAcctinventory.accountNumber;
                        accountOptions.endAccountNumber = tempAcctinventory.accountNumber;
                        inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                    }
            }
        }
        private void getAllAccountEntries(ReportOptions options)
        {
            ReportOptions accountOptions = new ReportOptions();
            accountOptions.startAccountNumber = gcoas[6].headerAccount;
            accountOptions.endAccountNumber = gcoas[11].totalAccount;
            accountOptions.idDept = options.idDept;
            accountOptions.startDate = options.startDate;
            accountOptions.endDate = options.endDate;
            if (options.idDept == -1)
                acctEntriesFromToALL = glc.populatePLTable(accountOptions);
            else
                acctEntriesFromTo = glc.populatePLTable(accountOptions);

            if (glSetUp.businessYearEnd.Equals("December"))
            {
                accountOptions.startDate = new DateTime(accountOptions.endDate.Value.Year, 1, 1);
                if (options.idDept == -1)
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                else
                    acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            else
            {
                int startMonthOfBusinessYear = Int32.Parse(glSetUp.businessYearEnd); //get the start of the business year

                //reset the start date since the year end is not December
                DateTime startDateReset = GetStartOfFinancialYear(accountOptions.endDate.Value, startMonthOfBusinessYear % 12 + 1);
                accountOptions.startDate = startDateReset;
                if (options.idDept == -1)
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                else
                    acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            if (options.idDept == -1)
                masterEntriesALL = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
            else
                masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
            if (accountOptions.idDept == 0)
            {
            }
            else if (accountOptions.idDept == -1)
            {

            }
            else
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(i => i.idDept == accountOptions.idDept);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(i => i.idDept == accountOptions.idDept);
                masterEntries = masterEntries.FindAll(i => i.idDepartment == accountOptions.idDept);
            }
            if (glSetUp.printInventoryPL)
            {
                int acctType = 8;
                ChartOfAccountsTable tempAcctinventory = glc.populateCOAbyAcctType(acctType);
                if (tempAcctinventory != null)
                {
                    accountOptions.startAccountNumber = tempAcctinventory.accountNumber;
                    accountOptions.endAccountNumber = tempAcctinventory.accountNumber;
                    inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                }
            }
        }

        private string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols == true)
                return (amount.ToString("#,##0.00;(#,##0.00)"));
            else
                return (amount.ToString("#,##0.00"));
        }

        private String formatPercentage(decimal amount)
        {
            if (glSetUp.useSpecialSymbols == true)
                return (setPercentageBracket(amount));
            else
            {
                if(hidePercentSign)
                    return (amount.ToString("#,##0.00"));
                else
                    return (amount.ToString("#,##0.00") + "%");
            }
        }

        private String setPercentageBracket(decimal amount)
        {
            if (amount < 0)
                return (amount.ToString("#,##0.00;(#,##0.00)"));
            else
            {
                if (hidePercentSign)
                    return (amount.ToString("#,##0.00;(#,##0.00)"));
                else
                    return (amount.ToString("#,##0.00;(#,##0.00)") + "%");
            }
        }

        private void createTheReport(string reportName, string reportFileXml, List<ReportPLTable> dataForReports)
        {
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        private void generateTheReport(string reportName, string reportFileXml, List<ReportPLTable> reportData)
        {
            using (CoolPrintPreviewDialog printPreview1 = new CoolPrintPreviewDialog())
            {
                // load and bind report
                C1.C1Report.C1Report c1rpt = new C1.C1Report.C1Report();
                c1rpt.Load(reportFileXml, reportName);
                c1rpt.DataSource.Recordset = reportData;

                // preview report
                printPreview1.Document = c1rpt.Document;
                printPreview1.WindowState = System.Windows.Forms.FormWindowState.Maximized;
                printPreview1.ShowDialog();
            }
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>

        private void InitializeComponent()
        {
            this.SuspendLayout();
            //
            // frmReportPL
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(836, 244);
            this.Name = "frmReportPL";
            this.Text = "Profit-Loss Report";
            this.ResumeLayout(false);
        }
        #endregion
    }
}
