/*
 * Builds the computed summary rows of a profit-and-loss report. The two total methods sum the
 * amounts and percentages of the section lists (salesOrIncome, costOfSales, operatingExpense and,
 * for the final line, otherIncome, otherExpenses and provisionForTax) and combine them with signs.
 * The form shares these lists and glSetUp, so the lists must be filled before either total is
 * built. A third method adds header and total rows for sub-groups to an entry list and re-sorts it
 * by account number.
 */
using WELSANOR;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew : Form
    {
        /// <summary>
        /// Income minus cost of sales minus operating expense, for both the from-to period and year
        /// to date; an empty list adds zero.
        /// </summary>
        ReportPLTable setNetOperatingIncomeTotals()
        {
            ReportPLTable z = new ReportPLTable();
            z.accountName = "Total " + this.glSetUp.PLSNetOperIncome;
            z.accountType = "cred";
            // Example: sales 1000, cost 400, operating expense 300 gives 1000 - 400 - 300 = 300.
            z.fromToAccountTotal =  (salesOrIncome.Sum(p=>p.fromToAccountTotal)) - (costOfSales.Sum(p=>p.fromToAccountTotal)) - (operatingExpense.Sum(p=>p.fromToAccountTotal));
            z.fromToPercent = (salesOrIncome.Sum(p => p.fromToPercent)) - (costOfSales.Sum(p => p.fromToPercent)) - (operatingExpense.Sum(p => p.fromToPercent));
            z.ytdAccountTotal = (salesOrIncome.Sum(p => p.ytdAccountTotal)) - (costOfSales.Sum(p => p.ytdAccountTotal)) - (operatingExpense.Sum(p => p.ytdAccountTotal));
            z.ytdPercent = (salesOrIncome.Sum(p => p.ytdPercent)) - (costOfSales.Sum(p => p.ytdPercent)) - (operatingExpense.Sum(p => p.ytdPercent));
            z.fromToAccountTotalStr = formatAmount(z.fromToAccountTotal);
            z.ytdAccountTotalStr = formatAmount(z.ytdAccountTotal);
            // Percent strings are filled only under this setting; otherwise this method leaves
            // them unset.
            if (glSetUp.creditFirstByDefault)
            {
                z.fromToPercentStr = formatPercentage(z.fromToPercent);
                z.ytdPercentStr = formatPercentage(z.ytdPercent);
            }
            // Only this row sets the "pg" page option.
            if (glSetUp.pageBreakAfterOperIncomePL)
                z.pageOptions = "pg";
            return z;
        }

        /// <summary>
        /// Extends the operating figure by adding other income and subtracting other expenses and
        /// tax provision, rather than reusing the row built above.
        /// </summary>
        ReportPLTable setNetOrIncomeLossTotals()
        {
            ReportPLTable z = new ReportPLTable();
            z.accountName = "Total " + this.glSetUp.PLSNetIncomeOrLoss;
            z.accountType = "grp";
            // Example: operating 300 plus other income 50, minus other expenses 20, minus tax 30
            // gives 300.
            z.fromToAccountTotal = (salesOrIncome.Sum(p => p.fromToAccountTotal)) - (costOfSales.Sum(p => p.fromToAccountTotal)) - (operatingExpense.Sum(p => p.fromToAccountTotal)) + (otherIncome.Sum(p => p.fromToAccountTotal)) - (otherExpenses.Sum(p => p.fromToAccountTotal)) - (provisionForTax.Sum(p => p.fromToAccountTotal));
            z.fromToPercent = (salesOrIncome.Sum(p => p.fromToPercent)) - (costOfSales.Sum(p => p.fromToPercent)) - (operatingExpense.Sum(p => p.fromToPercent)) + (otherIncome.Sum(p => p.fromToPercent)) - (otherExpenses.Sum(p => p.fromToPercent)) - (provisionForTax.Sum(p => p.fromToPercent));
            z.ytdAccountTotal = (salesOrIncome.Sum(p => p.ytdAccountTotal)) - (costOfSales.Sum(p => p.ytdAccountTotal)) - (operatingExpense.Sum(p => p.ytdAccountTotal)) + (otherIncome.Sum(p => p.ytdAccountTotal)) - (otherExpenses.Sum(p => p.ytdAccountTotal)) - (provisionForTax.Sum(p => p.ytdAccountTotal));
            z.ytdPercent = (salesOrIncome.Sum(p => p.ytdPercent)) - (costOfSales.Sum(p => p.ytdPercent)) - (operatingExpense.Sum(p => p.ytdPercent)) + (otherIncome.Sum(p => p.ytdPercent)) - (otherExpenses.Sum(p => p.ytdPercent)) - (provisionForTax.Sum(p => p.ytdPercent));
            z.fromToAccountTotalStr = formatAmount(z.fromToAccountTotal);
            z.ytdAccountTotalStr = formatAmount(z.ytdAccountTotal);
            if (glSetUp.creditFirstByDefault)
            {
                z.fromToPercentStr = formatPercentage(z.fromToPercent);
                z.ytdPercentStr = formatPercentage(z.ytdPercent);
            }
            return z;
        }

        /// <summary>
        /// Adds one "hgrp" row and one "tgrp" row per sub-group to the caller's list in place, then
        /// returns a new sorted list. With no sub-groups it returns the same list unsorted.
        /// </summary>
        List<ReportPLTable> IncludeSubHeaderEntries(List<ReportPLTable> currentGLEntries, List<GLGroupChartOfAccountsTable> subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable gl in subHeadersFound)
                {
                    ReportPLTable x = new ReportPLTable();
                    x.accountNumber = gl.headerAccount;
                    x.accountName = gl.headerName;
                    x.accountType = "hgrp";
                    currentGLEntries.Add(x);
                }

                // Totals are added in a second pass, but the sort below sets the final order, so
                // the order in which rows are added does not matter.
                foreach (GLGroupChartOfAccountsTable gl in subHeadersFound)
                {
                    ReportPLTable x = new ReportPLTable();
                    x.accountNumber = gl.totalAccount;
                    x.accountName = gl.totalName;
                    x.accountType = "tgrp";
                    currentGLEntries.Add(x);
                }
                // Sorting by account number puts each header before the accounts of its range and
                // each total after them.
                currentGLEntries = currentGLEntries.OrderBy(p => p.accountNumber).ToList();
            }
            return currentGLEntries;
        }
    }
}
