using System;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
    /// The members the Budget Comparative Income Statement reads and does not hold in its other
    /// files: the amount and percentage formats, the net income row, the business name, the
    /// preview's mouse wheel and the form's layout (as frmReportBudgetComparativeIncomeStatement
    /// has them).
    /// </summary>
    public partial class frmReportBudgetComparativeIncomeStatementNew
    {
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// When special symbols are on, negative amounts use the format section after the
        /// semicolon. Otherwise they keep the default leading minus sign.
        /// </summary>
        string formatAmount(decimal amount)
        {
            if (glSetUp.useSpecialSymbols) return amount.ToString("#,##0.00;-#,#.00");
            else return amount.ToString("#,##0.00");
        }

        string formatPercentage(decimal amount)
        {
            if (glSetUp.useSpecialSymbols) return setPercentageBracket(amount);
            else if (hidePercentSign) return amount.ToString("#,##0.00");
            else return amount.ToString("#,##0.00") + "%";
        }

        string setPercentageBracket(decimal amount)
        {
            if (amount < 0) return amount.ToString("100#,##0.00" + @"\%;-#,#.00");
            else if (hidePercentSign) return amount.ToString("#,##0.00");
            else return amount.ToString("#,##0.00") + "%";
        }

        /// <summary>
        /// The net income or loss row: sales, less cost of sales and operating expenses, plus
        /// other income, less other expenses and the provision for tax, in every column.
        /// </summary>
        ReportBudgetComparativeTable setNetOrIncomeLossTotals()
        {
            ReportBudgetComparativeTable totals = new ReportBudgetComparativeTable();
            totals.accountName = glSetUp.PLSNetIncomeOrLoss;
            totals.accountType = "";
            Func<Func<ReportBudgetComparativeTable, decimal>, decimal> net = column =>
                salesOrIncome.Sum(column) - costOfSales.Sum(column) - operatingExpense.Sum(column)
                + otherIncome.Sum(column) - otherExpenses.Sum(column) - provisionForTax.Sum(column);
            totals.actualAmountStr = formatAmount(net(x => x.actualAmount));
            totals.actualBudgetAmountStr = formatAmount(net(x => x.actualBudgetAmount));
            totals.actualBudgetVarianceAmountStr = formatAmount(net(x => x.actualBudgetVarianceAmount));
            totals.ytdAmountStr = formatAmount(net(x => x.ytdAmount));
            totals.ytdBudgetAmountStr = formatAmount(net(x => x.ytdBudgetAmount));
            totals.ytdBudgetVarianceAmountStr = formatAmount(net(x => x.ytdBudgetVarianceAmount));
            if (glSetUp.creditFirstByDefault)
            {
                totals.actualPercentageStr = formatPercentage(net(x => x.actualPercentage));
                totals.actualBudgetVariancePercentageStr = formatPercentage(net(x => x.actualBudgetVariancePercentage));
                totals.ytdPercentageStr = formatPercentage(net(x => x.ytdPercentage));
                totals.ytdBudgetVariancePercentageStr = formatPercentage(net(x => x.ytdBudgetVariancePercentage));
            }
            return totals;
        }

        private string GetCompanyName()
        {
            MainBusinessInfoTable companyInfo = glc.populateMainBusinessInfo();
            if (companyInfo != null)
                return companyInfo.businessName;
            else return string.Empty;
        }

        /// <summary>The wheel pages through the preview instead of scrolling it.</summary>
        private void mouseWheelHandler(object sender, MouseEventArgs e)
        {
            CoolPrintPreview.CoolPrintPreviewControl preview = (CoolPrintPreview.CoolPrintPreviewControl)sender;
            if (e.Delta > 0)
            {
                if (preview.StartPage > 0)
                    preview.StartPage--;
            }
            else
                preview.StartPage++;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(435, 244);
            this.Name = "frmReportBudgetComparativeIncomeStatementNew";
            this.Text = "Budget Comparative Statement of Revenue & Expenditure";
            this.ResumeLayout(false);
        }
    }
}
