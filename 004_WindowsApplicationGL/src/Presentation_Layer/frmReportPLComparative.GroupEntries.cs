/*
 * Builds the account rows of a comparative profit-and-loss report. Ledger entries from
 * allAccountsData are first cut into date windows: current period, same period a year earlier,
 * year to date and prior year to date. Each active account is then totalled per window by summing
 * its entries and, for most account types, adding an opening balance from masterEntries. Accounts
 * that consolidate a range are summed over that range and the accounts they cover are skipped.
 * setGroupTotals then wraps a group's rows with a heading, a separator line and a totals row.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;
using WindowsApplication_GL.Business_Layer;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

using ErikEJ.SqlCe;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparative : Form
    {
        //Method for setting all Statement of Achivity YTD Entries
        [MethodImpl(MethodImplOptions.NoInlining)]
		private List<ReportPLComparativeTable> setYtdEntries(ReportOptions options)
        {
            // Keeps entries dated from the stored year-to-date start through the report end date,
            // both ends inclusive; reading options.endDate.Value throws when the end date is null.
            return allAccountsData.FindAll(entry => entry.entryDate >= datesByPeriod[YTD_STARTDATE] && entry.entryDate <= options.endDate.Value);
        }

        //Method for setting all Statement of Achivity PriorYtd Entries
        [MethodImpl(MethodImplOptions.NoInlining)]
		private List<ReportPLComparativeTable> setPriorYtdEntries(ReportOptions options)
        {
            // Both bounds come from datesByPeriod, so the result does not depend on the dates in
            // options.
            return allAccountsData.FindAll(entry => entry.entryDate >=datesByPeriod[PREV_YTD_STARTDATE] && entry.entryDate <= datesByPeriod[PREV_YTD_ENDDATE]);
        }

        //Method for setting all Statement of Achivity TwoYearsPriorYtd Entries
        [MethodImpl(MethodImplOptions.NoInlining)]
		private List<ReportPLComparativeTable> setTwoYearsPriorYtdEntries(ReportOptions options)
        {
            // Int32.Parse throws if the setup value is not a whole number; a value of 12 is taken
            // as a December year end.
            int businessYearEnd = System.Int32.Parse(glSetUp.businessYearEnd);
			var changeDate = new ReportOptions();
            if (businessYearEnd != 12)
			{

                // These dates are computed only when the business year does not end in December,
                // and bound the filter below.
                var fromDate = GetStartOfFinancialYear(options.endDate.Value.AddYears(-1), businessYearEnd + 1);
				// AddYears(-1) maps February 29 to February 28 in the earlier year.
				var toDate = options.endDate.Value.AddYears(-1);
				changeDate.startDate = fromDate;
				changeDate.endDate = toDate;
			}
			else
			{
				// December year end: the window runs from January 1 of the year before the start
				// date's year to the end date one year back, so a start in March of year N and an
				// end on June 30 of year N give January 1 to June 30 of year N-1.
				changeDate.startDate = new DateTime(options.startDate.Value.Year - 1, 1, 1);
				changeDate.endDate = options.endDate.Value.AddYears(-1);
			}

			// The bounds are inclusive on both ends, like the other period filters.
			return allAccountsData.FindAll(entry => entry.entryDate >= changeDate.startDate.Value && entry.entryDate <= changeDate.endDate.Value);
		}


		//Method for setting Amount Totals for Consolidated Accounts
		[MethodImpl(MethodImplOptions.NoInlining)]
		private decimal setAmountTotalsConsolidated(ChartOfAccountsTable acct, List<ChartOfAccountsTable> acctGroupEntries, List<ReportPLComparativeTable> glEntries, ReportOptions options)
        {
			// Only the account and the entry list affect the result; the total comes entirely from
			// the consolidated range match, with no opening balance added.
			decimal sum = consolidateGLEntries(acct, glEntries);

			return sum;
        }

        //Method for consolidating amounts for Consolidated Accounts
        [MethodImpl(MethodImplOptions.NoInlining)]
		private decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportPLComparativeTable> accountEntries)
        {
            // Keeps entries whose acctRange contains this account's number and adds their amounts;
            // the cast to int drops any fractional part of the account number, and an empty match
            // gives 0.
            return accountEntries.FindAll(entry => entry.acctRange.Contains((int)coa.accountNumber)).Sum(entry => entry.amount);
        }

        //Method for consolidating Master Amounts for Consolidated Accounts
        [MethodImpl(MethodImplOptions.NoInlining)]
		private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, ReportOptions options)
		{
			decimal mtrSum;
			mtrSum = 0;
			List<ChartOfAccountsTable> groupedAccts;

			//loop through consolidateFrom
			groupedAccts = accounts.FindAll(acct => coa.accounts.Contains((long)acct.accountNumber));
			foreach (ChartOfAccountsTable gacct in groupedAccts)
			{
				mtrSum += getOpeningBalancesFromMaster(gacct.id, options.endDate.Value.Year, options.idDept);
				
			}
			return mtrSum;
		}



		//Method for setting Amount Totals for Standard Acounts
		[MethodImpl(MethodImplOptions.NoInlining)]
		private decimal glEntries(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries)
		{
			// Matches on the account id rather than the account number, and returns 0 when the
			// account has no entries in the list.
			decimal sum = acctEntries.FindAll(entry => entry.accountIndex == acct.id).Sum(entry => entry.amount);

			return sum;
		}

		//Method for setting Amount Totals for Statement of Achievement
		[MethodImpl(MethodImplOptions.NoInlining)]
		private decimal SetAmountTotals(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries, int year, long idDept)
		{
			decimal sum = glEntries(acct, acctEntries);

            // Beginning-inventory accounts get only their ledger entries; every other type also
            // gets the opening balance for the given year and department.
            if (acct.accountType != (int)chartOfAccounts.inventoryBegin) sum += getOpeningBalancesFromMaster(acct.id, year, idDept);

            return sum;
		}

		//Method for setting Amount Totals for Revenue and Expense Accounts
		[MethodImpl(MethodImplOptions.NoInlining)]
		private decimal setAmountTotals(ChartOfAccountsTable acct, List<ReportPLComparativeTable> acctEntries, ReportOptions options)
		{
			decimal sum = glEntries(acct, acctEntries);
			// Unlike SetAmountTotals, both beginning and ending inventory accounts are left
			// without an opening balance, and the year is taken from the report end date.
			if (acct.accountType != (int)chartOfAccounts.inventoryBegin && acct.accountType != (int)chartOfAccounts.inventoryEnd) sum += getOpeningBalancesFromMaster(acct.id, options.endDate.Value.Year, options.idDept);

			return sum;

		}

		//Method for setting Opening Balances
		[MethodImpl(MethodImplOptions.NoInlining)]
		private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
			//Query to get opening balance from GLMaster
			GLMasterTable glMaster = null;
			decimal totalOpeningBalance;
			totalOpeningBalance = 0;

            // Department 0 means all departments: with no departments set up, a single master row
            // is read; otherwise every matching row is summed, so rows of 100 and 50 give 150.
            if (idDept == 0)
            {
				if (depts.Count == 0)
				{
					glMaster = masterEntries.Find(entry => entry.idChartOfAccounts == idCoa && entry.beginningYear == year);
				}
				else
				{
					totalOpeningBalance = masterEntries.FindAll(entry => entry.idChartOfAccounts == idCoa && entry.beginningYear == year).Sum(entry => entry.openingBalance);
				}

            }
            else
            {
				// Department -1 also sums every department's rows. Any other id reads only that
				// department's row, and the result is 0 when no row matches.
				if (idDept == -1)
				{
					totalOpeningBalance = masterEntries.FindAll(entry => entry.idChartOfAccounts == idCoa && entry.beginningYear == year).Sum(entry => entry.openingBalance);
				}
				else
				{
					glMaster = masterEntries.Find(entry => entry.idChartOfAccounts == idCoa && entry.beginningYear == year && entry.idDepartment == idDept);
				}
			}

            // Only the single-row branches set glMaster; the summing branches have already stored
            // their total.
            if (glMaster != null) totalOpeningBalance = glMaster.openingBalance;

			return totalOpeningBalance;
		}

		//Method for setting entries for a specific account group
		[MethodImpl(MethodImplOptions.NoInlining)]
		private List<ReportPLComparativeTable> setEntriesForAcctGroup(ReportOptions options, int sign)
        {
            List<ReportPLComparativeTable> groupEntries = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable entry = null;
            DateTime effectiveDate = options.startDate.Value;

            
            // An account is included when it is already in effect on the report start date and
            // either has no inactive date or becomes inactive on or after that date.
            List<ChartOfAccountsTable> accounts = coas.FindAll(acct => acct.effectiveDate <= effectiveDate && ((acct.inactiveDate == null || acct.inactiveDate >= effectiveDate)));

            // Each period list is built once here and reused for every account in the loop.
            List<ReportPLComparativeTable> currPeriodEntries = setCurrPeriodEntries(options);
            List<ReportPLComparativeTable> priorYearCurrPeriodEntries = setPriorYearCurrPeriodEntries(options);
            List<ReportPLComparativeTable> ytdEntries = setYtdEntries(options);
            List<ReportPLComparativeTable> priorYtdEntries = setPriorYtdEntries(options);

            for (int i = 0; i < accounts.Count; i++)
            {
                entry = new ReportPLComparativeTable();
                // The three leading spaces indent the account name under its group heading.
                entry.accountName = "   " + accounts[i].accountName;
                entry.accountNumber = accounts[i].accountNumber;

                // A non-zero consolidate-through value makes this row a roll-up over a range of
                // accounts instead of a single account.
                if (accounts[i].accountConsolidateThru != 0)
                {
                    // sign multiplies every amount, so a caller can pass -1 to flip the sign of a
                    // whole group.
                    entry.currPeriodAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, currPeriodEntries, options);
                    entry.priorYearCurrAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, priorYearCurrPeriodEntries, options);
                    entry.ytdAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, ytdEntries, options);
                    entry.priorYtdAmt = sign * setAmountTotalsConsolidated(accounts[i], accounts, priorYtdEntries, options);

                    // Moves i to the last account the roll-up covers; the loop's i++ then steps
                    // past it, so those accounts do not get rows of their own.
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

                // Rows that are zero in all four periods are dropped. The difference and
                // percentage fields are not set here.
                if (entry.currPeriodAmt != 0 || entry.priorYearCurrAmt !=0 || entry.ytdAmt != 0 || entry.priorYtdAmt != 0) groupEntries.Add(entry);
            }

            return groupEntries;
        }

        //Method for getting index of next account to be processed
        [MethodImpl(MethodImplOptions.NoInlining)]
		private int setNextIndex(List<ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            int index;
            float accountNumber = 0;

            // When an account numbered exactly accountConsolidateThru exists, its index is
            // returned and the caller's increment moves past it.
            index = accounts.FindIndex(acct => acct.accountNumber == accountConsolidateThru);
            if (index == -1)
            {
                // Otherwise the first account in list order whose number is at least the target is
                // used. For example, a target of 4999 with accounts 4000, 4100 and 5000 finds 5000
                // at index 2.
                foreach (ChartOfAccountsTable acct in accounts)
                {
                    if (accountConsolidateThru <= acct.accountNumber)
                    {
                        accountNumber = acct.accountNumber;
                        break;
                    }
                }
                // The index minus one is returned so the caller's i++ lands on that account; in
                // the example that is 1. When no account matches, Count is returned, which ends
                // the caller's loop.
                index = accounts.FindIndex(acct => acct.accountNumber == accountNumber);
                if (index == -1) return accounts.Count();
                else return index - 1;
            }
            else return index;

        }

        //Method for setting the totals for the account group
        [MethodImpl(MethodImplOptions.NoInlining)]
		private List<ReportPLComparativeTable> setGroupTotals(List<ReportPLComparativeTable> currentGroupEntries, int groupIndex)
        {
            ReportPLComparativeTable headerEntry = new ReportPLComparativeTable();
            ReportPLComparativeTable seperatorEntry = new ReportPLComparativeTable();
            // The separator row shows "|" in each amount column and leaves the name blank.
            seperatorEntry.currPeriodAmtStr = "|";
            seperatorEntry.priorYearCurrAmtStr = "|";
            seperatorEntry.currDiffAmtStr = "|";
            seperatorEntry.ytdAmtStr = "|";
            seperatorEntry.priorYtdAmtStr = "|";
            seperatorEntry.priorYtdDiffAmtStr = "|";

            List<ReportPLComparativeTable> tempEntries;
            tempEntries = new List<ReportPLComparativeTable>();

            ReportPLComparativeTable dummyEntry;
            dummyEntry = new ReportPLComparativeTable();
            // gcoas[groupIndex] throws if the index is out of range. The "dummy" type marks the
            // heading row.
            dummyEntry.accountName = gcoas[groupIndex].headerName;
            dummyEntry.accountType = "dummy"; //Force a repeat of the text

            tempEntries.Add(dummyEntry);
            // headerEntry is a blank row; the same instance is added again after the total, so the
            // group is framed by empty lines.
            tempEntries.Add(headerEntry);
            tempEntries.AddRange(currentGroupEntries);
            tempEntries.Add(seperatorEntry);

            ReportPLComparativeTable totalEntry = new ReportPLComparativeTable();
            totalEntry.accountName = gcoas[groupIndex].totalName;
            // Each total is the sum of that column over the group's detail rows, formatted the
            // same way as a single amount.
            totalEntry.currPeriodAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.currPeriodAmt));
            totalEntry.priorYearCurrAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.priorYearCurrAmt));
            totalEntry.currDiffAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.currDiffAmt));
            totalEntry.priorYtdAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.priorYtdAmt));
            totalEntry.priorYtdDiffAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.priorYtdDiffAmt));
            totalEntry.ytdAmtStr = formatAmount(currentGroupEntries.Sum(entry => entry.ytdAmt));


            // Percentage totals are filled in only when the setup flag creditFirstByDefault is on;
            // otherwise those cells stay empty.
            if (glSetUp.creditFirstByDefault)
            {
                totalEntry.currPeriodPerStr = formatPercentage(currentGroupEntries.Sum(entry => entry.currPeriodPer));
                totalEntry.priorYearCurrPerStr = formatPercentage(currentGroupEntries.Sum(entry => entry.priorYearCurrPer));
                totalEntry.ytdPerStr = formatPercentage(currentGroupEntries.Sum(entry => entry.ytdPer));
                totalEntry.priorYtdPerStr = formatPercentage(currentGroupEntries.Sum(entry => entry.priorYtdPer));
            }

            // The finished order is heading, blank, detail rows, separator, total, blank.
            tempEntries.Add(totalEntry);
            tempEntries.Add(headerEntry);
            return tempEntries;
        }
    }
}
