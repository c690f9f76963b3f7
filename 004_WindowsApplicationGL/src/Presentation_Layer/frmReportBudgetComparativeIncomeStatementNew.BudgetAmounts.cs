/*
 * Computes the budget and actual amounts for a comparative income statement. It works from lists
 * the form already holds (budgetEntries, masterEntries, allAccountsData, depts) and from the
 * glSetUp settings. glSetUp.yearlyBudgets chooses between prorated yearly budgets and summed
 * monthly budget rows, and glSetUp.businessYearEnd chooses between calendar-year ("0") and
 * fiscal-year rules. The consolidated variants select the accounts numbered after a group account,
 * up to its accountConsolidateThru, and add up the single-account helpers over them. The month
 * helpers rotate the month names to start after the fiscal year-end and count months into the
 * fiscal year.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatementNew : Form
    {
        #region setBudgetAmtDependOnEntriesCount

        /// <summary>
        /// Chooses budget rows for the account by options.idDept: 0 takes type "-2" rows with
        /// idDept 0, -1 takes every type "-2" row whatever its department, -2 takes type "-3" rows
        /// with idDept 0, and any other value takes type "-3" rows for that department. The rows
        /// are then summed under the calendar or fiscal rule below.
        /// </summary>
        private decimal getBudgetAmtByMonth(long idCoa, ReportOptions options)
        {
            decimal amount = 0.0m;
            List<BudgetTable> entries = null;
            if (options.idDept == 0)
            {
                entries = budgetEntries.FindAll(delegate (BudgetTable entry)
                {
                    return entry.idCoa == idCoa && entry.type == "-2" && entry.idDept == 0;
                });
            }
            else if (options.idDept == -1)
            {
                entries = budgetEntries.FindAll(delegate (BudgetTable entry)
                {
                    return entry.idCoa == idCoa && entry.type == "-2";
                });
            }
            else if (options.idDept == -2)
            {
                entries = budgetEntries.FindAll(delegate (BudgetTable entry)
                {
                    return entry.idCoa == idCoa && entry.type == "-3" && entry.idDept == 0;
                });
            }
            else
            {
                entries = budgetEntries.FindAll(delegate (BudgetTable entry)
                {
                    return entry.idCoa == idCoa && entry.type == "-3" && entry.idDept == options.idDept;
                });
            }
            // With a calendar year ("0"), the positive monthly amounts of the matched rows whose
            // From and To month fall in the report range are summed. Zero and negative rows are
            // skipped here but not in the fiscal branch.
            if (glSetUp.businessYearEnd=="0")
            {
                amount = entries.FindAll(delegate (BudgetTable b)
                {
                    return b.monthlyAmount > 0 && isMonthInRange(b, options);
                }).Sum(b => b.monthlyAmount);
            }
            else
            {
                // With no matching rows this branch is skipped and the result stays 0.
                if (entries.Count>0)
                {
                    // The walk keeps the start date's day of month, so the last month counts only
                    // if that day is not past endDate. For example, a start of 15 Mar and an end
                    // of 10 May visits Mar and Apr but not May.
                    DateTime copyOfDate = options.startDate.Value;
                    while (copyOfDate <= options.endDate)
                    {
                        BudgetTable entry = entries.Find(delegate (BudgetTable b)
                        {
                            return b.From.Equals(copyOfDate.Month) && b.To.Equals(copyOfDate.Month) ;
                        });
                        // Every row whose From and To are both the current month is added,
                        // including zero and negative amounts. Only month numbers are compared, so
                        // in a range longer than twelve months a repeated month number adds its
                        // rows again.
                        List<BudgetTable> entriess = entries.FindAll(delegate (BudgetTable b)
                        {
                            return b.From.Equals(copyOfDate.Month) && b.To.Equals(copyOfDate.Month);
                        });
                        foreach (BudgetTable e in entriess)
                        {
                            amount = amount + e.monthlyAmount;
                        }
                        copyOfDate = copyOfDate.AddMonths(1);

                    }
                }
               
            }
            
            return amount;
        }


        /// <summary>
        /// Returns true when the row's From and To both equal one month number in the range. Years
        /// are ignored. For example, start 10 Nov and end 31 Jan visit months 11, 12 and 1, so a
        /// row with From=To=12 matches but one with From=1 and To=3 does not.
        /// </summary>
        private bool isMonthInRange(BudgetTable b, ReportOptions options)
        {
            DateTime start = options.startDate.Value;
            // Starting at day 1 ensures the start month is always checked when startDate is not
            // after endDate. A null endDate makes the comparison false, so the method returns
            // false.
            for (DateTime d = new DateTime(start.Year, start.Month, 1); d <= options.endDate; d = d.AddMonths(1))
            {
                if (b.From.Equals(d.Month) && b.To.Equals(d.Month))
                    return true;
            }
            return false;
        }

        #endregion
        /// <summary>
        /// Prorates every positive yearlyAmount row of the account, of any type or department. Each
        /// row's monthly share is rounded to cents before it is multiplied by numOfMonths. For
        /// example, 1000 becomes 83.33 a month, and 3 months give 249.99, not 250.
        /// </summary>
        private decimal getBudgetAmtByYear(long idCoa, int year, int numOfMonths)
        {
            decimal amount = 0.0m;
            List<BudgetTable> entries = budgetEntries.FindAll(delegate (BudgetTable entry)
            {
                return entry.idCoa == idCoa && entry.yearlyAmount>0;
            });
            foreach (BudgetTable e in entries)
            {
                decimal yearlyAmount = e.yearlyAmount;
                // Math.Round with no mode rounds midpoints to the even digit.
                decimal monthlyAmount = Math.Round((yearlyAmount / 12), 2);

                amount = amount + (numOfMonths * monthlyAmount);
            }
            return amount;
        }
        /// <summary>
        /// Opening balance by idDept: 0 sums only the non-negative balances of the account's rows
        /// for the year. -1 and -2 sum every balance, negatives included. Any other value takes the
        /// first row for that department, or 0 if there is none.
        /// </summary>
        private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept)
        {
            GLMasterTable gl = null;
            decimal amount = 0.0m;
            if (idDept == 0)
                amount = masterEntries.FindAll(delegate (GLMasterTable entry)
        {
            return entry.idChartOfAccounts == idCoa && entry.beginningYear == year && entry.openingBalance >= 0;
        }).Sum(f => f.openingBalance);
            else if (idDept == -1)
            {
                amount = masterEntries.FindAll(delegate (GLMasterTable entry)
        {
            return entry.idChartOfAccounts == idCoa && entry.beginningYear == year;
        }).Sum(f => f.openingBalance);
            }
            else if (idDept == -2)
                amount = masterEntries.FindAll(delegate (GLMasterTable entry)
        {
            return entry.idChartOfAccounts == idCoa && entry.beginningYear == year;
        }).Sum(f => f.openingBalance);
            else
            {
                gl = masterEntries.Find(delegate (GLMasterTable entry)
                {
                    return entry.idChartOfAccounts == idCoa && entry.beginningYear == year && entry.idDepartment == idDept;
                });
                if (gl != null)
                    amount = gl.openingBalance;
            }
            return amount;
        }
        /// <summary>
        /// idDept 0 with no departments loaded takes the first row for the account and year. idDept
        /// 0 with departments, and -1, sum the non-negative balances. Any other value, -2 included,
        /// takes the first row for the account and year regardless of department.
        /// </summary>
        private decimal getOpeningBalancesFromMaster2(long idCoa, int year, long idDept)
        {
            GLMasterTable gl = null;
            decimal amount = 0.0m;
            if (idDept == 0)
            {
                if (depts.Count == 0)
                {
                    gl = masterEntries.Find(delegate (GLMasterTable entry)
                    {
                        return entry.idChartOfAccounts == idCoa && entry.beginningYear == year;
                    });
                }
                else
                {
                    amount = masterEntries.FindAll(delegate (GLMasterTable entry)
                    {
                        return entry.idChartOfAccounts == idCoa && entry.beginningYear == year && entry.openingBalance>=0;
                    }).Sum(f => f.openingBalance);
                }
            }
            else
            {
                if(idDept == -1)
                    amount = masterEntries.FindAll(delegate (GLMasterTable entry)
                    {
                        return entry.idChartOfAccounts == idCoa && entry.beginningYear == year && entry.openingBalance >= 0;
                    }).Sum(f => f.openingBalance);
                else
                    gl = masterEntries.Find(delegate (GLMasterTable entry)
                    {
                        return entry.idChartOfAccounts == idCoa && entry.beginningYear == year;
                    });
            }
            // gl is set only in the Find branches, so the summed branches keep their total here. A
            // Find that matched nothing leaves 0.
            if (gl!=null)
                amount = gl.openingBalance;
            return amount;
        }
        /// <summary>
        /// Adds master balances for every account the group's account consolidates. The
        /// year comes from the report start date, as in setGLAmounts.
        /// </summary>
        private decimal consolidateMasterEntries(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts, ReportOptions options)
        {
            decimal amount = 0.0m;
            // The group account itself is excluded and the upper bound is included: a group
            // numbered 4000 that consolidates through 4999 picks 4001 to 4999. If
            // accountConsolidateThru is not above accountNumber, nothing is picked and the result
            // is 0.
            List<ChartOfAccountsTable> masterAccts = accounts.FindAll(delegate (ChartOfAccountsTable a)
            {
                return a.accountNumber > coa.accountNumber && a.accountNumber <= coa.accountConsolidateThru;
            });
            foreach (ChartOfAccountsTable mAccts in masterAccts)
            {
                amount =amount + getOpeningBalancesFromMaster(mAccts.id, options.startDate.Value.Year, options.idDept);
            }
            return amount;
        }
        private decimal consolidateGLEntries(ChartOfAccountsTable coa, List<ReportBudgetComparativeTable> accountEntries)
        {

            // Only rows with a positive transType or transType -9 count. Zero and other negative
            // types are left out, the same filter used by setActualGLEntries and
            // setYtdActualEntries.
            decimal amount = accountEntries.FindAll(delegate (ReportBudgetComparativeTable entry)
            {
                return entry.transType > 0 || entry.transType==-9;
            }).Sum(f => f.amount) ;
            return amount;
        }
        /// <summary>
        /// The period's GL activity plus the opening balances of every consolidated account, using
        /// the department rule of getOpeningBalancesFromMaster.
        /// </summary>
        private decimal setGLAmountsConsolidated(ChartOfAccountsTable acct,
            List<ChartOfAccountsTable> acctGroupEntries, List<ReportBudgetComparativeTable> glEntries,
            ReportOptions options)
        {
            decimal amount = consolidateGLEntries(acct, glEntries);
            amount += consolidateMasterEntries(acct, acctGroupEntries, options);
            return amount;
        }


        /// <summary>
        /// With yearly budgets and the annual option, reads the yearlyAmount of the first type "-1"
        /// row for the account, or 0 if there is none. With yearly budgets but no annual option,
        /// prorates over numOfMonths. Otherwise it sums monthly rows.
        /// </summary>
        private decimal SetBudgetAmountsHandler(ChartOfAccountsTable coa, int numOfMonths, ReportOptions options)
        {
            decimal amount = 0.0m;
            if (glSetUp.yearlyBudgets)
            {
                if (glSetUp.useAnnualBudget)
                {
                    BudgetTable entry = null;
                    if (glSetUp.businessYearEnd.Equals("0"))
                        entry = budgetEntries.Find(delegate (BudgetTable b)
                        {
                            return b.idCoa == coa.id && b.type == "-1" && b.year == options.startDate.Value.Year;
                        });
                    else
                    {
                        // For a fiscal year the row for the start year plus one is read. A report
                        // starting in Jul 2023 therefore reads the 2024 row.
                        entry = budgetEntries.Find(delegate (BudgetTable b)
                        {
                            return b.idCoa == coa.id && b.type == "-1" && b.year == (options.startDate.Value.Year + 1);
                        });
                    }
                    if (entry != null)
                        amount = entry.yearlyAmount;
                }
                else
                {
                    amount = getBudgetAmtByYear(coa.id, options.startDate.Value.Year, numOfMonths);
                }
            }
            else
            {
                amount = getBudgetAmtByMonth(coa.id, options);
            }
            return amount;
        }
        /// <summary>
        /// The same choice as SetBudgetAmountsHandler without the annual option or any fiscal-year
        /// handling.
        /// </summary>
        private decimal setBudgetAmounts(ChartOfAccountsTable coa,int numOfMonths, ReportOptions options)
        {
            decimal amount = 0.0m;
            if (glSetUp.yearlyBudgets)
                amount = getBudgetAmtByYear(coa.id, options.startDate.Value.Year, numOfMonths);
            else
                amount = getBudgetAmtByMonth(coa.id, options);
            return amount;
        }
        private decimal SetBudgetAmountsFiscal(ChartOfAccountsTable coa, int numOfMonths, ReportOptions options)
        {
            decimal amount = 0.0m;
            // businessYearEnd must parse as an integer even when monthly budgets are used, or
            // int.Parse throws FormatException.
            int month= int.Parse(glSetUp.businessYearEnd);
            if (glSetUp.yearlyBudgets)
            {
                // month % 12 + 1 is the month after year-end: 6 gives 7, 12 gives 1, and 0 gives
                // 1.
                DateTime start = GetStartOfFinancialYear(options.startDate.Value, month % 12 + 1);

                amount = getBudgetAmtByYear(coa.id, start.Year, numOfMonths);
            }
            else
                amount = getBudgetAmtByMonth(coa.id, options);
            return amount;
        }
        /// <summary>
        /// Sums annual type "-1" budgets over the accounts the group consolidates. The year rule is
        /// the same as in SetBudgetAmountsHandler.
        /// </summary>
        private decimal setBudgetAnnualTotal(ChartOfAccountsTable coa,List<ChartOfAccountsTable> accounts, int numOfMonths,
            ReportOptions options)
        {
            decimal amount = 0.0m;
            List<ChartOfAccountsTable> masterAccounts = accounts.FindAll(delegate (ChartOfAccountsTable a)
            {
                return a.accountNumber > coa.accountNumber && a.accountNumber <= coa.accountConsolidateThru;
            });
            foreach (ChartOfAccountsTable acct in masterAccounts)
            {
                BudgetTable entry = null;
                if (glSetUp.businessYearEnd.Equals("0"))
                    entry = budgetEntries.Find(delegate (BudgetTable b)
                    {
                        return b.idCoa == acct.id && b.type == "-1" && b.year == options.startDate.Value.Year;
                    });
                else
                    entry = budgetEntries.Find(delegate (BudgetTable b)
                    {
                        return b.idCoa == acct.id && b.type == "-1" && b.year == (options.startDate.Value.Year + 1);
                    });


              
                // Each consolidated account adds at most one annual row, the first that matches.
                // Accounts without a row add nothing.
                if (entry != null)
                    amount =amount + entry.yearlyAmount;
            }
            return amount;
        }
        /// <summary>
        /// Sums, for each consolidated account, either the prorated yearly budget or the summed
        /// monthly rows. The department rule of getBudgetAmtByMonth applies to each account.
        /// </summary>
        private decimal SetBudgetAmountsConsolidatedFiscal(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts,int numOfMonths,
            ReportOptions options)
        {
            decimal amount = 0.0m;
            List<ChartOfAccountsTable> masterAccounts =
                accounts.FindAll(delegate (ChartOfAccountsTable a)
                {
                    return a.accountNumber > coa.accountNumber && a.accountNumber <= coa.accountConsolidateThru;
                });

            int month = int.Parse(glSetUp.businessYearEnd);
            if (glSetUp.yearlyBudgets)
            {
                // The start of the fiscal year is computed once and shared by all consolidated
                // accounts.
                DateTime start = GetStartOfFinancialYear(options.startDate.Value, month % 12 + 1);

                foreach (ChartOfAccountsTable acct in masterAccounts)
                {
                    amount =amount + getBudgetAmtByYear(acct.id, start.Year, numOfMonths);
                }
            }
            else
            {
                foreach (ChartOfAccountsTable acct in masterAccounts)
                {
                    amount =amount + getBudgetAmtByMonth(acct.id, options);
                }
            }
            
            return amount;
        }
        private decimal setBudgetAmountsConsolidated(ChartOfAccountsTable coa, List<ChartOfAccountsTable> accounts,int numOfMonths,
            ReportOptions options)
        {
            decimal amount = 0.0m;
            List<ChartOfAccountsTable> masterAccounts =
                accounts.FindAll(delegate (ChartOfAccountsTable a)
                {
                    return a.accountNumber > coa.accountNumber && a.accountNumber <= coa.accountConsolidateThru;
                });
            // For a calendar year the end date's year is passed, and for a fiscal year the start
            // date's year.
            if (glSetUp.yearlyBudgets)
            {
                foreach (ChartOfAccountsTable acct in masterAccounts)
                {
                    if (glSetUp.businessYearEnd.Equals("0"))
                        amount =amount + getBudgetAmtByYear(acct.id, options.endDate.Value.Year, numOfMonths);
                    else
                        amount =amount + getBudgetAmtByYear(acct.id, options.startDate.Value.Year, numOfMonths);
                }
            }
            else
            {
                foreach (ChartOfAccountsTable acct in masterAccounts)
                {
                    amount =amount + getBudgetAmtByMonth(acct.id, options);
                }
            }
            
            return amount;
        }
        /// <summary>
        /// Keeps actual rows from the calendar month and year of startDate only; endDate is not
        /// used. Every row that passes the transType test must have an entryDate, because .Value on
        /// a null one throws InvalidOperationException.
        /// </summary>
        private List<ReportBudgetComparativeTable> setActualGLEntries(ReportOptions options)
        {
            
            List<ReportBudgetComparativeTable> entries = allAccountsData.FindAll(delegate(ReportBudgetComparativeTable b)
            {
                return (b.transType > 0 || b.transType==-9) && b.entryDate.Value.Month == options.startDate.Value.Month && b.entryDate.Value.Year==options.startDate.Value.Year;
            });
            return entries;
        }
        private List<ReportBudgetComparativeTable> setYtdActualEntries( ReportOptions options)
        {
           
            List<ReportBudgetComparativeTable> entries = allAccountsData.FindAll(delegate(ReportBudgetComparativeTable b)
            {
                // Both ends are inclusive and compare full date-times, so a row timed later in the
                // day than endDate is left out. A null entryDate makes both comparisons false, so
                // that row is skipped.
                return (b.transType > 0 || b.transType==-9) && b.entryDate >= options.startDate.Value && b.entryDate <= options.endDate.Value;
            });
            return entries;
        }

        /// <summary>
        /// Returns the same three-letter names BuildMonthslist uses, so GetNumOfMonthsFiscal can
        /// find them in that list. Numbers outside 1 to 12 return an empty string.
        /// </summary>
        private string GetMonthString(int month)
        {
            if (month == 1)
                return "Jan";
            if (month == 2)
                return "Feb";
            if (month == 3)
                return "Mar";
            if (month == 4)
                return "Apr";
            if (month == 5)
                return "May";
            if (month == 6)
                return "Jun";
            if (month == 7)
                return "Jul";
            if (month == 8)
                return "Aug";
            if (month == 9)
                return "Sep";
            if (month == 10)
                return "Oct";
            if (month == 11)
                return "Nov";
            if (month == 12)
                return "Dec";
            return string.Empty;

        }
        /// <summary>
        /// Rotates the list to begin with the month after year-end. "6" gives GetRange(6, 6) =
        /// Jul..Dec followed by Jan..Jun. "12" gives an empty first range and then the whole list,
        /// Jan..Dec. Values outside 0 to 12 make GetRange throw, and non-numeric text makes
        /// int.Parse throw.
        /// </summary>
        private List<string> SetUpMonths(string yearEnd)
        {
            List<string> months = BuildMonthslist();
            if (yearEnd.Equals("0"))
                return months;
            else
            {
                int month = int.Parse(yearEnd);
                List<string> rrange = months.GetRange(month, (months.Count - month));
                rrange.AddRange(months.GetRange(0, month));
                return rrange;
            }
        }
        /// <summary>
        /// Builds a fresh twelve-entry list on each call, so no caller shares or changes another's
        /// list.
        /// </summary>
        private List<string> BuildMonthslist()
        {
            List<string> months = new List<string>();
            months = new List<string>();
            months.Add("Jan");
            months.Add("Feb");
            months.Add("Mar");
            months.Add("Apr");
            months.Add("May");
            months.Add("Jun");
            months.Add("Jul");
            months.Add("Aug");
            months.Add("Sep");
            months.Add("Oct");
            months.Add("Nov");
            months.Add("Dec");
            return months;
        }

        /// <summary>
        /// Returns the 1-based position of endMonth in the rotated list, which is the number of
        /// fiscal months from the first fiscal month through endMonth. With "6" and endMonth 9, Sep
        /// sits at index 2, so the result is 3. With "0" and endMonth 3, the result is 3.
        /// </summary>
        private int GetNumOfMonthsFiscal(string fiscalMonth, int endMonth)
        {
            int numOfMonths = 0;
            List<string> months = SetUpMonths(fiscalMonth);
            int i = 0;
            string month = GetMonthString(endMonth);
            // An endMonth outside 1 to 12 finds no match, so i runs past the twelve entries and
            // the indexer throws ArgumentOutOfRangeException.
            while (months[i] != month)
            {
                i++;
                numOfMonths++;
            }
            numOfMonths++;
            return numOfMonths;
        }
    }
}
