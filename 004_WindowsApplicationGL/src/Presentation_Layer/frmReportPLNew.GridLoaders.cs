/*
 * Builds the rows of gPLAccounts for a profit-and-loss style report from data already held on the
 * form: chart-of-accounts rows, GL master opening balances in _GrandRollling, and period and
 * year-to-date posting sets such as plRange and plRangeYTD. rlLoadOtherPLChartInformation is the
 * entry point. It picks a loader from the selected department and that department's name, may
 * append an inventory row, then runs the department print routines, resets the radio buttons,
 * reloads gGroupsCoa and sets the header texts through rlGetColumnsNames. The account loaders
 * clear gPLAccounts first, while the inventory rows are appended after whatever is already there.
 * Every row added has 21 cells: account number, description, up to four formatted figures (totals
 * in the third and fifth cells, percentages in the fourth and sixth) and fifteen empty strings.
 */
#region using

using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew : Form
    {
        /// <summary>
        /// Sets the four comparison header texts from the report dates. Both the "Last Year" and
        /// the "Current Year" total labels show the same startDate to endDate range from options,
        /// because no year is added or subtracted here. The "{0:d}" format gives a short date in
        /// the current culture. A null date formats as an empty string, so the label would read
        /// "Last Year -  to ".
        /// </summary>
        private void rlGetColumnsNames(
          ReportOptions options)
        {
            // Only the two total headers carry the date range. The two percent headers are fixed
            // strings.
            this.CompareFromToAccountTotalText = "Last Year - " + string.Format("{0:d}", (object)options.startDate) + " to " + string.Format("{0:d}", (object)options.endDate);
            this.CompareFromToPercentTotalText = "Last Year  % of Sales";
            this.CompareYTDAccountTotalText = "Current Year - " + string.Format("{0:d}", (object)options.startDate) + " to " + string.Format("{0:d}", (object)options.endDate);
            this.CompareYTDPercentTotalText = "Current Year % of Sales";
        }

        /// <summary>
        /// Builds one ReportPLTable per chart account and then writes them to gPLAccounts in
        /// valueExpression order. The first loop computes each account's own figures independently.
        /// The second loop must run after the first completes, because total rows and the 5001/5028
        /// rows read figures from other rows in the full list. The amounts come from plRange,
        /// plRangeYTD and _GrandRollling. The header selection depends on
        /// _oPrintOptions.idDeptGrouping and options.idDept.
        /// </summary>
        private void rlLoadPLAccounts(ReportOptions options)
        {
            // The accounts are those returned by sGetAccountsBetween(6, 11), sorted by account
            // number. This ordering only decides the build order; the output order is set later by
            // valueExpression.
            List<ChartOfAccountsTable> list1 = this.sGetAccountsBetween(6f, 11f).OrderBy<ChartOfAccountsTable, Decimal>((Func<ChartOfAccountsTable, Decimal>)(i => (Decimal)i.accountNumber)).ToList<ChartOfAccountsTable>();
            List<ReportPLTable> reportRows = new List<ReportPLTable>();
            // Existing rows are dropped, so this loader replaces rather than appends to
            // gPLAccounts.
            this.gPLAccounts.Clear();
            foreach (ChartOfAccountsTable chartOfAccountsTable in list1)
            {
                GLGroupChartOfAccountsTable glg;

                // Declare the variables taken from the chart of accounts
                var accountNumber = chartOfAccountsTable.accountNumber;
                var description = chartOfAccountsTable.accountName;
                var showTextdescription = chartOfAccountsTable.showTextdescription;
                var showHeader = chartOfAccountsTable.showHeader;
                var showTopHeader = chartOfAccountsTable.showTopHeader;
                var showTotal = chartOfAccountsTable.showTotal;
                var showSeperator = chartOfAccountsTable.showSeperator;
                var showSecondTotal = chartOfAccountsTable.showSecondTotal;

                // Calculate debit/credit amounts based on group conditions
                Decimal debitAmount;
                Decimal creditAmount;
                // Each branch looks up the first group with id 7 through 12 in gGroupsCoa. If the
                // account number lies inside that group's inclusive start/end range, debit and
                // credit are forced to zero. A missing group, or an account outside its range,
                // falls through to the next id. For example, if group 9 spans 4000 to 4999,
                // account 4100 gets zero debit and credit even when postings exist. These two
                // fields are not shown in a cell directly; they only feed the glTotalAmount
                // roll-up of total rows further down.
                if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 7L))) != null
                    && accountNumber >= glg.startAccount
                    && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 8L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 9L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 10L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 11L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 12L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else
                {
                    // Outside all of those groups, debit and credit are the plain sums over every
                    // plRange row for this account, with no department filter. Accounts are
                    // matched by comparing float values widened to double.
                    debitAmount = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount));
                    creditAmount = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.creditAmount));
                }

                // Calculate general ledger total amounts based on conditions
                Decimal glTotalAmount;
                // With department grouping (idDeptGrouping 1), the opening balances of every
                // _GrandRollling row for the account are summed. Otherwise only department-0 rows
                // count. The Any check yields 0 when the account has no GL master row at all.
                if (this._oPrintOptions.idDeptGrouping == (short)1)
                {
                    glTotalAmount = this._GrandRollling.Any<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber))
                        ? this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance))
                        : 0M;
                }
                else
                {
                    glTotalAmount = this._GrandRollling.Any<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber))
                        ? this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == 0L)).Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance))
                        : 0M;
                }

                // Calculate range-based totals based on department filtering
                Decimal fromToAccountTotal;
                Decimal ytdAccountTotal;
                // A department of 0 selects only posting rows tagged with department 0. Any other
                // id selects only that department's rows, so the two cases never mix. Each total
                // is the stored debit plus credit, summed over matching rows of plRange for the
                // period and plRangeYTD for year to date.
                if (options.idDept == 0L)
                {
                    fromToAccountTotal = this.plRange.Any<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == 0L))
                        ? this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == 0L))
                          .Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount))
                        : 0M;

                    ytdAccountTotal = this.plRangeYTD.Any<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == 0L))
                        ? this.plRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == 0L))
                          .Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount))
                        : 0M;
                }
                else
                {
                    fromToAccountTotal = this.plRange.Any<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept))
                        ? this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept))
                          .Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount))
                        : 0M;

                    ytdAccountTotal = this.plRangeYTD.Any<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept))
                        ? this.plRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                            (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept))
                          .Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount))
                        : 0M;
                }

                // Calculate valueExpression
                float valueExpression = chartOfAccountsTable.accountTotalTypeId == 1 ?
                    chartOfAccountsTable.accountNumber :
                    chartOfAccountsTable.accountConsolidateThru < 0.0f &&
                    Convert.ToDecimal(chartOfAccountsTable.accountConsolidateThru) == Convert.ToDecimal(chartOfAccountsTable.accountNumber)
                      ? 9999999f
                      : chartOfAccountsTable.accountConsolidateThru < 0.0f ? -1f : chartOfAccountsTable.accountConsolidateThru;

                // Calculate percentages
                Decimal fromToPercent = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal)) != 0M
                    ? (fromToAccountTotal != 0M
                        ? fromToAccountTotal / this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal))
                        : 0M) * 100M
                    : 0M;

                // Each percentage divides the account's own total by the combined total of the
                // plRange rows for account 5080, then multiplies by 100. Both denominators are
                // read from plRange, using the fromToAccountTotal and ytdAccountTotal fields
                // already stored on those 5080 rows. When the denominator or the account's own
                // total is zero, the result is 0, which avoids dividing by zero. For example, 2500
                // over 10000 gives 25.
                Decimal ytdPercent = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal)) != 0M
                    ? (ytdAccountTotal != 0M
                        ? ytdAccountTotal / this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal))
                        : 0M) * 100M
                    : 0M;

                // Add to list
                reportRows.Add(new ReportPLTable()
                {
                    accountTotalTypeId = chartOfAccountsTable.accountTotalTypeId,
                    idReportPLTable = 0L,
                    accountNumber = accountNumber,
                    debitAmount = debitAmount,
                    creditAmount = creditAmount,
                    groupAccount1 = chartOfAccountsTable.groupAccount1,
                    description = description,
                    showTextdescription = showTextdescription,
                    showHeader = showHeader,
                    showTopHeader = showTopHeader,
                    showTotal = showTotal,
                    showSeperator = showSeperator,
                    showSecondTotal = showSecondTotal,
                    textTotal = chartOfAccountsTable.textTotal,
                    textTotalSecond = chartOfAccountsTable.textTotalSecond,
                    valueExpression = valueExpression,
                    idUser = 0,
                    glTotalAmount = glTotalAmount,
                    fromToAccountTotal = fromToAccountTotal,
                    ytdAccountTotal = ytdAccountTotal,
                    fromToPercent = fromToPercent,
                    ytdPercent = ytdPercent
                });
            }

            // Rows are emitted in ascending valueExpression order. A type 1 row uses its own
            // account number. Otherwise, a negative accountConsolidateThru equal to the account
            // number gives 9999999, which sorts last. Any other negative value gives -1, which
            // sorts first, and a non-negative value is used as is. So a row with consolidate-thru
            // 5199 sorts as 5199. The ordered list holds the same objects as reportRows, so
            // changes made here are seen by later iterations.
            foreach (ReportPLTable reportPlTable1 in reportRows.OrderBy<ReportPLTable, Decimal>((Func<ReportPLTable, Decimal>)(i => (Decimal)i.valueExpression)).ToList<ReportPLTable>())
            {
                // With department grouping, every type 1 row is recomputed as a roll-up over a
                // range of rows. This replaces the figures computed in the first loop.
                if (this._oPrintOptions.idDeptGrouping == (short)1 && reportPlTable1.accountTotalTypeId == 1)
                {
                    ReportPLTable reportPlTable2 = reportPlTable1;
                    // The range covers rows whose valueExpression lies from this row's
                    // groupAccount1 up to its own valueExpression, inclusive, excluding type 2
                    // rows. The row itself is therefore inside its own range. Because rows are
                    // updated in ascending order, a total row that falls inside a later range adds
                    // its already rolled-up figures to that later total. glTotalAmount here
                    // becomes the summed debit plus credit of the range, not a sum of
                    // glTotalAmount.
                    Decimal num1 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.valueExpression >= (double)reportPlTable1.groupAccount1 && (double)i.valueExpression <= (double)reportPlTable1.valueExpression && i.accountTotalTypeId != 2)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                    reportPlTable2.glTotalAmount = num1;
                    ReportPLTable reportPlTable3 = reportPlTable1;
                    Decimal num2 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.valueExpression >= (double)reportPlTable1.groupAccount1 && (double)i.valueExpression <= (double)reportPlTable1.valueExpression && i.accountTotalTypeId != 2)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                    reportPlTable3.fromToAccountTotal = num2;
                    ReportPLTable reportPlTable4 = reportPlTable1;
                    Decimal num3 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.valueExpression >= (double)reportPlTable1.groupAccount1 && (double)i.valueExpression <= (double)reportPlTable1.valueExpression && i.accountTotalTypeId != 2)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal));
                    reportPlTable4.ytdAccountTotal = num3;
                    ReportPLTable reportPlTable5 = reportPlTable1;
                    Decimal num4 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.valueExpression >= (double)reportPlTable1.groupAccount1 && (double)i.valueExpression <= (double)reportPlTable1.valueExpression && i.accountTotalTypeId != 2)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToPercent));
                    reportPlTable5.fromToPercent = num4;
                    ReportPLTable reportPlTable6 = reportPlTable1;
                    Decimal num5 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.valueExpression >= (double)reportPlTable1.groupAccount1 && (double)i.valueExpression <= (double)reportPlTable1.valueExpression && i.accountTotalTypeId != 2)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdPercent));
                    reportPlTable6.ytdPercent = num5;
                }
                // Rows whose account number rounds to 5001 or 5028 take all five figures from the
                // row or rows for account 5024. If 5024 is also a type 1 row processed earlier,
                // its rolled-up values are the ones copied.
                if (Convert.ToInt32(reportPlTable1.accountNumber) == 5001 || Convert.ToInt32(reportPlTable1.accountNumber) == 5028)
                {
                    ReportPLTable reportPlTable2 = reportPlTable1;
                    Decimal num1 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.glTotalAmount));
                    reportPlTable2.glTotalAmount = num1;
                    ReportPLTable reportPlTable3 = reportPlTable1;
                    Decimal num2 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                    reportPlTable3.fromToAccountTotal = num2;
                    ReportPLTable reportPlTable4 = reportPlTable1;
                    Decimal num3 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal));
                    reportPlTable4.ytdAccountTotal = num3;
                    ReportPLTable reportPlTable5 = reportPlTable1;
                    Decimal num4 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToPercent));
                    reportPlTable5.fromToPercent = num4;
                    ReportPLTable reportPlTable6 = reportPlTable1;
                    Decimal num5 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdPercent));
                    reportPlTable6.ytdPercent = num5;
                }
                // Type 2 rows get empty figure cells, so only their number and description show.
                // "{0:N0}" rounds to whole numbers with group separators, which shows percentages
                // as whole numbers too: 25.4 becomes "25".
                this.gPLAccounts.Rows.Add(new object[21]
                {
          (object) reportPlTable1.accountNumber,
          (object) reportPlTable1.description,
          reportPlTable1.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable1.fromToAccountTotal) : (object) "",
          reportPlTable1.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable1.fromToPercent) : (object) "",
          reportPlTable1.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable1.ytdAccountTotal) : (object) "",
          reportPlTable1.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable1.ytdPercent) : (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) ""
                });
            }
        }

        /// <summary>
        /// Works like rlLoadPLAccounts, but each figure combines the company-level rows (department
        /// 0) with the rows for options.idDept, drawn from department-specific collections. It has
        /// no roll-up for type 1 rows; only the 5001/5028 copy from 5024 is applied before writing.
        /// </summary>
        private void groupsCharts(ReportOptions options)
        {
            // Same account selection and ordering as rlLoadPLAccounts, and gPLAccounts is cleared
            // in the same way.
            List<ChartOfAccountsTable> list = this.sGetAccountsBetween(6f, 11f).OrderBy<ChartOfAccountsTable, Decimal>((Func<ChartOfAccountsTable, Decimal>)(i => (Decimal)i.accountNumber)).ToList<ChartOfAccountsTable>();
            List<ReportPLTable> reportRows = new List<ReportPLTable>();
            this.gPLAccounts.Clear();
            foreach (ChartOfAccountsTable chartOfAccountsTable in list)
            {
                GLGroupChartOfAccountsTable glg;

                // Declare the variables taken from the chart of accounts
                var accountNumber = chartOfAccountsTable.accountNumber;
                var description = chartOfAccountsTable.accountName;
                var showTextdescription = chartOfAccountsTable.showTextdescription;
                var showHeader = chartOfAccountsTable.showHeader;
                var showTopHeader = chartOfAccountsTable.showTopHeader;
                var showTotal = chartOfAccountsTable.showTotal;
                var showSeperator = chartOfAccountsTable.showSeperator;
                var showSecondTotal = chartOfAccountsTable.showSecondTotal;

                // Calculate debit/credit amounts based on group conditions
                Decimal debitAmount;
                Decimal creditAmount;
                // Same group 7 to 12 zeroing rule as rlLoadPLAccounts: an account inside any of
                // those ranges gets zero debit and credit.
                if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 7L))) != null
                    && accountNumber >= glg.startAccount
                    && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 8L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 9L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 10L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 11L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else if ((glg = this.gGroupsCoa.FirstOrDefault<GLGroupChartOfAccountsTable>((Func<GLGroupChartOfAccountsTable, bool>)(i => i.id == 12L))) != null
                         && accountNumber >= glg.startAccount
                         && accountNumber <= glg.endAccount)
                {
                    debitAmount = 0M;
                    creditAmount = 0M;
                }
                else
                {
                    // Debit is the department-0 sum from gPLRange plus the selected department's
                    // sum from gMainDepartmentsPLRange. Credit, on the next line, uses the same
                    // two sources. The two Where calls in each chain are equivalent to a single
                    // combined filter.
                    debitAmount = this.gPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == 0L)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount)) + this.gMainDepartmentsPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == options.idDept)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount));
                    creditAmount = this.gPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == 0L)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.creditAmount)) + this.gMainDepartmentsPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == options.idDept)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.creditAmount));
                }

                // Calculate general ledger total amounts based on conditions
                Decimal glTotalAmount;
                // The GL total adds the department-0 opening balances to the selected department's
                // opening balances in _GrandRollling. It is 0 when the account has no GL master
                // rows.
                glTotalAmount = this._GrandRollling.Any<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber))
                    ? this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == 0L)).Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance)) + this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == options.idDept)).Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance))
                    : 0M;

                // Calculate range-based totals based on department filtering
                Decimal fromToAccountTotal;
                Decimal ytdAccountTotal;

                // The period total adds the selected department's net in rMainDepartmentsPLRange
                // to the department-0 net in rlPLRange. Both use debit plus credit, so a row with
                // 500 in one source and 300 in the other yields 800.
                fromToAccountTotal = this.rMainDepartmentsPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == options.idDept)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount)) + this.rlPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == 0L)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));

                // The year-to-date total pairs rMainDepartmentsPLRangeYTD for the department with
                // rlPLRangeYTD for department 0, mirroring the period total.
                ytdAccountTotal = this.rMainDepartmentsPLRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == options.idDept)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount)) + this.rlPLRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber)).Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => i.idDept == 0L)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));

                // Calculate valueExpression
                float valueExpression = chartOfAccountsTable.accountTotalTypeId == 1 ?
                    chartOfAccountsTable.accountNumber :
                    chartOfAccountsTable.accountConsolidateThru < 0.0f &&
                    Convert.ToDecimal(chartOfAccountsTable.accountConsolidateThru) == Convert.ToDecimal(chartOfAccountsTable.accountNumber)
                      ? 9999999f
                      : chartOfAccountsTable.accountConsolidateThru < 0.0f ? -1f : chartOfAccountsTable.accountConsolidateThru;

                // Calculate percentages
                Decimal fromToPercent = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal)) != 0M
                    ? (fromToAccountTotal != 0M
                        ? fromToAccountTotal / this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal))
                        : 0M) * 100M
                    : 0M;

                // Both percentages still divide by the account 5080 figures in plRange, not by the
                // department collections, and they fall back to 0 on a zero denominator or a zero
                // numerator.
                Decimal ytdPercent = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal)) != 0M
                    ? (ytdAccountTotal != 0M
                        ? ytdAccountTotal / this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal))
                        : 0M) * 100M
                    : 0M;

                // Add to list
                reportRows.Add(new ReportPLTable()
                {
                    accountTotalTypeId = chartOfAccountsTable.accountTotalTypeId,
                    idReportPLTable = 0L,
                    accountNumber = accountNumber,
                    debitAmount = debitAmount,
                    creditAmount = creditAmount,
                    groupAccount1 = chartOfAccountsTable.groupAccount1,
                    description = description,
                    showTextdescription = showTextdescription,
                    showHeader = showHeader,
                    showTopHeader = showTopHeader,
                    showTotal = showTotal,
                    showSeperator = showSeperator,
                    showSecondTotal = showSecondTotal,
                    textTotal = chartOfAccountsTable.textTotal,
                    textTotalSecond = chartOfAccountsTable.textTotalSecond,
                    valueExpression = valueExpression,
                    idUser = 0,
                    glTotalAmount = glTotalAmount,
                    fromToAccountTotal = fromToAccountTotal,
                    ytdAccountTotal = ytdAccountTotal,
                    fromToPercent = fromToPercent,
                    ytdPercent = ytdPercent
                });
            }
            // The order is by valueExpression as in rlLoadPLAccounts. Each row's figures are
            // written exactly as computed, apart from the 5001/5028 rows.
            foreach (ReportPLTable reportPlTable in reportRows.OrderBy<ReportPLTable, Decimal>((Func<ReportPLTable, Decimal>)(i => (Decimal)i.valueExpression)).ToList<ReportPLTable>())
            {
                // As in rlLoadPLAccounts, accounts rounding to 5001 or 5028 take the summed
                // figures of the account 5024 rows.
                if (Convert.ToInt32(reportPlTable.accountNumber) == 5001 || Convert.ToInt32(reportPlTable.accountNumber) == 5028)
                {
                    ReportPLTable reportPlTable1 = reportPlTable;
                    Decimal num1 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.glTotalAmount));
                    reportPlTable1.glTotalAmount = num1;
                    ReportPLTable reportPlTable2 = reportPlTable;
                    Decimal num2 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                    reportPlTable2.fromToAccountTotal = num2;
                    ReportPLTable reportPlTable3 = reportPlTable;
                    Decimal num3 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdAccountTotal));
                    reportPlTable3.ytdAccountTotal = num3;
                    ReportPLTable reportPlTable4 = reportPlTable;
                    Decimal num4 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToPercent));
                    reportPlTable4.fromToPercent = num4;
                    ReportPLTable reportPlTable5 = reportPlTable;
                    Decimal num5 = reportRows.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5024.0)).Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.ytdPercent));
                    reportPlTable5.ytdPercent = num5;
                }
                // Same 21-cell layout: type 2 rows show no figures, and the others use
                // whole-number formatting.
                this.gPLAccounts.Rows.Add(new object[21]
                {
              (object) reportPlTable.accountNumber,
              (object) reportPlTable.description,
              reportPlTable.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable.fromToAccountTotal) : (object) "",
              reportPlTable.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable.fromToPercent) : (object) "",
              reportPlTable.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable.ytdAccountTotal) : (object) "",
              reportPlTable.accountTotalTypeId != 2 ? (object) string.Format("{0:N0}", (object) reportPlTable.ytdPercent) : (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) "",
              (object) ""
                });
            }
        }

        /// <summary>
        /// Writes one row per _GrandRollling entry in the account range bounded by gccoa3000 and
        /// gccoa36005. An account with several department rows therefore appears several times.
        /// Along the way the lblRun labels are refreshed with intermediate values so progress is
        /// visible while the loop runs.
        /// </summary>
        private void rlLoadOtherBSAccounts()
        {
            // Both bounds are inclusive and taken from the account numbers of the gccoa3000 and
            // gccoa36005 chart rows. The list keeps _GrandRollling order.
            List<GLMasterTable> list = ((IEnumerable<GLMasterTable>)this._GrandRollling).Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber >= (double)this.gccoa3000.accountNumber && (double)i.accountNumber <= (double)this.gccoa36005.accountNumber)).ToList<GLMasterTable>();
            this.gPLAccounts.Clear();
            foreach (GLMasterTable glMasterTable in list)
            {
                float accountNumber = glMasterTable.accountNumber;
                bool skipAccount = false;
                // For account 5001, the department id is shown in lblRun1, and the department-0
                // entry is skipped entirely, so only that account's department-specific rows
                // produce output.
                if (Convert.ToInt32(accountNumber) == 5001)
                {
                    this.lblRun1.Text = Convert.ToString(glMasterTable.idDepartment);
                    this.lblRun1.Refresh();
                    skipAccount = glMasterTable.idDepartment == 0L;
                }
                if (!skipAccount)
                {
                    // num4 is this entry's opening balance minus the sum of all department-0
                    // opening balances for the same account. For example, a department row with
                    // 1200 against a department-0 total of 1000 gives 200. A single department-0
                    // entry for the account gives 0.
                    Decimal num1 = glMasterTable.openingBalance;
                    List<GLMasterTable> glMasterTableList1 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == 0L)).ToList<GLMasterTable>();
                    Decimal num2 = glMasterTableList1.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                    Decimal num3 = num2;
                    Decimal num4 = num1 - num3;
                    // num5 is the department-0 net (debit plus credit) in plRange for this
                    // account.
                    List<ReportPLTable> list1 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDept == 0L)).ToList<ReportPLTable>();
                    this.lblRun2.Text = Convert.ToString(accountNumber);
                    this.lblRun2.Refresh();
                    Decimal num5 = list1.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                    // num7 sums the opening balances of every account 5075 entry. It is the same
                    // for every iteration, and it is added to num5 for the third cell.
                    List<GLMasterTable> glMasterTableList2 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == 5075.0)).ToList<GLMasterTable>();
                    Decimal num7 = glMasterTableList2.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                    this.lblRun1.Text = Convert.ToString(num7);
                    this.lblRun3.Text = Convert.ToString(num5);
                    this.lblRun1.Refresh();
                    this.lblRun3.Refresh();
                    this.lblRun1.Text = Convert.ToString(num4 + num5);
                    this.lblRun1.Refresh();
                    Decimal num8 = num4 + num5;
                    // num9, the total of the account 5080 rows in _tempPLRange, is the denominator
                    // for both percentages.
                    List<ReportPLTable> list3 = this._tempPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).ToList<ReportPLTable>();
                    Decimal num9 = list3.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                    Decimal num10 = num7 + num5;
                    Decimal num11 = num9;
                    Decimal num12 = 0M;
                    // The percentages are computed only for a positive denominator; a zero or
                    // negative total leaves them at 0. For example, num8 = 500 over num9 = 2000
                    // gives 25.
                    if (num11 > 0.0M)
                    {
                        num12 = num8 / num11 * 100M;
                    }
                    Decimal num14 = 0M;
                    if (num9 > 0M)
                    {
                        num14 = num7 / num9 * 100M;
                    }
                    // The third cell holds 5075 opening plus plRange net, the fourth 5075 opening
                    // as a percent, the fifth num4 plus plRange net, and the sixth that as a
                    // percent.
                    this.gPLAccounts.Rows.Add(new object[21]
                    {
            (object) glMasterTable.accountNumber,
            (object) glMasterTable.description,
            (object) string.Format("{0:N0}", (object) num10),
            (object) string.Format("{0:N0}", (object) num14),
            (object) string.Format("{0:N0}", (object) num8),
            (object) string.Format("{0:N0}", (object) num12),
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) "",
            (object) ""
                    });
                }
            }
        }

        /// <summary>
        /// Department version of rlLoadOtherBSAccounts. It covers the same account range, gives one
        /// row per _GrandRollling entry, and has no 5001 skip. It adds the selected department's
        /// balances and postings to the department-0 ones, fills only the two total cells, and
        /// leaves the percentage cells empty.
        /// </summary>
        private void rlLoadOtherBSAccountsDepartment(ReportOptions options)
        {
            // Inclusive range between the gccoa3000 and gccoa36005 account numbers, as in
            // rlLoadOtherBSAccounts.
            List<GLMasterTable> list = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber >= (double)this.gccoa3000.accountNumber && (double)i.accountNumber <= (double)this.gccoa36005.accountNumber)).ToList<GLMasterTable>();
            this.gPLAccounts.Clear();
            foreach (GLMasterTable glMasterTable in list)
            {
                float accountNumber = glMasterTable.accountNumber;
                Decimal num1 = glMasterTable.openingBalance;
                List<GLMasterTable> glMasterTableList1 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == 0L)).ToList<GLMasterTable>();
                Decimal num2 = glMasterTableList1.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                // num3 is this entry's opening balance less the account's department-0 opening
                // total, computed as in rlLoadOtherBSAccounts.
                Decimal num3 = num1 - num2;
                // num4 adds the opening balances of the account's options.idDept entries. num5 =
                // num3 + num4, so opening 1200, department-0 total 1000 and department total 300
                // give 500.
                List<GLMasterTable> glMasterTableList2 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDepartment == options.idDept)).ToList<GLMasterTable>();
                Decimal num4 = glMasterTableList2.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                Decimal num5 = num3 + num4;
                // num6 is the department-0 net in plRange; the next query gives num7, the selected
                // department's net in rMainDepartmentsPLRange.
                List<ReportPLTable> list1 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDept == 0L)).ToList<ReportPLTable>();
                Decimal num6 = list1.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                List<ReportPLTable> list2 = this.rMainDepartmentsPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept)).ToList<ReportPLTable>();
                Decimal num7 = list2.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                // num8, the total of the account 5075 opening balances, is used only for the
                // progress labels, not in any cell.
                List<GLMasterTable> glMasterTableList3 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => (double)i.accountNumber == 5075.0)).ToList<GLMasterTable>();
                Decimal num8 = glMasterTableList3.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                this.lblRun1.Text = Convert.ToString(num8);
                this.lblRun2.Text = Convert.ToString(num4);
                this.lblRun3.Text = Convert.ToString(num6);
                this.lblRun4.Text = Convert.ToString(num7);
                this.lblRun1.Refresh();
                this.lblRun2.Refresh();
                this.lblRun3.Refresh();
                this.lblRun4.Refresh();
                // num9 sums opening balances of every department-0 entry across all accounts, and
                // lblRun1 then shows num8 minus num9. It is recomputed on each iteration with the
                // same result.
                List<GLMasterTable> glMasterTableList4 = this._GrandRollling.Where<GLMasterTable>((Func<GLMasterTable, bool>)(i => i.idDepartment == 0L)).ToList<GLMasterTable>();
                Decimal num9 = glMasterTableList4.Sum<GLMasterTable>((Func<GLMasterTable, Decimal>)(i => i.openingBalance));
                this.lblRun1.Text = Convert.ToString(num8 - num9);
                this.lblRun1.Refresh();
                // num10, the fifth cell, is opening (num5) plus department-0 period net plus
                // department period net. For example, 500 + 200 + 100 gives 800.
                Decimal num10 = num5 + num6 + num7;
                // num13, the third cell, is the selected department's net in
                // rMainDepartmentsPLRangeYTD plus the department-0 net in rlPLRangeYTD.
                List<ReportPLTable> list3 = this.rMainDepartmentsPLRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDept == options.idDept)).ToList<ReportPLTable>();
                Decimal num11 = list3.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                List<ReportPLTable> list4 = this.rlPLRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == (double)accountNumber && i.idDept == 0L)).ToList<ReportPLTable>();
                Decimal num12 = list4.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                Decimal num13 = num11 + num12;
                this.lblRun1.Refresh();
                // Only the two totals are filled; both percentage cells stay empty strings.
                this.gPLAccounts.Rows.Add(new object[21]
                {
          (object) glMasterTable.accountNumber,
          (object) glMasterTable.description,
          (object) string.Format("{0:N0}", (object) num13),
          (object) "",
          (object) string.Format("{0:N0}", (object) num10),
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) ""
                });
            }
        }

        /// <summary>
        /// Appends one row for the first chart account flagged showTextdescription, without
        /// clearing gPLAccounts, so it must run after a loader has filled the rows it should
        /// follow.
        /// </summary>
        private void rlLoadInventory(ReportOptions options)
        {
            // FirstOrDefault picks the first flagged account in gChartOfAccounts order; the
            // filters below match exactly that account number.
            ChartOfAccountsTable chartOfAccountsTable = this.gChartOfAccounts.FirstOrDefault<ChartOfAccountsTable>((Func<ChartOfAccountsTable, bool>)(i => i.showTextdescription));
            // Formatting with "{0:d}" and parsing back drops the time of day, giving midnight on
            // the start and end dates. Both dates must be set: a null date formats as an empty
            // string, which DateTime.Parse rejects with a FormatException.
            DateTime t = DateTime.Parse(string.Format("{0:d}", (object)options.startDate));
            DateTime dateTime = DateTime.Parse(string.Format("{0:d}", (object)options.endDate));
            // A row is kept only if it has an entryDate from the start date through midnight of
            // the end date, inclusive, and belongs to the chosen account. Rows with no entryDate
            // are excluded.
            List<ReportPLTable> list = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
            {
                DateTime? nullable = i.entryDate;
                DateTime dateTime1 = t;
                if (!nullable.HasValue)
                    return false;
                DateTime valueOrDefault = nullable.GetValueOrDefault();
                if (!(valueOrDefault >= dateTime1))
                    return false;
                nullable = i.entryDate;
                valueOrDefault = dateTime;
                if (!nullable.HasValue)
                    return false;
                DateTime dateTime2 = nullable.GetValueOrDefault();
                return valueOrDefault >= dateTime2 && (double)i.accountNumber >= (double)chartOfAccountsTable.accountNumber && (double)i.accountNumber <= (double)chartOfAccountsTable.accountNumber;
            })).ToList<ReportPLTable>();
            // num1 adds absolute values of each row's debit plus credit, so a row netting -300
            // adds 300.
            Decimal num1 = list.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => Math.Abs(i.debitAmount + i.creditAmount)));
            // The same date and account filter is applied to plRangeYTD; num2 is its
            // absolute-value total and becomes the fifth cell.
            List<ReportPLTable> list1 = this.plRangeYTD.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
            {
                DateTime? nullable = i.entryDate;
                DateTime dateTime1 = t;
                if (!nullable.HasValue)
                    return false;
                DateTime valueOrDefault = nullable.GetValueOrDefault();
                if (!(valueOrDefault >= dateTime1))
                    return false;
                nullable = i.entryDate;
                valueOrDefault = dateTime;
                if (!nullable.HasValue)
                    return false;
                DateTime dateTime2 = nullable.GetValueOrDefault();
                return valueOrDefault >= dateTime2 && (double)i.accountNumber >= (double)chartOfAccountsTable.accountNumber && (double)i.accountNumber <= (double)chartOfAccountsTable.accountNumber;
            })).ToList<ReportPLTable>();
            Decimal num2 = list1.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => Math.Abs(i.debitAmount + i.creditAmount)));
            // num4 equals num1, since num3 is always zero; num4 is the numerator of the sixth
            // cell.
            Decimal num3 = 0.0M;
            Decimal num4 = num1 - num3;
            // num5 is the total of the account 5080 rows in _tempPLRange, shown in the third cell.
            // num6 is the same total taken from plRange.
            List<ReportPLTable> list2 = this._tempPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).ToList<ReportPLTable>();
            Decimal num5 = list2.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
            List<ReportPLTable> list3 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).ToList<ReportPLTable>();
            Decimal num6 = list3.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
            Decimal num7 = num4;
            Decimal num8 = num5;
            Decimal num10 = 0M;
            Decimal num11 = num2;
            Decimal num14 = 0M;
            // Both percentages are computed only when the plRange 5080 total is positive. The
            // fourth cell is num5 / num6 × 100, so 800 over 1000 gives 80. The sixth cell is num4
            // / num5 × 100, guarded against a zero num5, so 200 over 800 gives 25.
            if (num6 > 0M)
            {
                num10 = num8 / num6 * 100M;
                if (num8 != 0M)
                    num14 = num7 / num8 * 100M;
            }
            // The fourth cell uses two decimals ("{0:N2}") and is blank for a type 2 account; the
            // other figures are whole numbers.
            this.gPLAccounts.Rows.Add(new object[21]
            {
        (object) chartOfAccountsTable.accountNumber,
        (object) chartOfAccountsTable.accountName,
        (object) string.Format("{0:N0}", (object) num8),
        chartOfAccountsTable.accountTotalTypeId != 2 ? (object) string.Format("{0:N2}", ( object) num10) : (object) "",
        (object) string.Format("{0:N0}", (object) num11),
        (object) string.Format("{0:N0}", (object) num14),
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) "",
        (object) ""
            });
        }

        /// <summary>
        /// Chooses and runs the loaders for the selected department, then sets up the display
        /// state. The department name decides two flags: a one-character name triggers the
        /// department print routines, and the names "E" or "M" with an account range within 5000 to
        /// 8999 trigger the inventory path. Loaders run against the gGroupsCoa that is set before
        /// this call. The reload near the end only affects later calls.
        /// </summary>
        private void rlLoadOtherPLChartInformation(ReportOptions options)
        {
            // With no department selected (idDept 0 or less) the name stays empty, so neither flag
            // below can become true.
            string str1 = "";
            if (options.idDept > 0L)
                str1 = this._MainDepartments.FirstOrDefault<MainDepartmentsTable>((Func<MainDepartmentsTable, bool>)(i => i.id == options.idDept)).name;
            bool flag1 = false;
            // flag1 marks a department whose name is exactly one character; it drives the print
            // routines after the rows are built.
            if (str1.Length == 1)
                flag1 = true;
            bool flag2 = false;
            // Convert.ToInt32 rounds the float bounds, so 4999.6 counts as 5000. Both ends must
            // lie inside 5000 to 8999 for flag2.
            if ((str1 == "E" || str1 == "M") && Convert.ToInt32(options.FromAccountNumber) >= 5000 && Convert.ToInt32(options.ToAccountNumber) <= 8999)
                flag2 = true;
            if (!flag2)
            {
                // Without the inventory path, no department uses rlLoadPLAccounts. Any selected
                // department uses the department balance loader, including "E" or "M" when the
                // account range falls outside 5000 to 8999.
                if (options.idDept == 0L)
                    this.rlLoadPLAccounts(options);
                else
                    this.rlLoadOtherBSAccountsDepartment(options);
            }
            else
            {
                // The inventory path first loads the profit-and-loss rows, then appends one
                // inventory row after them.
                this.rlLoadPLAccounts(options);
                // The inventory year is the current calendar year from the system clock, Jan 1 to
                // Dec 31, independent of the report dates in options.
                DateTime startOfYear = new DateTime(DateTime.Now.Year, 1, 1, 0, 0, 0, 0);
                DateTime endOfYear = new DateTime(DateTime.Now.Year, 12, 31, 0, 0, 0, 0);
                // The inventory account is the first chart account whose number lies in the
                // inclusive range start_Inv to end_Inv of _VocFIA.
                float start = this._VocFIA.start_Inv;
                float end = this._VocFIA.end_Inv;
                ChartOfAccountsTable inventoryInfo = this.gChartOfAccounts.FirstOrDefault<ChartOfAccountsTable>((Func<ChartOfAccountsTable, bool>)(i => i.accountNumber >= start && i.accountNumber <= end));
                DateTime inventoryStartDate = DateTime.Parse(string.Format("{0:d}", (object)startOfYear));
                DateTime inventoryEndDate = DateTime.Parse(string.Format("{0:d}", (object)endOfYear));
                // Keeps plRange rows for that account with an entryDate within the current
                // calendar year. The end bound is midnight on Dec 31, so rows with a later time on
                // that day fail the comparison.
                List<ReportPLTable> source1 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                {
                    DateTime? nullable = i.entryDate;
                    DateTime dateTime = inventoryStartDate;
                    if (!nullable.HasValue)
                        return false;
                    DateTime valueOrDefault = nullable.GetValueOrDefault();
                    if (!(valueOrDefault >= dateTime))
                        return false;
                    nullable = i.entryDate;
                    valueOrDefault = inventoryEndDate;
                    if (!nullable.HasValue)
                        return false;
                    DateTime dateTime2 = nullable.GetValueOrDefault();
                    return dateTime2 <= valueOrDefault && (double)i.accountNumber >= (double)inventoryInfo.accountNumber && (double)i.accountNumber <= (double)inventoryInfo.accountNumber;
                })).ToList<ReportPLTable>();
                Decimal num1 = 0.0M;
                // num1 is the debit plus credit of the single most recent entry. OrderByDescending
                // is stable, so among rows with the same date the one earliest in plRange wins.
                // With no matching rows num1 stays 0.
                if (source1.Count > 0)
                {
                    List<ReportPLTable> list = source1.OrderByDescending<ReportPLTable, DateTime?>((Func<ReportPLTable, DateTime?>)(i => i.entryDate)).ToList<ReportPLTable>();
                    IEnumerable<ReportPLTable> source2 = (IEnumerable<ReportPLTable>)list.Take<ReportPLTable>(1);
                    System.Func<ReportPLTable, decimal> selector = (Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount);
                    num1 = source2.Sum<ReportPLTable>(selector);
                }
                // The ending window starts one year before the report end date, at midnight. The
                // end date is turned into a string and parsed before subtracting the year, so a
                // null end date fails here with a FormatException.
                DateTime endingInventoryStartDate = DateTime.Parse(string.Format("{0:d}", (object)DateTime.Parse(Convert.ToString(options.endDate)).AddYears(-1)));
                // The filters below compare against endingInventory.accountNumber, which is the
                // inventory account found above.
                ReportPLTable endingInventory = new ReportPLTable() { accountNumber = inventoryInfo.accountNumber };
                // Matches plRange rows for the inventory account dated from that start through the
                // full report end date, including its time. A null report end date excludes every
                // row.
                List<ReportPLTable> source3 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                {
                    DateTime? nullable = i.entryDate;
                    DateTime dateTime = endingInventoryStartDate;
                    if (!nullable.HasValue)
                        return false;
                    DateTime valueOrDefault = nullable.GetValueOrDefault();
                    if (!(valueOrDefault >= dateTime))
                        return false;
                    nullable = i.entryDate;
                    DateTime? endDate = options.endDate;
                    if (!(nullable.HasValue & endDate.HasValue))
                        return false;
                    DateTime dateTime2 = nullable.GetValueOrDefault();
                    DateTime dateTime3 = endDate.GetValueOrDefault();
                    return dateTime2 <= dateTime3 && (double)i.accountNumber >= (double)endingInventory.accountNumber && (double)i.accountNumber <= (double)endingInventory.accountNumber;
                })).ToList<ReportPLTable>();
                // When matches exist, the latest entry's debit, credit and GL total are copied
                // onto endingInventory.
                if (source3.Count > 0)
                {
                    List<ReportPLTable> list = source3.OrderByDescending<ReportPLTable, DateTime?>((Func<ReportPLTable, DateTime?>)(i => i.entryDate)).ToList<ReportPLTable>();
                    endingInventory.debitAmount = list[0].debitAmount;
                    endingInventory.creditAmount = list[0].creditAmount;
                    endingInventory.glTotalAmount = list[0].glTotalAmount;
                }
                // Same filter as above. num2 is the summed debit plus credit of every match, shown
                // in the fifth cell.
                List<ReportPLTable> list1 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i =>
                {
                    DateTime? nullable = i.entryDate;
                    DateTime dateTime = endingInventoryStartDate;
                    if (!nullable.HasValue)
                        return false;
                    DateTime valueOrDefault = nullable.GetValueOrDefault();
                    if (!(valueOrDefault >= dateTime))
                        return false;
                    nullable = i.entryDate;
                    DateTime? endDate = options.endDate;
                    if (!(nullable.HasValue & endDate.HasValue))
                        return false;
                    DateTime dateTime2 = nullable.GetValueOrDefault();
                    DateTime dateTime3 = endDate.GetValueOrDefault();
                    return dateTime2 <= dateTime3 && (double)i.accountNumber >= (double)endingInventory.accountNumber && (double)i.accountNumber <= (double)endingInventory.accountNumber;
                })).ToList<ReportPLTable>();
                // num3 subtracts that window's total from the latest current-year entry. For
                // example, 5000 - 3000 gives 2000.
                Decimal num2 = list1.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.debitAmount + i.creditAmount));
                Decimal num3 = num1 - num2;
                // num7, the 5080 total from _tempPLRange, fills the third cell; num5, the same
                // total from plRange, is the percentage guard.
                List<ReportPLTable> list2 = this._tempPLRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).ToList<ReportPLTable>();
                Decimal num4 = list2.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                List<ReportPLTable> list3 = this.plRange.Where<ReportPLTable>((Func<ReportPLTable, bool>)(i => (double)i.accountNumber == 5080.0)).ToList<ReportPLTable>();
                Decimal num5 = list3.Sum<ReportPLTable>((Func<ReportPLTable, Decimal>)(i => i.fromToAccountTotal));
                Decimal num6 = num3;
                Decimal num7 = num4;
                Decimal num9 = 0M;
                Decimal num10 = num2;
                Decimal num13 = 0M;
                // As in rlLoadInventory, both percentages need a positive plRange 5080 total. num9
                // = num7 / num5 × 100, and num13 = num3 / num7 × 100 when num7 is non-zero. For
                // example, 2000 over 10000 gives 20.
                if (num5 > 0M)
                {
                    num9 = num7 / num5 * 100M;
                    if (num7 != 0M)
                        num13 = num6 / num7 * 100M;
                }
                // Appended after the profit-and-loss rows, with the fourth cell in two decimals
                // and blank for a type 2 account.
                this.gPLAccounts.Rows.Add(new object[21]
                {
          (object) inventoryInfo.accountNumber,
          (object) inventoryInfo.accountName,
          (object) string.Format("{0:N0}", (object) num7),
          inventoryInfo.accountTotalTypeId != 2 ? (object) string.Format("{0:N2}", (object) num9) : (object) "",
          (object) string.Format("{0:N0}", (object) num10),
          (object) string.Format("{0:N0}", (object) num13),
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) "",
          (object) ""
                });
            }
            // Runs for any one-character department name, whichever loader was used above, passing
            // the name to the profit-and-loss routine.
            if (flag1)
            {
                this.rlBSWithMainDPTPrintType1(options);
                this.rlPLWithMainDPTPrintType1(options, str1);
            }
            // Setting Checked raises CheckedChanged on each radio button whose state changes, so
            // any handlers run here, in this order.
            this.rbIDChart.Checked = true;
            // gGroupsCoa is refreshed only after the loaders have used it, so the new groups take
            // effect on the next report run.
            this.gGroupsCoa = this.GetAllGroups();
            this.rbIDExpression.Checked = true;
            this.rlGetColumnsNames(options);
        }
    }
}
