/*
 * Builds the rows of a budget comparative income statement for a range of account numbers, each
 * holding an actual amount, a budget amount and their variance, both for the requested period and
 * year to date. setEntriesForAcctGroup drives the work: it derives a year-to-date copy of the
 * options, then for each account calls the GL amount helpers and the budget helpers here. Budgets
 * come from the form's budgetEntries list, either as yearly amounts spread over a month count or
 * as monthly amounts summed over a date range, depending on glSetUp.yearlyBudgets. Consolidating
 * accounts sum every account whose number falls in their consolidate-from/thru range. The
 * inventory methods produce zero placeholder rows and opening or closing inventory amounts from
 * the form's account data lists.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.C1Preview;
using WindowsApplication_GL.Business_Layer;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        #region Methods

        #region Setup Entries Methods

        /// <summary>
        /// Keeps only the rows of allAccountsData whose account number lies in the inclusive
        /// start-to-end account range; no date filter is applied here. FindAll returns a new list,
        /// which is empty rather than null when nothing matches.
        /// </summary>
        private List<ReportBudgetComparativeTable> setYtdActualEntries(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> entries = null;

            entries = allAccountsData.FindAll(delegate(ReportBudgetComparativeTable entry)
            {
                return entry.accountNumber >= options.startAccountNumber &&
                    entry.accountNumber <= options.endAccountNumber;
            });

            return entries;
        }

        /// <summary>
        /// Sums monthly budget amounts for one account over the period in options. Rows are first
        /// narrowed by account and department, then by month, and the sum is 0 when no row
        /// qualifies.
        /// </summary>
        private decimal getBudgetAmtByMonth(long idCoa, ReportOptions options)
        {
            decimal budgetAmt = 0m;
            List<BudgetTable> acctGroupEntries = null;

            // With no department selected (0), only budget rows stored under department 0 count.
            // With a department selected, rows for that department and rows under department 0 are
            // both included.
            if (options.idDept == 0)
            {
                acctGroupEntries = budgetEntries.FindAll(delegate(BudgetTable entry)
                {
                    return entry.idCoa == idCoa &&
                        entry.idDept == options.idDept;
                });
            }
            else
            {
                acctGroupEntries = budgetEntries.FindAll(delegate(BudgetTable entry)
                {
                    return entry.idCoa == idCoa &&
                      (entry.idDept == 0 || entry.idDept == options.idDept);
                });
            }

            // Under this year-end setting only the month number is compared, not the year, so rows
            // from any year whose month falls between the start and end months are included. A
            // range that crosses a year boundary (start month greater than end month) takes the
            // months from the start month to December and from January to the end month.
            if (glSetUp.businessYearEnd == PublicVariables._ModTalritorVariable.Return())
            {
                budgetAmt = acctGroupEntries.FindAll(delegate(BudgetTable entry)
                {
                    // For example, start month 11 and end month 2 selects rows in months 11, 12, 1
                    // and 2, whatever their year.
                    if (options.startDate.Value.Month > options.endDate.Value.Month)
                        return entry.yearMonth.Month >= options.startDate.Value.Month ||
                            entry.yearMonth.Month <= options.endDate.Value.Month;
                    return entry.yearMonth.Month >= options.startDate.Value.Month &&
                        entry.yearMonth.Month <= options.endDate.Value.Month;
                }).Sum(i => i.monthlyAmount);
            }
            else
            {
                // In the other setting each month is matched by both year and month, so budgets
                // from other years are excluded.
                if (acctGroupEntries.Count > 0)
                {
                    DateTime copyOfDate = options.startDate.Value;

                    // The loop compares full DateTime values, day and time included. A start of
                    // Jan 1 and an end of Mar 31 visits Jan, Feb and Mar, and the loop stops once
                    // the stepped date passes endDate.
                    while (copyOfDate <= options.endDate)
                    {

                        // Find returns the first matching row only, so if several rows share a
                        // year and month, only the first one's amount is added.
                        BudgetTable budgetEntry = acctGroupEntries.Find(delegate(BudgetTable entry)
                        {
                            return entry.yearMonth.Month == copyOfDate.Month &&
                                entry.yearMonth.Year == copyOfDate.Year;
                        });

                        if (budgetEntry != null)
                        {
                            budgetAmt = budgetAmt + budgetEntry.monthlyAmount;
                        }

                        // AddMonths keeps the start day where possible and clamps it to the last
                        // day of shorter months, so Jan 31 steps to the end of February.
                        copyOfDate = copyOfDate.AddMonths(1);
                    }
                }
            }

            return budgetAmt;
        }

        /// <summary>
        /// Prorates yearly budgets: for each budget row of the account dated in the given year, the
        /// yearly amount is divided by 12, rounded to two places, and multiplied by the month
        /// count. Departments are not filtered here, and several rows in the same year each add
        /// their share.
        /// </summary>
        private decimal getBudgetAmtByYear(long idCoa, int year, int numOfMonths)
        {
            decimal budgetAmt = 0m;

            List<BudgetTable> acctGroupEntries = budgetEntries.FindAll(delegate(BudgetTable entry)
            {
                return entry.idCoa == idCoa &&
                    entry.yearMonth.Year == year;
            });

            foreach (BudgetTable entry in acctGroupEntries)
            {
                decimal d = entry.yearlyAmount;
                // Math.Round on a decimal rounds midpoints to even by default. For example, 1000 /
                // 12 = 83.333… becomes 83.33, and three months give 249.99, not 250.
                decimal amtPerMonth = Math.Round(d / 12, 2);

                budgetAmt = budgetAmt + ((decimal)numOfMonths * amtPerMonth);
            }

            return budgetAmt;
        }

        /// <summary>
        /// Chooses the budget method from glSetUp.yearlyBudgets. Yearly budgets use the year of
        /// startDate and numOfMonths. Monthly budgets use the date range in options and ignore
        /// numOfMonths.
        /// </summary>
        private decimal setBudgetAmounts(ChartOfAccountsTable coa, int numOfMonths, ReportOptions options)
        {
            decimal budgetAmount = 0;

            if (glSetUp.yearlyBudgets)
            {
                budgetAmount = getBudgetAmtByYear(coa.id, options.startDate.Value.Year, numOfMonths);
            }
            else
            {
                budgetAmount = getBudgetAmtByMonth(coa.id, options);
            }

            return budgetAmount;

        }

        /// <summary>
        /// Computes exactly as setBudgetAmounts does, taking the yearly budget year from startDate.
        /// It is called for period budgets when businessYearEnd does not match the compared value.
        /// </summary>
        private decimal SetBudgetAmountsFiscal(ChartOfAccountsTable coa, int numOfMonths, ReportOptions options)
        {
            decimal budgetAmount = 0;

            if (glSetUp.yearlyBudgets)
            {
                budgetAmount = getBudgetAmtByYear(coa.id, options.startDate.Value.Year, numOfMonths);
            }
            else
            {
                budgetAmount = getBudgetAmtByMonth(coa.id, options);
            }

            return budgetAmount;

        }

        /// <summary>
        /// Returns the full yearly amount rather than a prorated one: for each account in the
        /// consolidation range, it takes the first budget row dated in the year of endDate and adds
        /// its yearly amount. numOfMonths is not used.
        /// </summary>
        private decimal setBudgetAnnualTotal(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, int numOfMonths, ReportOptions options)
        {
            decimal budgetAmt = 0;

            // The range is inclusive and is searched in the passed accounts list, so the
            // consolidating account is counted too if its own number lies inside the range.
            List<ChartOfAccountsTable> consolidatedCoas = accounts.FindAll(delegate(ChartOfAccountsTable entry)
            {
                return entry.accountNumber >= coa.accountConsolidateFrom &&
                    entry.accountNumber <= coa.accountConsolidateThru;
            });

            foreach (ChartOfAccountsTable a in consolidatedCoas)
            {
                BudgetTable entry = null;

                if (glSetUp.businessYearEnd.Equals(PublicVariables._ModTalritorVariable.Return()))
                {
                    entry = budgetEntries.Find(delegate(BudgetTable b)
                    {
                        return b.idCoa == a.id &&
                            b.yearMonth.Year == options.endDate.Value.Year;
                    });
                }
                else
                {
                    entry = budgetEntries.Find(delegate(BudgetTable b)
                    {
                        return b.idCoa == a.id &&
                            b.yearMonth.Year == options.endDate.Value.Year;
                    });
                }

                // An account with no budget row for that year adds nothing rather than failing.
                if (entry != null)
                    budgetAmt += entry.yearlyAmount;
            }

            return budgetAmt;
        }

        /// <summary>
        /// Same account gathering as setBudgetAmountsConsolidated, but yearly budgets are prorated
        /// using the year of startDate, not endDate. Monthly budgets are summed per account over
        /// the options date range.
        /// </summary>
        private decimal SetBudgetAmountsConsolidatedFiscal(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, int numOfMonths, ReportOptions options)
        {
            decimal budgetAmt = 0m;
            List<ChartOfAccountsTable> consolidatedCoas = accounts.FindAll(delegate(ChartOfAccountsTable entry)
            {
                return entry.accountNumber >= coa.accountConsolidateFrom &&
                       entry.accountNumber <= coa.accountConsolidateThru;
            });

            if (glSetUp.yearlyBudgets)
            {
                foreach (ChartOfAccountsTable a in consolidatedCoas)
                {
                    budgetAmt += getBudgetAmtByYear(a.id, options.startDate.Value.Year, numOfMonths);
                }
            }
            else
            {
                foreach (ChartOfAccountsTable a in consolidatedCoas)
                {
                    budgetAmt += getBudgetAmtByMonth(a.id, options);
                }
            }

            return budgetAmt;
        }

        /// <summary>
        /// Sums the budget of every account in the consolidation range, using yearly proration or
        /// monthly sums as glSetUp.yearlyBudgets selects. An empty range yields 0.
        /// </summary>
        private decimal setBudgetAmountsConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, int numOfMonths, ReportOptions options)
        {
            decimal budgetAmt = 0m;

            // get all chart of account entries in the account consolidation range
            List<ChartOfAccountsTable> consolidatedCoas = accounts.FindAll(delegate(ChartOfAccountsTable entry)
            {
                return entry.accountNumber >= coa.accountConsolidateFrom &&
                       entry.accountNumber <= coa.accountConsolidateThru;
            });

            if (glSetUp.yearlyBudgets)
            {
                foreach (ChartOfAccountsTable a in consolidatedCoas)
                {
                    // Using the end year matters for the year-to-date call, where startDate is the
                    // start of the financial year and may fall in the previous calendar year.
                    budgetAmt += getBudgetAmtByYear(a.id, options.endDate.Value.Year, numOfMonths);
                }
            }
            else
            {
                foreach (ChartOfAccountsTable a in consolidatedCoas)
                {
                    budgetAmt += getBudgetAmtByMonth(a.id, options);
                }
            }

            return budgetAmt;
        }

        /// <summary>
        /// Maps month numbers 1 through 12 to the strings returned by the PublicVariables members.
        /// Any other number gives an empty string, which GetNumOfMonthsFiscal then compares against
        /// the month list.
        /// </summary>
        private string GetMonthString(int month)
        {
            if (month == 1)
                return PublicVariables._ModMonthsOfYear.Return();
            else if (month == 2)
                return PublicVariables._ModMonthsOfYear8.Return();
            else if (month == 3)
                return PublicVariables._ModMonthsOfYear14.Return();
            else if (month == 4)
                return PublicVariables._ModMonthsOfYear22.Return();
            else if (month == 5)
                return PublicVariables._ModMonthsOfYear30.Return();
            else if (month == 6)
                return PublicVariables._ModMonthsOfYear36.Return();
            else if (month == 7)
                return PublicVariables._ModMonthsOfYear42.Return();
            else if (month == 8)
                return PublicVariables._ModMonthsOfYear46.Return();
            else if (month == 9)
                return PublicVariables._ModMonthsOfYear53.Return();
            else if (month == 10)
                return PublicVariables._ModMonthsOfYear62.Return();
            else if (month == 11)
                return PublicVariables._ModMonthsOfYear70.Return();
            else if (month == 12)
                return PublicVariables._ModMonthsOfYear78.Return();
            else
                return string.Empty;
        }

        /// <summary>
        /// Returns the twelve month strings from BuildMonthslist. If yearEnd equals the compared
        /// value, they are returned in their built order. Otherwise yearEnd is parsed as a count of
        /// leading entries to rotate to the end of the list.
        /// </summary>
        private List<string> SetUpMonths(string yearEnd)
        {
            List<string> months = BuildMonthslist();

            if (yearEnd.Equals(PublicVariables._ModTalritorVariable3.Return()))
            {
                return months;
            }
            else
            {
                int j = int.Parse(yearEnd);
                // For example, yearEnd "3" yields entries 3 through 11 followed by entries 0
                // through 2. int.Parse throws on a non-numeric string, and GetRange throws for
                // values outside 0 to 12.
                List<string> reorderedMonths = months.GetRange(j, months.Count - j);
                reorderedMonths.AddRange(months.GetRange(0, j));

                return reorderedMonths;
            }
        }

        /// <summary>
        /// Produces a fresh list of twelve strings in fixed order. SetUpMonths rotates it, so the
        /// order of these Add calls defines the positions used there.
        /// </summary>
        private List<string> BuildMonthslist()
        {
            List<string> months = new List<string>();

            months = new List<string>();
            months.Add(PublicVariables._ModMonthsOfYear84.Return());
            months.Add(PublicVariables._ModMonthsOfYear90.Return());
            months.Add(PublicVariables._ModMonthsOfYear99.Return());
            months.Add(PublicVariables._ModMonthsOfYear108.Return());
            months.Add(PublicVariables._ModMonthsOfYear116.Return());
            months.Add(PublicVariables._ModMonthsOfYear123.Return());
            months.Add(PublicVariables._ModMonthsOfYear130.Return());
            months.Add(PublicVariables._ModMonthsOfYear138.Return());
            months.Add(PublicVariables._ModMonthsOfYear147.Return());
            months.Add(PublicVariables._ModMonthsOfYear157.Return());
            months.Add(PublicVariables._ModMonthsOfYear164.Return());
            months.Add(PublicVariables._ModMonthsOfYear171.Return());

            return months;
        }

        /// <summary>
        /// Counts the months from the start of the rotated list up to and including the entry equal
        /// to GetMonthString(endMonth). If that entry sits at position 4, the result is 5.
        /// </summary>
        private int GetNumOfMonthsFiscal(string fiscalMonth, int endMonth)
        {
            int numOfMonths = 0;
            List<string> months = SetUpMonths(fiscalMonth);
            int j = 0;
            string s = GetMonthString(endMonth);

            // Matching is by string equality. If no entry equals s, j runs past the end of the
            // list and the indexer throws ArgumentOutOfRangeException.
            while (months[j] != s)
            {
                j = j + 1;
                numOfMonths = numOfMonths + 1;
            }
            numOfMonths++;

            return numOfMonths;

        }

        /// <summary>
        /// Produces one report row per account (or per consolidated group) in the option's account
        /// range. sign multiplies only the GL actual amounts, so budgets keep their stored sign
        /// while actual amounts can be flipped to match them. Rows whose four amounts are all zero
        /// are left out.
        /// </summary>
        private List<ReportBudgetComparativeTable> setEntriesForAcctGroup(ReportOptions options, int sign)
        {
            List<ReportBudgetComparativeTable> entries = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable entry = null;

            // Order within acctGroup matters, because the consolidation branch advances the loop
            // index to the last account of a consolidated range within this same list.
            List<ChartOfAccountsTable> acctGroup = coas.FindAll(delegate(ChartOfAccountsTable coa)
            {
                return coa.accountNumber >= options.startAccountNumber &&
                    coa.accountNumber <= options.endAccountNumber;
            });

            // GL entries used to set the actual values
            List<ReportBudgetComparativeTable> actualEntries = setActualGLEntries(options);
            // Period and year-to-date actuals come from separate row sets: the period set from
            // setActualGLEntries, the year-to-date set filtered by account range only.
            List<ReportBudgetComparativeTable> ytdEntries = setYtdActualEntries(options);

            // ytdOptions shares department and account range with options but spans from a
            // computed start of year to the same endDate.
            int durationMonths = 0, ytdDurationMonths = 0;
            ReportOptions ytdOptions = new ReportOptions();
            ytdOptions.idDept = options.idDept;
            ytdOptions.startAccountNumber = options.startAccountNumber;
            ytdOptions.endAccountNumber = options.endAccountNumber;

            if (glSetUp.businessYearEnd.Equals(PublicVariables._ModTalritorVariable4.Return()))
            {
                ytdOptions.startDate = new DateTime(options.endDate.Value.Year, 1, 1);
                // The period month count uses month numbers only. For example, a start in January
                // and an end in March gives 3 - 1 + 1 = 3.
                durationMonths = options.endDate.Value.Month - options.startDate.Value.Month + 1;
                ytdDurationMonths = options.endDate.Value.Month;
            }
            else
            {
                int m = int.Parse(glSetUp.businessYearEnd);
                // The financial year starts in the month after the stored year-end month. For
                // example, m = 6 gives month 7, and m = 12 wraps to month 1 through the modulo.
                DateTime d = GetStartOfFinancialYear(options.endDate.Value, m % 12 + 1);
                ytdOptions.startDate = d;

                durationMonths = options.endDate.Value.Month - options.startDate.Value.Month + 1;
                // The year-to-date month count is the end month's position in the month list
                // rotated by businessYearEnd.
                ytdDurationMonths = GetNumOfMonthsFiscal(glSetUp.businessYearEnd, options.endDate.Value.Month);
            }

            ytdOptions.endDate = options.endDate;

            // The consolidation branch reassigns i inside the loop, so the accounts covered by a
            // consolidated range are not emitted again as separate rows.
            for (int i = 0; i < acctGroup.Count; i++)
            {
                entry = new ReportBudgetComparativeTable()
                {
                    accountName = PublicVariables._ModTalritorVariable5.Return() + acctGroup[i].accountName,
                    accountNumber = acctGroup[i].accountNumber
                };

                // Need to consolidate
                if (acctGroup[i].accountConsolidateThru != 0)
                {
                    // The actual amount sums GL rows over the whole consolidation range. The
                    // budget goes through the plain or Fiscal consolidated variant depending on
                    // businessYearEnd, and those variants differ only in the year they prorate
                    // yearly budgets by.
                    entry.actualAmount = sign *
                        setGLAmountsConsolidated(acctGroup[i], acctGroup, actualEntries, options);

                    if (glSetUp.businessYearEnd.Equals(PublicVariables._ModTalritorVariable6.Return()))
                        entry.actualBudgetAmount = setBudgetAmountsConsolidated(
                                    acctGroup[i], acctGroup, durationMonths, options);
                    else
                        entry.actualBudgetAmount = SetBudgetAmountsConsolidatedFiscal(
                                    acctGroup[i], acctGroup, durationMonths, options);

                    entry.ytdAmount = sign *
                        setGLAmountsConsolidated(acctGroup[i], acctGroup, ytdEntries, ytdOptions);

                    // The year-to-date budget always uses the end-year variant with the
                    // year-to-date month count. When yearly budgets and the annual-budget setting
                    // are both on, it is then replaced by the full yearly total.
                    entry.ytdBudgetAmount = setBudgetAmountsConsolidated(acctGroup[i], acctGroup, ytdDurationMonths, ytdOptions);

                    if (glSetUp.yearlyBudgets)
                    {
                        if (glSetUp.useAnnualBudget)
                        {
                            entry.ytdBudgetAmount = setBudgetAnnualTotal(acctGroup[i], acctGroup, ytdDurationMonths, ytdOptions);
                        }
                    }

                    // index should point to last consolidated account
                    i = setNextIndex(acctGroup, acctGroup[i].accountConsolidateThru);
                }
                else
                {
                    // Same sequence for a single account: signed period actual, period budget,
                    // signed year-to-date actual, then year-to-date budget.
                    entry.actualAmount = sign * setGLAmounts(acctGroup[i], actualEntries, options);
                    if (glSetUp.businessYearEnd.Equals(PublicVariables._ModTalritorVariable7.Return()))
                        entry.actualBudgetAmount = setBudgetAmounts(acctGroup[i], durationMonths, options);
                    else
                        entry.actualBudgetAmount = SetBudgetAmountsFiscal(acctGroup[i], durationMonths, options);

                    entry.ytdAmount = sign * setGLAmounts(acctGroup[i], ytdEntries, ytdOptions);

                    entry.ytdBudgetAmount = setBudgetAmounts(acctGroup[i], ytdDurationMonths, ytdOptions);

                    if (glSetUp.yearlyBudgets)
                    {
                        if (glSetUp.useAnnualBudget)
                        {
                            BudgetTable tempEntry = null;

                            // Either way this takes the first budget row for the account
                            // regardless of its year, and the year-to-date budget is only
                            // overwritten when such a row exists.
                            if (glSetUp.businessYearEnd.Equals(PublicVariables._ModTalritorVariable8.Return()))
                                tempEntry = budgetEntries.Find(delegate(BudgetTable e)
                                {
                                    return e.idCoa == acctGroup[i].id;
                                });
                            else
                                tempEntry = budgetEntries.Find(delegate(BudgetTable e)
                                {
                                    return e.idCoa == acctGroup[i].id;
                                });

                            if (tempEntry != null)
                                entry.ytdBudgetAmount = tempEntry.yearlyAmount;
                        }
                    }
                }

                // Variances are actual minus budget, computed after any annual-budget override so
                // they match the amounts shown.
                entry.actualBudgetVarianceAmount = entry.actualAmount - entry.actualBudgetAmount;
                entry.ytdBudgetVarianceAmount = entry.ytdAmount - entry.ytdBudgetAmount;

                // Format the Amounts
                entry.actualAmountStr = formatAmount(entry.actualAmount);
                entry.actualBudgetAmountStr = formatAmount(entry.actualBudgetAmount);
                entry.ytdAmountStr = formatAmount(entry.ytdAmount);
                entry.ytdBudgetAmountStr = formatAmount(entry.ytdBudgetAmount);
                entry.actualBudgetVarianceAmountStr = formatAmount(entry.actualBudgetVarianceAmount);
                entry.ytdBudgetVarianceAmountStr = formatAmount(entry.ytdBudgetVarianceAmount);

                // Only add the entry if at least one amount is not zero
                if ((entry.actualAmount != 0) || (entry.actualBudgetAmount != 0) ||
                    (entry.ytdAmount != 0) || (entry.ytdBudgetAmount != 0))
                    entries.Add(entry);
            }

            return entries;
        }

        #endregion

        #region Inventory related methods

        /// <summary>
        /// Builds a zero-valued beginning-inventory row whose display strings come from
        /// PublicVariables. Its account number is that of the first chart account flagged as
        /// inventory with inventoryType 0, or 0 when there is none.
        /// </summary>
        private ReportBudgetComparativeTable setBeginningInventoryZeroAmt()
        {
            ReportBudgetComparativeTable entry = new ReportBudgetComparativeTable()
            {
                accountName = PublicVariables._ModTalritorVariable9.Return(),
                actualAmount = 0,
                actualBudgetAmount = 0,
                actualBudgetVarianceAmount = 0,
                ytdAmount = 0,
                ytdBudgetAmount = 0,
                ytdBudgetVarianceAmount = 0,
                actualAmountStr = PublicVariables._ModTalritorVariable10.Return(),
                actualBudgetAmountStr = PublicVariables._ModTalritorVariable11.Return(),
                actualBudgetVarianceAmountStr = PublicVariables._ModTalritorVariable12.Return(),
                ytdAmountStr = PublicVariables._ModTalritorVariable13.Return(),
                ytdBudgetAmountStr = PublicVariables._ModTalritorVariable14.Return(),
                ytdBudgetVarianceAmountStr = PublicVariables._ModTalritorVariable15.Return()
            };

            ChartOfAccountsTable coaRow = coas.Find(delegate(ChartOfAccountsTable coa)
            {
                return coa.isInventory == true && coa.inventoryType == 0;
            });
            if (coaRow != null)
                entry.accountNumber = coaRow.accountNumber;
            else
                entry.accountNumber = 0;

            return entry;
        }

        /// <summary>
        /// Same zero row for ending inventory, using the first inventory account with inventoryType
        /// 1.
        /// </summary>
        private ReportBudgetComparativeTable setEndingInventoryZeroAmt()
        {
            ReportBudgetComparativeTable entry = new ReportBudgetComparativeTable()
            {
                accountName = PublicVariables._ModTalritorVariable16.Return(),
                actualAmount = 0,
                actualBudgetAmount = 0,
                actualBudgetVarianceAmount = 0,
                ytdAmount = 0,
                ytdBudgetAmount = 0,
                ytdBudgetVarianceAmount = 0,
                actualAmountStr = PublicVariables._ModTalritorVariable17.Return(),
                actualBudgetAmountStr = PublicVariables._ModTalritorVariable18.Return(),
                actualBudgetVarianceAmountStr = PublicVariables._ModTalritorVariable19.Return(),
                ytdAmountStr = PublicVariables._ModTalritorVariable20.Return(),
                ytdBudgetAmountStr = PublicVariables._ModTalritorVariable21.Return(),
                ytdBudgetVarianceAmountStr = PublicVariables._ModTalritorVariable22.Return()
            };

            ChartOfAccountsTable coaRow = coas.Find(delegate(ChartOfAccountsTable coa)
            {
                return coa.isInventory == true && coa.inventoryType == 1;
            });

            if (coaRow != null)
                entry.accountNumber = coaRow.accountNumber;
            else
                entry.accountNumber = 0;

            return entry;
        }

        /// <summary>
        /// Computes an inventory amount for one account. Type 0 (beginning) adds the openingBalance
        /// to activity before the period. Type 1 (ending) takes activity through endDate minus the
        /// openingBalance. Any other type returns 0.
        /// </summary>
        private decimal setInventoryActualAmount(ChartOfAccountsTable inventoryInfo, ReportOptions options,
                    decimal openingBalance, int inventoryType)
        {
            decimal result = 0;

            // The window always starts on January 1 of the start year, not at a financial-year
            // start.
            DateTime inventoryStartDate = new DateTime(options.startDate.Value.Year, 1, 1);

            if (inventoryType == 0)
            {
                // A January start has no earlier months in the year, so the opening balance is
                // returned unchanged.
                if (options.startDate.Value.Month == 1)
                    result = openingBalance;
                else
                {
                    // Ends on the last day of the month before the start month. For example, a
                    // start in month 4 gives a window from January 1 to the last day of month 3 of
                    // that year.
                    DateTime inventoryEndDate = new DateTime(options.startDate.Value.Year, options.startDate.Value.Month - 1,
                                                    DateTime.DaysInMonth(options.startDate.Value.Year, options.startDate.Value.Month - 1));
                    
                    List<ReportBudgetComparativeTable> temp = allInventoryAccountsData.FindAll(delegate(ReportBudgetComparativeTable r)
                    {
                        // Round-tripping the entry date through ToShortDateString and
                        // DateTime.Parse drops its time of day before comparing. Rows with any of
                        // the four listed transaction codes are excluded, and Convert.ToInt16
                        // throws if one of those strings is not numeric.
                        return (r.accountNumber == inventoryInfo.accountNumber &&
                                (DateTime.Parse(r.entryDate.Value.ToShortDateString()) >= inventoryStartDate &&
                                DateTime.Parse(r.entryDate.Value.ToShortDateString()) <= inventoryEndDate) &&
                                r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable23.Return()) &&
                                r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable24.Return()) &&
                                r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable25.Return()) &&
                                r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable26.Return()));
                    });

                    // Beginning inventory comes from allInventoryAccountsData, while the ending
                    // branch below reads allAccountsData.
                    result = openingBalance + temp.Sum(i => i.actualAmount);
                }
            }
            else if (inventoryType == 1)
            {
                // Same filter as above, but ending at endDate. If endDate is null, the lifted
                // comparison is false and no rows match.
                List<ReportBudgetComparativeTable> temp = allAccountsData.FindAll(delegate(ReportBudgetComparativeTable r)
                {
                    return (r.accountNumber == inventoryInfo.accountNumber &&
                              (DateTime.Parse(r.entryDate.Value.ToShortDateString()) >= inventoryStartDate &&
                              DateTime.Parse(r.entryDate.Value.ToShortDateString()) <= options.endDate) &&
                              r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable27.Return()) &&
                              r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable28.Return()) &&
                              r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable29.Return()) &&
                              r.transactionCode != Convert.ToInt16(PublicVariables._ModTalritorVariable30.Return()));
                });
                // With no matching rows, the result is the negated opening balance.
                result = temp.Sum(i => i.actualAmount) + (-1 * openingBalance);
            }

            return result;
        }

        #endregion

        #endregion
    }
}
