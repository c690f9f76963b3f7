/*
 * Formats amounts and percentages as text for the budget comparative income statement form,
 * switching on the shared glSetUp.useSpecialSymbols and hidePercentSign flags, and holds the
 * form's disposal and layout setup.
 */
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Data.SqlClient;
using C1.Win.C1Report;
using C1.Win.C1FlexGrid;
namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        string formatAmount(decimal amount)
        {
                        // Negatives use the second section, so -1234.5 gives "-1,234.50" and -0.5
                        // gives "-.50".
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
      // Only the second section applies to negatives, so -12.5 yields "-12.50" with no percent
      // sign.
      if (amount < 0) return amount.ToString("100#,##0.00" + @"\%;-#,#.00");
            else if (hidePercentSign) return amount.ToString("#,##0.00");
        else return amount.ToString("#,##0.00") + "%";
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        /// <summary>
        /// Sizes and titles the form itself; no child controls are added here.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // frmReportBudgetComparativeIncomeStatement
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(435, 244);
            this.Name = "frmReportBudgetComparativeIncomeStatement";
            this.Text = "Budget Comparative Statement of Revenue & Expenditure";
            this.ResumeLayout(false);
        }
    }
}
