/*
 * Builds the rows of a profit-and-loss report and shows it in a print preview. The
 * GetAllAccountEntries variants query the GL layer (glc) for entries in the chosen period and in
 * the year to date, and for GL master rows and optional inventory entries. They filter these by
 * department and store them in form fields. setDataForCurrentGroup then reads those fields to
 * build one signed, formatted row per account or consolidated run, using setNextIndex to skip
 * folded accounts, so a loader must run before it. formatAmount and formatPercentage turn totals
 * into text, and createTheReport binds the finished rows to a C1Report definition shown in a
 * maximized CoolPrintPreviewDialog.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.C1Pdf;
using C1.C1Report;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>
	/// UI form for generating a PL report.
	/// </summary>
	public partial class frmReportPLNew : Form
    {
        /// <summary>
        /// Set up the temporary group for one sign of the group.
        /// </summary>
        /// <param name="options">Report options chosen by user</param>
        /// <param name="sign">Sign of the group (+1 or -1)</param>
        /// <returns>Data for this group in the PL report</returns>
        List<ReportPLTable> setDataForCurrentGroup(ReportOptions options, int sign)
        {
            List<ReportPLTable> newAccts = new List<ReportPLTable>();
            ReportPLTable newAcct = null;

            // Selects the chart accounts inside the inclusive number range of the options, keeping
            // their order in coas; the loop index and setNextIndex both work on positions in this
            // filtered list, not in coas.
            List <ChartOfAccountsTable> accounts = coas.FindAll(delegate(ChartOfAccountsTable coa)
            {
                return (coa.accountNumber >= options.startAccountNumber &&
                        coa.accountNumber <= options.endAccountNumber);
            });

            // The body can move i forward when an account consolidates a run of later accounts, so
            // the loop skips the folded rows; the list itself never changes during the loop.
            for (int i = 0; i < accounts.Count(); i++)
            {
                newAcct = new ReportPLTable();
                newAcct.accountNumber = accounts[i].accountNumber;
                newAcct.idCOA = accounts[i].id;

                // A page-break flag is set only when page breaks are configured and this account
                // number is in pageBreakAcctNumbers; other rows keep the default pageOptions.
                if (glSetUp.pageBreakAfterAccounts != string.Empty)
                {
                    var containedInAcctToBreakAfter = pageBreakAcctNumbers.Contains(newAcct.accountNumber);

                    if (containedInAcctToBreakAfter) newAcct.pageOptions = PageBreakEx.CheckThisOption;
                }


                // With account numbers shown, the number column carries a four-space indent and
                // the name has none; without them, the name itself takes an eight-space indent so
                // it still lines up under group headings.
                if (includeAccountNumbers)
                {
                    newAcct.accountNumberString = "    " + newAcct.accountNumber.ToString();
                    newAcct.accountName = accounts[i].accountName;
                }
                else
                {
                    newAcct.accountName = "        " +
                        accounts[i].accountName;
                }

                //From-To columns computed
                if (accounts[i].accountConsolidateThru != 0f)
                {
                    // A nonzero accountConsolidateThru makes this row stand for a run of accounts,
                    // so both totals come from the consolidated helpers over the filtered list;
                    // multiplying by sign (-1) lets a group be reported with its balances turned
                    // around.
                    newAcct.fromToAccountTotal = sign *
                        fromToColumnConsolidated(accounts[i], accounts, acctEntriesFromTo, options);
                    newAcct.ytdAccountTotal = sign *
                        ytdColumnConsolidated(accounts[i], accounts, acctEntriesYTDAsOf, options);
                    // i becomes the index of the last account folded into this row, and the loop's
                    // i++ then moves to the first account after the run; for numbers 4000, 4010,
                    // 4020, 4100 with thru 4020, i becomes 2 and the next row starts at 4100.
                    i = setNextIndex(accounts, accounts[i].accountConsolidateThru);
                }
                else
                {
                    // A plain account takes only its own totals from the period and year-to-date
                    // entry lists, again multiplied by sign.
                    newAcct.fromToAccountTotal = sign *
                        fromToColumn(accounts[i], acctEntriesFromTo);
                    newAcct.ytdAccountTotal = sign *
                        ytdColumn(accounts[i], acctEntriesYTDAsOf);
                }


                // Both totals are formatted now so the report binds ready text; with special
                // symbols -1234 becomes "(1,234)", otherwise "-1,234".
                newAcct.fromToAccountTotalStr = formatAmount(newAcct.fromToAccountTotal);
                newAcct.ytdAccountTotalStr = formatAmount(newAcct.ytdAccountTotal);

                // Rows where both totals are zero are dropped, so an account with no activity in
                // either column never prints, even when it was a consolidated run.
                if (newAcct.fromToAccountTotal != 0m || newAcct.ytdAccountTotal != 0) newAccts.Add(newAcct);
            }

            return newAccts;
        }

        /// <summary>
        /// Set next index for consolidated accounts.
        /// </summary>
        /// <param name="accounts">Data source for these accounts</param>
        /// <param name="accountConsolidateThru">Account no. to consolidate thru</param>
        /// <returns>Index account numbers</returns>
        int setNextIndex(List <ChartOfAccountsTable> accounts, float accountConsolidateThru)
        {
            float accountNumber = 0f;
            // Finds the first account whose number is at or above the consolidate-thru number.
            // For sorted accounts, that is the last account folded into the consolidated total
            // when its number equals the consolidate-thru number; otherwise it is the one before.
            int index = accounts.FindIndex(delegate(ChartOfAccountsTable coa)
            {
                return coa.accountNumber >= accountConsolidateThru;
            });

            // No account reaches the consolidate-thru number, so the second search also fails and
            // Count is returned; the caller's i++ then moves past the end and its loop stops.
            if (index == -1)
            {
                foreach (ChartOfAccountsTable coa in accounts)
                {
                    if (accountConsolidateThru > coa.accountNumber) continue;
                    else
                    {
                        accountNumber = coa.accountNumber;
                        break;
                    }
                }

                index = accounts.FindIndex(delegate(ChartOfAccountsTable coa)
                {
                    return coa.accountNumber > accountConsolidateThru;
                });

                if (index == -1) return accounts.Count();
                else return index - 1;
            }
            // An account above the thru number is not part of the run, so the one before it is the
            // last folded account; for 4000, 4010, 4100 with thru 4050 the search finds 4100 at
            // index 2 and returns 1.
            if (accounts[index].accountNumber > accountConsolidateThru) return index - 1;
            return index;
        }

        /// <summary>
        /// Get opening balances from GL master.
        /// </summary>
        /// <returns>Amount</returns>
        decimal getOpeningBalancesFromMaster(long idCoa)
        {
            decimal amount = 0m;

            // Adds the opening balances of every master row for this chart account; with no
            // matching rows Sum returns 0. Any department filtering already applied to
            // masterEntries limits which rows count.
            amount = masterEntries.FindAll(delegate(GLMasterTable master)
            {
                return master.idChartOfAccounts == idCoa;
            }).Sum(m => m.openingBalance);

            return amount;
        }

        /// <summary>
        /// Method to get start of financial year for year end other than 12-31.
        /// </summary>
        /// <param name="date">Current date</param>
        /// <param name="startMonthOfFinancialYear">Month integer representing start of financial year</param>
        /// <returns>Datetime representing start of year</returns>
        public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear)
        {
            // Months outside 1 to 12 are rejected before the DateTime constructor is reached.
            if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
                throw new ArgumentException("Invalid month value.", "startMonthOfFinancialYear");

            DateTime startofFinancialyear = new DateTime(date.Year, startMonthOfFinancialYear, 1);

            // If the date falls before the start month, the financial year began in the previous
            // calendar year; for 2023-03-15 with start month 7, the result is 2022-07-01, while
            // 2023-08-02 gives 2023-07-01.
            if (date.Month < startMonthOfFinancialYear)
            {
                startofFinancialyear = startofFinancialyear.AddYears(-1);
            }
            return startofFinancialyear;
        }
        /// <summary>
        /// Loads the period entries, GL master rows, year-to-date entries and optional inventory
        /// entries for the PL account range, then filters them by department. idDept 0 keeps all
        /// rows, -1 keeps rows for Globals.alldept, -2 also fills the ALL lists, and any other
        /// value keeps one department.
        /// </summary>
        void GetAllAccountEntries1(ReportOptions options)
        {
            // A fresh options object is used because its startDate is rewritten below for the
            // year-to-date queries; the caller's options stay unchanged.
            ReportOptions accountOptions = new ReportOptions();

            // The account range runs from the header account of the first summary group to the
            // total account of the last, so one query covers every PL account.
            accountOptions.startAccountNumber = gcoas[(int)PL.PL_SUMMARYA_BEGIN].headerAccount;
            accountOptions.endAccountNumber = gcoas[(int)PL.PL_SUMMARYB_END].totalAccount;
            accountOptions.idDept = options.idDept;
            accountOptions.startDate = options.startDate;
            accountOptions.endDate = options.endDate;
            acctEntriesFromTo = glc.populatePLTable(accountOptions);
            // The master rows are read for the year of the period start date, before startDate is
            // rewritten for the year-to-date range.
            masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);

            // For idDept -2 a second copy of the period entries and master rows is kept with only
            // the Globals.alldept rows, separate from the unfiltered main lists.
            if (options.idDept == -2)
            {
                acctEntriesFromToALL = glc.populatePLTable(accountOptions);
                acctEntriesFromToALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                masterEntriesALL = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
                masterEntriesALL.RemoveAll(master => master.idDepartment != Globals.alldept);
            }

            // Year to date runs from January 1 of the end date's year when the business year ends
            // on December 31, and otherwise from the financial-year start found for the end date.
            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                accountOptions.startDate = new DateTime(accountOptions.endDate.Value.Year, 1, 1);

                if (options.idDept == -2)
                {
                    // With idDept -2 the year-to-date rows go only to the ALL list, and
                    // acctEntriesYTDAsOf keeps whatever it held before.
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesYTDAsOfALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                }
                else acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            else
            {
                //month value for bus year end
                int monthForBusEnd = int.Parse(glSetUp.businessYearEnd);
                // businessYearEnd holds the month the year ends, so the next month starts it; "6"
                // gives 6 % 12 + 1 = 7 (July) and "12" gives 1. int.Parse throws if the setting is
                // not a number.
                var start = GetStartOfFinancialYear(accountOptions.endDate.Value, monthForBusEnd % 12 + 1);

                accountOptions.startDate = start;
                if (options.idDept == -2)
                {
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesYTDAsOfALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                }
                else acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }

            // The inventory account is the chart account of type 8; its query reuses
            // accountOptions, so it covers the year-to-date dates already set above.
            if (glSetUp.printInventoryPL)
            {
                int idCoaType = 8;

                ChartOfAccountsTable coa = glc.populateCOAbyAcctType(idCoaType);

                if (coa != null)
                {
                    accountOptions.startAccountNumber = coa.accountNumber;
                    accountOptions.endAccountNumber = coa.accountNumber;

                    inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                }
            }

            // Department filtering comes last so every list fetched above is filtered the same
            // way; accountOptions.idDept still equals options.idDept.
            if (accountOptions.idDept == 0)
            {
                // No filter for departments
            }
            else if (accountOptions.idDept == -1)
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(pl => pl.idDept == Globals.alldept);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(pl => pl.idDept == Globals.alldept);
                masterEntries = masterEntries.FindAll(master => master.idDepartment == Globals.alldept);
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD = inventoryEntriesYTD.FindAll(pl => pl.idDept == Globals.alldept);
            }
            else if (accountOptions.idDept == -2)
            {
                // For idDept -2 only the inventory rows are cut here, keeping those with no
                // department (Globals.deptNone); the other lists were narrowed when they were
                // fetched.
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD.RemoveAll(pl => pl.idDept != Globals.deptNone);
            }
            else
            {
                // Single department
                acctEntriesFromTo = acctEntriesFromTo.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
                masterEntries = masterEntries.FindAll(delegate(GLMasterTable master) {
                    return master.idDepartment == accountOptions.idDept;
                });
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD = inventoryEntriesYTD.FindAll(delegate(ReportPLTable pl) {
                        return pl.idDept == accountOptions.idDept;
                    });
            }
        }
        /// <summary>
        /// Works like GetAllAccountEntries1, except that master rows are read only after the
        /// year-to-date start is set, so they come from the financial-year start's year. With
        /// idDept -2 the master and inventory rows also go only to their ALL lists.
        /// </summary>
        void GetAllAccountEntries3(ReportOptions options)
        {
            ReportOptions accountOptions = new ReportOptions();

            accountOptions.startAccountNumber = gcoas[(int)PL.PL_SUMMARYA_BEGIN].headerAccount;
            accountOptions.endAccountNumber = gcoas[(int)PL.PL_SUMMARYB_END].totalAccount;
            accountOptions.idDept = options.idDept;
            accountOptions.startDate = options.startDate;
            accountOptions.endDate = options.endDate;
            acctEntriesFromTo = glc.populatePLTable(accountOptions);
            
            if (options.idDept == -2)
            {
                acctEntriesFromToALL = glc.populatePLTable(accountOptions);
                acctEntriesFromToALL.RemoveAll(pl => pl.idDept != Globals.alldept);
            }

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                accountOptions.startDate = new DateTime(accountOptions.endDate.Value.Year, 1, 1);

                if (options.idDept == -2)
                {
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesYTDAsOfALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                }
                else acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
            }
            else
            {
                int monthForBusEnd = int.Parse(glSetUp.businessYearEnd);
                var start = GetStartOfFinancialYear(accountOptions.endDate.Value, monthForBusEnd % 12 + 1);

                accountOptions.startDate = start;

                if (options.idDept == -2)
                {
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesYTDAsOfALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                }
                else
                {
                    acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);
                }
            }
            
            // Here accountOptions.startDate is already the year-to-date start, so for a business
            // year starting in July and an end date of 2023-03-31 the master rows are read for
            // 2022.
            if (options.idDept == -2)
            {
                masterEntriesALL = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
                masterEntriesALL.RemoveAll(master => master.idDepartment != Globals.alldept);
            }
            else masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
            
            if (glSetUp.printInventoryPL)
            {
                int idCoaType = 8;

                ChartOfAccountsTable coa = glc.populateCOAbyAcctType(idCoaType);

                if (coa != null)
                {
                    accountOptions.startAccountNumber = coa.accountNumber;
                    accountOptions.endAccountNumber = coa.accountNumber;
                    // With idDept -2 the inventory rows are kept in inventoryEntriesYTDALL with
                    // only Globals.alldept rows, leaving inventoryEntriesYTD as it was.
                    if (options.idDept == -2)
                    {
                        inventoryEntriesYTDALL = glc.populatePLTable(accountOptions);
                        inventoryEntriesYTDALL.RemoveAll(pl => pl.idDept != Globals.alldept);
                    }
                    else inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                }
            }

            if (accountOptions.idDept == 0)
            {
                // No filter for departments
            }
            else if (accountOptions.idDept == -1)
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(pl => pl.idDept == Globals.alldept);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(pl => pl.idDept == Globals.alldept);
                masterEntries = masterEntries.FindAll(master => master.idDepartment == Globals.alldept);
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD = inventoryEntriesYTD.FindAll(pl => pl.idDept == Globals.alldept);
            }
            else if (accountOptions.idDept == -2)
            {
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD.RemoveAll(pl => pl.idDept != Globals.deptNone);
            }
            else
            {
                // Single department
                acctEntriesFromTo = acctEntriesFromTo.FindAll(delegate(ReportPLTable pl)
                {
                    return pl.idDept == accountOptions.idDept;
                });
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
                masterEntries = masterEntries.FindAll(delegate(GLMasterTable master)
                {
                    return master.idDepartment == accountOptions.idDept;
                });
                if (inventoryEntriesYTD != null)
                    inventoryEntriesYTD = inventoryEntriesYTD.FindAll(delegate(ReportPLTable pl)
                    {
                        return pl.idDept == accountOptions.idDept;
                    });
            }
        }
        
        
        /// <summary>
        /// Get all account entries for From-To columns and YTD as of columns.
        /// </summary>
        void GetAllAccountEntries(ReportOptions options)
        {
            // Two option sets are built: temporaryOptions keeps the caller's period for the
            // from-to query, while accountOptions has its startDate moved to the year-to-date
            // start.
            ReportOptions accountOptions = new ReportOptions();

            accountOptions.startAccountNumber = gcoas[(int)PL.PL_SUMMARYA_BEGIN].headerAccount;
            accountOptions.endAccountNumber = gcoas[(int)PL.PL_SUMMARYB_END].totalAccount;
            accountOptions.idDept = options.idDept;
            accountOptions.startDate = options.startDate;
            accountOptions.endDate = options.endDate;

            ReportOptions temporaryOptions = new ReportOptions();
            temporaryOptions.startAccountNumber = gcoas[(int)PL.PL_SUMMARYA_BEGIN].headerAccount;
            temporaryOptions.endAccountNumber = gcoas[(int)PL.PL_SUMMARYB_END].totalAccount;
            temporaryOptions.idDept = options.idDept;
            temporaryOptions.startDate = options.startDate;
            temporaryOptions.endDate = options.endDate;

            if (glSetUp.businessYearEnd.Equals(Globals.endDateDec31))
            {
                // Unlike the other variants, each branch here takes the year for master rows and
                // the year-to-date start from the period start date, not the end date.
                masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);

                acctEntriesFromTo = glc.populatePLTable(temporaryOptions);

                // For a December 31 year end, year to date begins on January 1 of the period
                // start's year, so a March to May period gives a January-to-May range.
                accountOptions.startDate = new DateTime(accountOptions.startDate.Value.Year, 1, 1);

                // With idDept -2 the ALL lists are filled unfiltered here and narrowed to
                // Globals.deptNone in the filter step below, while acctEntriesFromTo stays
                // unfiltered.
                if (accountOptions.idDept == -2)
                {
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesFromToALL = glc.populatePLTable(temporaryOptions);
                    masterEntriesALL = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
                }
                else acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);

                if (glSetUp.printInventoryPL)
                {
                    int idCoaType = 8;

                    ChartOfAccountsTable coa = glc.populateCOAbyAcctType(idCoaType);

                    if (coa != null)
                    {
                        accountOptions.startAccountNumber = coa.accountNumber;
                        accountOptions.endAccountNumber = coa.accountNumber;
                        if (accountOptions.idDept == -2)
                        {
                            inventoryEntriesYTDALL = glc.populatePLTable(accountOptions);
                        }
                        else inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                    }
                }
            }
            else
            {
                // This set repeats the caller's period so the from-to query is not affected by the
                // year-to-date start set on accountOptions.
                ReportOptions temporaryOptions1 = new ReportOptions();
                temporaryOptions1.startAccountNumber = gcoas[(int)PL.PL_SUMMARYA_BEGIN].headerAccount;
                temporaryOptions1.endAccountNumber = gcoas[(int)PL.PL_SUMMARYB_END].totalAccount;
                temporaryOptions1.idDept = options.idDept;
                temporaryOptions1.startDate = options.startDate;
                temporaryOptions1.endDate = options.endDate;

                //month value for bus year end
                int monthForBusEnd = int.Parse(glSetUp.businessYearEnd);
                // The financial-year start is found from the period start date; with year-end
                // month 6 and a start of 2023-03-01, start month 7 gives 2022-07-01.
                var start = GetStartOfFinancialYear(accountOptions.startDate.Value, monthForBusEnd % 12 + 1);

                accountOptions.startDate = start;
                // Master rows are read for the year of the financial-year start, 2022 in that
                // example.
                masterEntries = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
                acctEntriesFromTo = glc.populatePLTable(temporaryOptions1);

                if (accountOptions.idDept == -2)
                {
                    acctEntriesYTDAsOfALL = glc.populatePLTable(accountOptions);
                    acctEntriesFromToALL = glc.populatePLTable(temporaryOptions1);
                    masterEntriesALL = glc.populateGLMasterByYear(accountOptions.startDate.Value.Year);
                }
                else acctEntriesYTDAsOf = glc.populatePLTable(accountOptions);

                if (glSetUp.printInventoryPL)
                {
                    int idCoaType = 8;

                    ChartOfAccountsTable coa = glc.populateCOAbyAcctType(idCoaType);

                    if (coa != null)
                    {
                        accountOptions.startAccountNumber = coa.accountNumber;
                        accountOptions.endAccountNumber = coa.accountNumber;

                        if(accountOptions.idDept == -2)
                        {
                            inventoryEntriesYTDALL = glc.populatePLTable(accountOptions);
                        }
                        else inventoryEntriesYTD = glc.populatePLTable(accountOptions);
                    }
                }
            }

            if (accountOptions.idDept == 0)
            {
                // Do not filter
            }
            else if (accountOptions.idDept == -1)
            {
                acctEntriesFromTo = acctEntriesFromTo.FindAll(
                       pl => pl.idDept == Globals.alldept);
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(
                        pl => pl.idDept == Globals.alldept);
                masterEntries = masterEntries.FindAll(
                        master => master.idDepartment == Globals.alldept);
                if (inventoryEntriesYTD != null) inventoryEntriesYTD = inventoryEntriesYTD.FindAll(
                        pl => pl.idDept == Globals.alldept);
            }
            else if (accountOptions.idDept == -2)
            {
                // These RemoveAll calls need the ALL lists filled above for idDept -2; they keep
                // only rows with no department (Globals.deptNone).
                masterEntriesALL.RemoveAll(
                        master => master.idDepartment != Globals.deptNone);
                acctEntriesFromToALL.RemoveAll(
                        pl => pl.idDept != Globals.deptNone);
                acctEntriesYTDAsOfALL.RemoveAll(
                        pl => pl.idDept != Globals.deptNone);
                if (inventoryEntriesYTD != null) inventoryEntriesYTD.RemoveAll(
                        pl => pl.idDept != Globals.deptNone);
                if (inventoryEntriesYTDALL != null) inventoryEntriesYTDALL.RemoveAll(
                        pl => pl.idDept != Globals.deptNone);
            }
            else
            {
                // Single department
                acctEntriesFromTo = acctEntriesFromTo.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
                acctEntriesYTDAsOf = acctEntriesYTDAsOf.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
                masterEntries = masterEntries.FindAll(delegate(GLMasterTable master) {
                    return master.idDepartment == accountOptions.idDept;
                });
                if (inventoryEntriesYTD != null) inventoryEntriesYTD = inventoryEntriesYTD.FindAll(delegate(ReportPLTable pl) {
                    return pl.idDept == accountOptions.idDept;
                });
            }
        }

        /// <summary>
		/// Format amount to the desired format.
		/// </summary>
		/// <param name="amount">Amount to format</param>
		/// <returns>Formatted string representation of amount</returns>
		string formatAmount(decimal amount)
        {
            // With special symbols, negatives take parentheses; otherwise the single-section
            // format gives a leading minus. Both formats round to whole units, so 1234.5 becomes
            // "1,235".
            if (glSetUp.useSpecialSymbols)
                return amount.ToString("#,##0;(#,##0)");
            else return amount.ToString("#,##0");
        }

        /// <summary>
        /// Format percentage.
        /// </summary>
        /// <param name="amount">Amount of percentage</param>
        /// <returns>Formatted string representation of percentage</returns>
        string formatPercentage(decimal amount)
        {
            // Special symbols go through setPercentageBracket, which puts the percent sign inside
            // the parentheses for negatives; here -5 gives "(5.00)%", or "(5.00)" when
            // hidePercentSign is set.
            if (glSetUp.useSpecialSymbols)
            {
                return setPercentageBracket(amount);
            }
            else if (hidePercentSign)
                return amount.ToString("#,##0.00;(#,##0.00)");
            else return amount.ToString("#,##0.00;(#,##0.00)") + "%";
        }

        /// <summary>
        /// Set percentage bracket.
        /// </summary>
        /// <param name="amount">Percentage amount</param>
        /// <returns>String representation of percentage</returns>
        string setPercentageBracket(decimal amount)
        {
            // The "%" is quoted as a literal, so a negative amount is not scaled: -0.5 becomes
            // "(0.50%)". Non-negative amounts are not scaled either.
            if (amount < 0m) return amount.ToString("#,##0.00'%';(#,##0.00'%')");
            else if (hidePercentSign)
                return amount.ToString("#,##0.00;(#,##0.00)");
            else return amount.ToString("#,##0.00;(#,##0.00)") + "%";
        }

        /// <summary>
        /// Create the PL report.
        /// </summary>
        /// <param name="reportName">Report name</param>
        /// <param name="reportFileXml">Report definition file</param>
        /// <param name="dataForReports">Data for the report</param>
        void createTheReport(string reportName, string reportFileXml, List <ReportPLTable> dataForReports)
        {
            // Only passes its arguments on to generateTheReport, which builds and shows the
            // preview.
            generateTheReport(reportName, reportFileXml, dataForReports);
        }

        /// <summary>
        /// Loads the named report from the definition file, binds reportData as its recordset and
        /// shows the rendered document in a modal, maximized preview. The dialog is disposed when
        /// the using block ends, after ShowDialog returns.
        /// </summary>
        void generateTheReport(string reportName, string reportFileXml, List<ReportPLTable> reportData)
        {
            CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

            using (CoolPrintPreviewDialog cPrintPreviewDialog = new CoolPrintPreviewDialog())
            {
                C1Report report1 = new C1Report();

                // Looks for the preview control inside the dialog so the scroll settings below
                // apply to the control the user sees; the first one found is used.
                foreach (Control c in cPrintPreviewDialog.Controls)
                {
                    if (c is CoolPrintPreviewControl)
                    {
                        cPrintPreviewControl = (CoolPrintPreviewControl)c;
                        break;
                    }
                }

                // AutoScroll is turned off and each wheel event is marked handled, so Windows
                // Forms does not pass it on for its default processing.
                cPrintPreviewControl.AutoScroll = false;
                cPrintPreviewControl.MouseWheel +=
                    delegate(object sender, MouseEventArgs e)
                    {
                        (e as HandledMouseEventArgs).Handled = true;
                    };

                // The report definition is looked up by reportName inside reportFileXml; Load must
                // come before the recordset is set, because it replaces the report's data source
                // settings.
                report1.Load(reportFileXml, reportName);
                report1.DataSource.Recordset = reportData;

                // The dialog shows the report's Document; ShowDialog blocks until the user closes
                // the preview.
                cPrintPreviewDialog.Document = report1.Document;
                cPrintPreviewDialog.WindowState = FormWindowState.Maximized;
                cPrintPreviewDialog.ShowDialog();
            }
        }

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
		protected override void Dispose(bool disposing)
		{
			// The components container holds designer-created components and is disposed only on
			// an explicit Dispose call, not during finalization; base.Dispose runs in both cases.
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Windows Form Designer generated code

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Text = "PL Report";
        }

        #endregion Windows Form Designer generated code
    }
}
