/*
 * Builds the rows of a comparative profit and loss report from form state: masterEntries and depts
 * for opening balances, coas and gcoas for accounts and group names, glSetUp for labels and
 * options, and salesOrIncome and costOfSales for gross profit. setEntriesForAcctGroup turns an
 * account-number range into one row per account or per consolidated span, with current, prior-year
 * current, year-to-date and prior year-to-date amounts. setNextIndex lets that loop skip the
 * accounts a consolidated row already covers. setGroupTotals wraps a list of rows with a header, a
 * dashed rule, a totals row and a blank row. setGrossProfitTotals reads salesOrIncome and
 * costOfSales, so those lists must be filled before it runs.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew : Form
    {
        #region Methods
        /// <summary>
        /// An idDept of 0 sums every department row for the account and year. An idDept of -1 sums
        /// the account's rows with idDept at or below zero, and -2 its rows at or above zero. Any
        /// other value reads the single matching row.
        /// </summary>
        decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal openingBalance = 0.0M;
            if (idDept == 0) openingBalance = masterEntries.FindAll(m => m.beginningYear == year && m.idChartOfAccounts == idCoa).Sum(m => m.openingBalance);
            else if (idDept == -1) openingBalance = masterEntries.FindAll(m => m.beginningYear == year && m.idChartOfAccounts == idCoa && m.idDepartment <= 0).Sum(m => m.openingBalance);
            else if (idDept == -2) openingBalance = masterEntries.FindAll(m => m.beginningYear == year && m.idChartOfAccounts == idCoa && m.idDepartment >= 0).Sum(m => m.openingBalance);
            else entry = masterEntries.Find(m => m.beginningYear == year && m.idChartOfAccounts == idCoa && m.idDepartment == idDept);
            // entry is assigned only in the single-row branch, so the summed branches keep their
            // total, and a single-row lookup that finds nothing returns 0.
            if (entry != null) openingBalance = entry.openingBalance;
            return openingBalance;
        }

        /// <summary>
        /// Same lookup with different department rules: idDept 0 with an empty depts list reads one
        /// row, idDept 0 otherwise and idDept -1 sum all rows for the account and year, and any
        /// other value reads the single matching row.
        /// </summary>
        decimal getOpeningBalancesFromMaster2(long idCoa, int year, long idDept)
        {
            GLMasterTable entry = null;
            decimal openingBalance = 0.0M;
            // With depts empty, Find returns only the first row for the account and year, so any
            // further rows for it are not added.
            if (idDept == 0)
                if (depts.Count == 0) entry = masterEntries.Find(m => m.beginningYear == year && m.idChartOfAccounts == idCoa);
                else openingBalance = masterEntries.FindAll(m => m.beginningYear == year && m.idChartOfAccounts == idCoa).Sum(m => m.openingBalance);
            else
            {
                // Unlike getOpeningBalancesFromMaster, -1 here sums rows of every department, not
                // just those with idDepartment at or below zero.
                if (idDept == -1) openingBalance = masterEntries.FindAll(m => m.beginningYear == year && m.idChartOfAccounts == idCoa).Sum(m => m.openingBalance);
                else entry = masterEntries.Find(m => m.beginningYear == year && m.idChartOfAccounts == idCoa && m.idDepartment == idDept);
            }
            if (entry != null) openingBalance = entry.openingBalance;
            return openingBalance;
        }

        /// <summary>
        /// Produces one row per account in the options' range, or one per consolidated span, with
        /// every amount multiplied by sign.
        /// </summary>
        List<ReportPLComparativeTable> setEntriesForAcctGroup(ReportOptions options, int sign)
        {
            List<ReportPLComparativeTable> entries = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable entry = null;
            var endPeriod = options.startDate.Value;
            // Both range ends are inclusive.
            var accounts = coas.FindAll(a => a.accountNumber >= options.startAccountNumber && a.accountNumber <= options.endAccountNumber);
            // The four period lists are built once here and reused for every account in the loop.
            List<ReportPLComparativeTable> currPeriodEntries = setCurrPeriodEntries(options);
            List<ReportPLComparativeTable> priorYearCurrPeriodEntries = setPriorYearCurrPeriodEntries(options);
            List<ReportPLComparativeTable> ytdEntries = setYtdEntries(options);
            List<ReportPLComparativeTable> priorYtdEntries = setPriorYtdEntries(options);
            for (int i = 0; i < accounts.Count; i++)
            {
                entry = new ReportPLComparativeTable();
                entry.accountName = "^ " + accounts[i].accountName;
                entry.accountNumber = accounts[i].accountNumber;
                if (accounts[i].accountConsolidateThru != 0)
                {
                    // A consolidating account totals its own span of the range; sign -1 turns a
                    // total of -250 into 250.
                    entry.currPeriodAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, currPeriodEntries, options);
                    entry.priorYearCurrAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, priorYearCurrPeriodEntries, options);
                    entry.ytdAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, ytdEntries, options);
                    entry.priorYtdAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, priorYtdEntries, options);
                    // i moves to the last account of the span and the loop's i++ steps past it, so
                    // accounts already folded into this row get no row of their own.
                    i = setNextIndex(accounts, accounts[i].accountConsolidateThru);
                }
                else
                {
                    entry.currPeriodAmt = sign * setAmountTotals(accounts[i], currPeriodEntries, options);
                    entry.priorYearCurrAmt = sign * setAmountTotals(accounts[i], priorYearCurrPeriodEntries, options);
                    entry.ytdAmt = sign * setAmountTotals(accounts[i], ytdEntries, options);
                    entry.priorYtdAmt = sign * setAmountTotals(accounts[i], priorYtdEntries, options);
                }
                entry.currPeriodAmtStr = formatAmount(entry.currPeriodAmt);
                entry.priorYearCurrAmtStr = formatAmount(entry.priorYearCurrAmt);
                entry.ytdAmtStr = formatAmount(entry.ytdAmt);
                entry.priorYtdAmtStr = formatAmount(entry.priorYtdAmt);
                // A row is added only if at least one of its four amounts is non-zero; an all-zero
                // account is dropped after its strings are formatted.
                if (entry.currPeriodAmt != 0 || entry.priorYearCurrAmt != 0 || entry.ytdAmt != 0 ||
                    entry.priorYtdAmt != 0) entries.Add(entry);
            }
            return entries;
        }

        /// <summary>
        /// Returns the index the caller's loop counter should hold so that its next increment lands
        /// on the first account after accountConsolidateThru.
        /// </summary>
        int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            var accountNumber = 0.0F;
            // An account numbered exactly accountConsolidateThru is the last one in the span, so
            // its own index is returned.
            var index = accounts.FindIndex(a => a.accountNumber == accountConsolidateThru);
            if (index == -1)
            {
                foreach (ChartOfAccountsTable entry in accounts)
                {
                    // Picks the first account in list order whose number is not below the limit;
                    // as the exact match failed, it lies above it.
                    if (accountConsolidateThru > entry.accountNumber) continue;
                    accountNumber = entry.accountNumber;
                    break;
                }
                index = accounts.FindIndex(a => a.accountNumber == accountNumber);
                // Returning index - 1 lets i++ land on that account: with accounts 4000, 4010,
                // 4020, 4100 and a limit of 4050, 4100 sits at index 3 and 2 is returned. If no
                // account lies above, accountNumber stays 0 and, with no account numbered 0, Count
                // is returned so the caller's loop ends.
                if (index == -1) return accounts.Count();
                else return index - 1;
            }
            else return index;
        }

        /// <summary>
        /// Returns the header row, the given rows, a dashed rule, the totals row and a blank row,
        /// in that order.
        /// </summary>
        List<ReportPLComparativeTable> setGroupTotals(List<ReportPLComparativeTable> currentGroupEntries, int groupIndex)
        {
            ReportPLComparativeTable separator = new ReportPLComparativeTable();
            ReportPLComparativeTable separator2 = new ReportPLComparativeTable();
            separator2.currPeriodAmtStr = "-----------------------";
            separator2.priorYearCurrAmtStr = "-----------------------";
            separator2.currDiffAmtStr = "-----------------------";
            separator2.ytdAmtStr = "-----------------------";
            separator2.priorYtdAmtStr = "-----------------------";
            separator2.priorYtdDiffAmtStr = "-----------------------";
            List<ReportPLComparativeTable> groupEntries = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable groupTotalsHeader = new ReportPLComparativeTable();
            // groupIndex must be a valid index into gcoas, which supplies both the header and the
            // total label.
            groupTotalsHeader.accountName = gcoas[groupIndex].headerName;
            groupTotalsHeader.accountType = "false";
            groupEntries.Add(groupTotalsHeader);
            groupEntries.AddRange(currentGroupEntries);
            groupEntries.Add(separator2);
            ReportPLComparativeTable groupTotals = new ReportPLComparativeTable();
            groupTotals.accountName = gcoas[groupIndex].totalName;
            // Each total sums the numeric field over the given rows; an empty list gives 0 in
            // every column.
            groupTotals.currPeriodAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.currPeriodAmt));
            groupTotals.priorYearCurrAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.priorYearCurrAmt));
            groupTotals.currDiffAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.currDiffAmt));
            groupTotals.ytdAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.ytdAmt));
            groupTotals.priorYtdAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.priorYtdAmt));
            groupTotals.priorYtdDiffAmtStr = formatAmount(currentGroupEntries.Sum(cge => cge.priorYtdDiffAmt));
            // Percentage totals are filled only when creditFirstByDefault is set; otherwise those
            // strings stay unset.
            if (glSetUp.creditFirstByDefault)
            {
                groupTotals.currPeriodPerStr = formatPercentage(currentGroupEntries.Sum(cge => cge.currPeriodPer));
                groupTotals.priorYearCurrPerStr = formatPercentage(currentGroupEntries.Sum(cge => cge.priorYearCurrPer));
                groupTotals.ytdPerStr = formatPercentage(currentGroupEntries.Sum(cge => cge.ytdPer));
                groupTotals.priorYtdPerStr = formatPercentage(currentGroupEntries.Sum(cge => cge.priorYtdPer));
            }
            groupEntries.Add(groupTotals);
            // The blank row spaces this group from whatever follows.
            groupEntries.Add(separator);
            return groupEntries;
        }

        /// <summary>
        /// Gross profit row: each column is the sum of salesOrIncome minus the sum of costOfSales
        /// for that column.
        /// </summary>
        ReportPLComparativeTable setGrossProfitTotals()
        {
            ReportPLComparativeTable total = new ReportPLComparativeTable();
            total.accountName = "- " + glSetUp.PLSGrossProfit;
            total.accountType = "true";
            // For example, sales rows totalling 1000 and cost rows totalling 600 give 400.
            total.currPeriodAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.currPeriodAmt) - costOfSales.Sum(coss => coss.currPeriodAmt));
            total.ytdAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.ytdAmt) - costOfSales.Sum(coss => coss.ytdAmt));
            total.priorYearCurrAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.priorYearCurrAmt) - costOfSales.Sum(coss => coss.priorYearCurrAmt));
            total.priorYtdAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.priorYtdAmt) - costOfSales.Sum(coss => coss.priorYtdAmt));
            total.priorYtdDiffAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.priorYtdDiffAmt) - costOfSales.Sum(coss => coss.priorYtdDiffAmt));
            total.currDiffAmtStr = formatAmount(salesOrIncome.Sum(sii => sii.currDiffAmt) - costOfSales.Sum(coss => coss.currDiffAmt));
            // As in setGroupTotals, percentage columns are computed only when creditFirstByDefault
            // is set.
            if (glSetUp.creditFirstByDefault)
            {
                total.currPeriodPerStr = formatPercentage(salesOrIncome.Sum(sii => sii.currPeriodPer) - costOfSales.Sum(coss => coss.currPeriodPer));
                total.priorYearCurrPerStr = formatPercentage(salesOrIncome.Sum(sii => sii.priorYearCurrPer) - costOfSales.Sum(coss => coss.priorYearCurrPer));
                total.ytdPerStr = formatPercentage(salesOrIncome.Sum(sii => sii.ytdPer) - costOfSales.Sum(coss => coss.ytdPer));
                total.priorYtdPerStr = formatPercentage(salesOrIncome.Sum(sii => sii.priorYtdPer) - costOfSales.Sum(coss => coss.priorYtdPer));
            }
            return total;
        }
        #endregion
    }
}
