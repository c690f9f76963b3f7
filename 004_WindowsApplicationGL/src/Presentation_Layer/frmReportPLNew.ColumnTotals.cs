/*
 * Builds the profit-and-loss report's group rows and their derived figures. calculateColumnTotals
 * fills the shared group lists (sales or income, cost of sales, operating expense, other income,
 * other expenses, provision for tax). For each group it points the options at that group's account
 * range in gcoas and calls setDataForCurrentGroup, and it splices beginning and ending inventory
 * rows into cost of sales. calculateColumnPercentageTotals then reads those lists to set each
 * row's percent, so it must run after them. setCurrentGroup wraps one group's rows with header,
 * spacer, total and blank rows, and setGrossProfitTotals derives the gross profit row from the
 * same two lists.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using eus4fsUra60Dryv9b2;
using WindowsApplication_GL.Business_Layer;

using System.Drawing.Design;
using System.Data;

namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmReportPLNew : Form
	{
		/// <summary>
		/// Returns two rows: index 0 is beginning inventory and index 1 is ending inventory, each
		/// with a period (fromTo) total and a year-to-date total. dbamount, the inventory account's
		/// opening balance, seeds the beginning row and is subtracted from the ending row's sums.
		/// </summary>
		List<ReportPLTable> setInventory2(ReportOptions options)
		{
			List<ReportPLTable> inventoryEntries = new List<ReportPLTable>();
			List<ReportPLTable> entriesYTD = new List<ReportPLTable>();
			List<ReportPLTable> entriesYTDAsOf = new List<ReportPLTable>();
			DateTime inventoryStartDate;
			DateTime inventoryEndDate;
			DateTime endingInventoryStartDate;
			ReportPLTable endingInventory;
			int addResult = (int)chartOfAccounts.inventory;
			int inventoryBegin = (int)chartOfAccounts.inventoryBegin;
			int inventoryEnd = (int)chartOfAccounts.inventoryEnd;

			ChartOfAccountsTable inventoryInfo = glc.populateCOAbyAcctType(addResult);
			ChartOfAccountsTable inventoryBeginInfo = glc.populateCOAbyAcctType(inventoryBegin);
			ChartOfAccountsTable inventoryEndInfo = glc.populateCOAbyAcctType(inventoryEnd);
			List<ReportPLTable> inventoryEntryList = null;
			if (inventoryEntriesYTD != null)
				inventoryEntryList = inventoryEntriesYTD.FindAll(delegate(ReportPLTable inventoryEntry)
			   {
				   return inventoryEntry.idCOA == inventoryInfo.id;
			   });
			ReportPLTable currentEntry = new ReportPLTable();
			// Opening balance of the inventory account. It is the whole beginning total when the
			// period starts on the first day of the tested month, and it is always the beginning
			// row's year-to-date total.
			decimal dbamount = getOpeningBalancesFromMaster(inventoryInfo.id);
			currentEntry.accountName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99284) + inventoryBeginInfo.accountName;
			currentEntry.accountNumber = inventoryBeginInfo.accountNumber;
			// In this branch the month tested as the year's first is January (1). In the other
			// branch businessYearEnd is parsed as a month number and the month after it is tested.
			if (glSetUp.businessYearEnd.Equals(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99298)))
			{
				// A start on day 1 of that month takes the opening balance alone. Any other day of
				// it adds the period's entries with credits negated. A start in any other month
				// adds the period's debits instead.
				if (options.startDate.Value.Month == 1)
				{
					if (options.startDate.Value.Day == 1)
						currentEntry.fromToAccountTotal = dbamount;
					else
					{
						inventoryStartDate = options.startDate.Value;
						inventoryEndDate = options.endDate.Value;
						// Both date bounds are inclusive. options.startDate and endDate must have
						// values, or .Value throws InvalidOperationException.
						List<ReportPLTable> currentEntries = inventoryEntriesYTD.FindAll(delegate(ReportPLTable entry)
						  {
							  return entry.idCOA == inventoryInfo.id && entry.entryDate >= inventoryStartDate && entry.entryDate <= inventoryEndDate;
						  });
						// Each entry contributes -creditAmount; e.g. credits 40 and 10 with
						// dbamount 500 give -50 + 500 = 450.
						currentEntry.fromToAccountTotal = currentEntries.Sum(p => (-p.creditAmount)) + dbamount;
					}
					
				}
				else
				{
					inventoryStartDate = options.startDate.Value;
					inventoryEndDate = options.endDate.Value;
					List<ReportPLTable> currentEntries = inventoryEntriesYTD.FindAll(delegate(ReportPLTable entry)
					{ return entry.idCOA == inventoryInfo.id &&
						entry.entryDate >= inventoryStartDate && entry.entryDate <= inventoryEndDate; });
					currentEntry.fromToAccountTotal = currentEntries.Sum(p => p.debitAmount) + dbamount;

				}
			}
			else
			{
				// A non-numeric businessYearEnd makes int.Parse throw FormatException; e.g. 6
				// makes month 7 the month tested below.
				int startMonth = int.Parse(glSetUp.businessYearEnd);

				if (options.startDate.Value.Month == startMonth+1)
				{ 
					if (options.startDate.Value.Day == 1)
						currentEntry.fromToAccountTotal = dbamount;
					else
					{
						inventoryStartDate = options.startDate.Value;
						inventoryEndDate = options.endDate.Value;
						List<ReportPLTable> currentEntries = inventoryEntriesYTD.FindAll(delegate(ReportPLTable entry)
						{ return entry.idCOA == inventoryInfo.id &&
							entry.entryDate >= inventoryStartDate && entry.entryDate <= inventoryEndDate; });
						currentEntry.fromToAccountTotal = currentEntries.Sum(p => (-p.creditAmount)) + dbamount;
					}
				}
				else
				{
					inventoryStartDate = options.startDate.Value;
					inventoryEndDate = options.endDate.Value;
					List<ReportPLTable> currentEntries = inventoryEntriesYTD.FindAll(delegate(ReportPLTable entry)
					{ return entry.idCOA == inventoryInfo.id &&
						entry.entryDate >= inventoryStartDate && entry.entryDate <= inventoryEndDate; });
					// Debit-only sum as in the January branch; e.g. debits 200 and 300 with
					// dbamount 500 give 1000.
					currentEntry.fromToAccountTotal = currentEntries.Sum(p => p.debitAmount) + dbamount;

				}
				
			}
			
			currentEntry.fromToAccountTotalStr = formatAmount(currentEntry.fromToAccountTotal);
			currentEntry.ytdAccountTotal = dbamount;
			currentEntry.ytdAccountTotalStr = formatAmount(currentEntry.ytdAccountTotal);
			inventoryEntries.Add(currentEntry);

			endingInventory = new ReportPLTable();
			endingInventory.accountName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99306) + inventoryEndInfo.accountName;
			endingInventory.accountNumber = inventoryEndInfo.accountNumber;
			if (glSetUp.businessYearEnd.Equals(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99320)))
			{
				
				endingInventoryStartDate = options.startDate.Value;

				// Period entries of the ending inventory account, searched in acctEntriesYTDAsOf
				// between the report start and end dates, both inclusive.
				entriesYTD = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable entry)
				{
					return entry.idCOA == inventoryEndInfo.id &&
						entry.entryDate >= endingInventoryStartDate && entry.entryDate <= options.endDate;
				});

				endingInventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);
				// Year-to-date entries are bounded only by the end date, so every earlier entry of
				// that account in acctEntriesYTDAsOf counts.
				entriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable entry)
				{
					return entry.idCOA == inventoryEndInfo.id &&
						entry.entryDate <= options.endDate;
				});
				
			}
			else
			{
				endingInventoryStartDate = options.startDate.Value;

				entriesYTD = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable entry)
				{
					return entry.idCOA == inventoryEndInfo.id &&
						entry.entryDate >= endingInventoryStartDate && entry.entryDate <= options.endDate;
				});
				int endMonth = int.Parse(glSetUp.businessYearEnd);
			 
				DateTime newStartDate = GetStartOfFinancialYear(options.startDate.Value, endMonth % 12 + 1);
				endingInventoryStartDate = newStartDate;
				entriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable entry)
				{
					return entry.idCOA == inventoryEndInfo.id &&
						entry.entryDate <= options.endDate;
				});
			}
			
			// debitAmount - (-creditAmount) adds debit and credit per entry, then the opening
			// balance is subtracted; e.g. entries (300, 0) and (0, 50) with dbamount 100 give 350
			// - 100 = 250.
			endingInventory.fromToAccountTotal = (decimal)1 * (entriesYTD.Sum(entry => entry.debitAmount - (-entry.creditAmount)) - dbamount);
			endingInventory.fromToAccountTotalStr = formatAmount(endingInventory.fromToAccountTotal);
			endingInventory.ytdAccountTotal = (decimal)1 * (entriesYTDAsOf.Sum(entry => entry.debitAmount - (-entry.creditAmount)) - dbamount);
			endingInventory.ytdAccountTotalStr = formatAmount(endingInventory.ytdAccountTotal);
			inventoryEntries.Add(endingInventory);

			return inventoryEntries;
		}

		/// <summary>
		/// options is changed in place. Each group copies its start and end account numbers from
		/// gcoas entries 6 through 11 before setDataForCurrentGroup reads them, so on return
		/// options holds the range of gcoas[11]. The income groups (6 and 9) pass -1 and the others
		/// pass 1.
		/// </summary>
		void calculateColumnTotals(ReportOptions options)
		{
			options.startAccountNumber = gcoas[6].headerAccount;
			options.endAccountNumber = gcoas[6].totalAccount;
			salesOrIncome = setDataForCurrentGroup(options, -1);

			options.startAccountNumber = gcoas[7].headerAccount;
			options.endAccountNumber = gcoas[7].totalAccount;
			costOfSales = setDataForCurrentGroup(options, 1);

			if (glSetUp.printInventoryPL)
			{
				if (inventorySetup)
				{
					// setInventory must return at least two rows, since index 0 and 1 are read
					// below.
					List<ReportPLTable> inventoryEntries = setInventory(options);

					int beginningID = (int)chartOfAccounts.inventoryBegin;
					int endingID = (int)chartOfAccounts.inventoryEnd;

					ChartOfAccountsTable endInventory = glc.populateCOAbyAcctType(endingID);
					ChartOfAccountsTable begInventory = glc.populateCOAbyAcctType(beginningID);
					// Rows of the beginning and ending inventory accounts are removed so the rows
					// from setInventory take their place.
					if (endInventory != null)
						costOfSales.RemoveAll(entry => entry.idCOA == endInventory.id);
					if (begInventory != null)
						costOfSales.RemoveAll(entry => entry.idCOA == begInventory.id);

					// The beginning row is inserted, then the list is sorted by account number.
					// OrderBy is stable, so that row stays ahead of rows with an equal number. The
					// ending row is added after sorting, so it is always last.
					costOfSales.Insert(0, inventoryEntries[0]);
					costOfSales = costOfSales.OrderBy(entry => entry.accountNumber).ToList();
					costOfSales.Add(inventoryEntries[1]);
				}
			}
			else
			{
				// Without inventory printing, only the beginning inventory account's rows are
				// dropped; ending inventory rows stay in cost of sales.
				int beginningID = (int)chartOfAccounts.inventoryBegin;

				ChartOfAccountsTable begInventory = glc.populateCOAbyAcctType(beginningID);
				if (begInventory != null)
					costOfSales.RemoveAll(entry => entry.idCOA == begInventory.id);

			}
			
			options.startAccountNumber = gcoas[8].headerAccount;
			options.endAccountNumber = gcoas[8].totalAccount;
			operatingExpense = setDataForCurrentGroup(options, 1);

			options.startAccountNumber = gcoas[9].headerAccount;
			options.endAccountNumber = gcoas[9].totalAccount;
			otherIncome = setDataForCurrentGroup(options, -1);

			options.startAccountNumber = gcoas[10].headerAccount;
			options.endAccountNumber = gcoas[10].totalAccount;
			otherExpenses = setDataForCurrentGroup(options, 1);

			options.startAccountNumber = gcoas[11].headerAccount;
			options.endAccountNumber = gcoas[11].totalAccount;
			provisionForTax = setDataForCurrentGroup(options, 1);
		}
		/// <summary>
		/// Picks one base per column for every percentage: sales alone, or with useGrossPercentage
		/// sales minus cost of sales (e.g. 1000 - 600 = 400). It reads the lists filled by
		/// calculateColumnTotals, so it must run after it.
		/// </summary>
		void calculateColumnPercentageTotals()
		{
			decimal fromToWholeAmount = 0;
			decimal ytdWholeAmount = 0;
			if (glSetUp.useGrossPercentage)
			{
				fromToWholeAmount = salesOrIncome.Sum(entry => entry.fromToAccountTotal)
					- costOfSales.Sum(entry => entry.fromToAccountTotal);
				ytdWholeAmount = salesOrIncome.Sum(entry => entry.ytdAccountTotal)
					- costOfSales.Sum(entry => entry.ytdAccountTotal);

			}
			else
			{
				fromToWholeAmount = salesOrIncome.Sum(entry => entry.fromToAccountTotal);
				ytdWholeAmount = salesOrIncome.Sum(entry => entry.ytdAccountTotal);
			}
			setPercentageTotals(salesOrIncome, fromToWholeAmount, ytdWholeAmount);
			setPercentageTotals(costOfSales, fromToWholeAmount, ytdWholeAmount);
			setPercentageTotals(operatingExpense, fromToWholeAmount, ytdWholeAmount);
			setPercentageTotals(otherIncome, fromToWholeAmount, ytdWholeAmount);
			setPercentageTotals(otherExpenses, fromToWholeAmount, ytdWholeAmount);
			setPercentageTotals(provisionForTax, fromToWholeAmount, ytdWholeAmount);
		}
		/// <summary>
		/// With truncateCentsOnBalanceSheet each percent is rounded to a whole number by
		/// Math.Round's default to-even rule, so 12.5 becomes 12 and 13.5 becomes 14. An empty list
		/// changes nothing.
		/// </summary>
		void setPercentageTotals(List<ReportPLTable> currentEntries,
			decimal fromToWholeAmount, decimal ytdWholeAmount)
		{
			foreach (ReportPLTable entry in currentEntries)
			{
				entry.fromToPercent = calculatePercentage(entry.fromToAccountTotal, fromToWholeAmount);
				if (glSetUp.truncateCentsOnBalanceSheet)
					entry.fromToPercent = Math.Round(entry.fromToPercent, 0);
				entry.ytdPercent = calculatePercentage(entry.ytdAccountTotal, ytdWholeAmount);
				if (glSetUp.truncateCentsOnBalanceSheet)
					entry.ytdPercent = Math.Round(entry.ytdPercent, 0);
				entry.fromToPercentStr = formatPercentage(entry.fromToPercent);
				entry.ytdPercentStr = formatPercentage(entry.ytdPercent);
			}
		}

		/// <summary>
		/// Returns one group's block in this order: header, the group's entries, a spacer row, the
		/// total row and a blank row.
		/// </summary>
		List<ReportPLTable> setCurrentGroup(List<ReportPLTable> currentGroupEntries,int groupIndex)
		{
			ReportPLTable previousSpace= new ReportPLTable();
			previousSpace.accountType = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99328);

			ReportPLTable previousSpace2= new ReportPLTable();

			ReportPLTable newSpace = new ReportPLTable();
			newSpace.fromToAccountTotalStr = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99336);
			newSpace.ytdAccountTotalStr = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99376);

			List<ReportPLTable> currrentGroupReport = new List<ReportPLTable>();
			ReportPLTable newHeader = new ReportPLTable();
			// groupIndex selects the gcoas entry that supplies the header and total names. The
			// header account number is shown only with includeAccountNumbers.
			newHeader.accountName = gcoas[groupIndex].headerName;
			if (includeAccountNumbers)
			{
				newHeader.accountNumberString = gcoas[groupIndex].headerAccount.ToString();
			}
			newHeader.accountType = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99416);

			currrentGroupReport.Add(newHeader);
			currrentGroupReport.AddRange(currentGroupEntries);
			currrentGroupReport.Add(newSpace);

			ReportPLTable newTotal = new ReportPLTable();
			newTotal.accountName = gcoas[groupIndex].totalName;
			newTotal.fromToAccountTotal = currentGroupEntries.Sum(p => p.fromToAccountTotal);
			newTotal.ytdAccountTotal = currentGroupEntries.Sum(p => p.ytdAccountTotal);
			// Percents are summed, not recomputed, so the total equals the sum of its rows'
			// already rounded percents. Their text is filled only under creditFirstByDefault.
			newTotal.fromToPercent = currentGroupEntries.Sum(p => p.fromToPercent);
			newTotal.ytdPercent = currentGroupEntries.Sum(p => p.ytdPercent);
			newTotal.fromToAccountTotalStr = formatAmount(newTotal.fromToAccountTotal);
			newTotal.ytdAccountTotalStr = formatAmount(newTotal.ytdAccountTotal);
			if (glSetUp.creditFirstByDefault)
			{
				newTotal.fromToPercentStr = formatPercentage(newTotal.fromToPercent);
				newTotal.ytdPercentStr = formatPercentage(newTotal.ytdPercent);
			}
			currrentGroupReport.Add(newTotal);
			currrentGroupReport.Add(previousSpace2);

			return currrentGroupReport;
		}
		/// <summary>
		/// Gross profit is sales or income minus cost of sales for both columns; e.g. 1000 and 600
		/// give 400. It reads the shared lists, so calculateColumnTotals must run first, and
		/// calculateColumnPercentageTotals too for the percents.
		/// </summary>
		ReportPLTable setGrossProfitTotals()
		{
			ReportPLTable newTotal = new ReportPLTable();
			newTotal.accountName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99422) + glSetUp.PLSGrossProfit;
			newTotal.accountType = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99436);
			newTotal.fromToAccountTotal = salesOrIncome.Sum(p => p.fromToAccountTotal) - costOfSales.Sum(p => p.fromToAccountTotal);
			newTotal.ytdAccountTotal = salesOrIncome.Sum(p => p.ytdAccountTotal) - costOfSales.Sum(p => p.ytdAccountTotal);
			newTotal.fromToAccountTotalStr = formatAmount(newTotal.fromToAccountTotal);
			newTotal.ytdAccountTotalStr = formatAmount(newTotal.ytdAccountTotal);
			if (glSetUp.creditFirstByDefault)
			{
				// The percent is the difference of the summed row percents, set only when
				// creditFirstByDefault is on.
				newTotal.fromToPercent = salesOrIncome.Sum(p => p.fromToPercent) - costOfSales.Sum(p => p.fromToPercent);
				newTotal.ytdPercent = salesOrIncome.Sum(p => p.ytdPercent) - costOfSales.Sum(p => p.ytdPercent);
				newTotal.fromToPercentStr = formatPercentage(newTotal.fromToPercent);
				newTotal.ytdPercentStr = formatPercentage(newTotal.ytdPercent);
			}
			
			// pageOptions is set only when pageBreakAfterGrossProfitPL is on; otherwise it keeps
			// the row's default.
			if(glSetUp.pageBreakAfterGrossProfitPL)
				newTotal.pageOptions = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(99442);
			return newTotal;
		}
	}
}
