/*
 * Turns a '|'-separated list of chosen report names into generated reports. Each handler splits
 * ReportOptions.optionsChosen and loads account entries once. For each name it recognises, it sets
 * a subtitle and a .c1p path under reportPath, then passes them to createTheReport with data from
 * buildDataForPLReport or buildDataForPLSupportingScheduleReport. printTheReport routes a request
 * to plReportHandler or, when idDept is -1, to plReportHandlerOptionALL. The handlers share form
 * state in includeAccountNumbers, hidePercentSign and reportPath. The helpers below compute a
 * group sign, the base for percent-of-sales columns, and a count of rows with a nonzero amount,
 * reading glSetUp, salesOrIncome and costOfSales.
 */
using C1.C1Pdf;
using C1.Win.C1Input;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPL : Form
    {       
        #region Frequent methods

        /// <summary>
        /// Builds each report named in options.optionsChosen, in the order listed. It matches the
        /// same names and writes the same file names as PLReportNormalHandler; only the subtitles
        /// differ, using '&amp;' where that method spells out 'and'. For example, 'Profit and
        /// Loss|Cover Sheet' produces the Profit &amp; Loss report at ProfitAndLoss.c1p and then
        /// creates the cover sheet form.
        /// </summary>
        private void PLReportWithAccountNumbersHandler(ReportOptions options)
        {
            string subTitle = string.Empty, path = string.Empty, fileName = string.Empty;

            // Names are compared exactly and case-sensitively, so an entry with stray spaces or
            // different case matches nothing and is skipped without error. An entry listed twice
            // is built twice, with the same path both times.
            string[] strArray = options.optionsChosen.Split(new char[1]
            {
        '|'
            });
            // Runs once, before any report in the list is built.
            getAllAccountEntries(options);
            // The checks below are separate ifs rather than else-ifs, but each compares against a
            // different literal, so each entry triggers at most one branch.
            foreach (string a in strArray)

            {
                if (a.Equals("Profit and Loss"))
                {
                    subTitle = " Profit & Loss ";
                    fileName = "ProfitAndLoss";
                    // No separator is inserted between reportPath and the file name, so reportPath
                    // must already end with one for the file to land inside that folder.
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly)"))
                {
                    // The monthly variant calls the same builder with the same options as the
                    // plain one; here only its subtitle and file name differ.
                    subTitle = " Profit & Loss(Monthly) ";
                    fileName = "ProfitAndLossMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss with Percent of Sales"))
                {
                    // hidePercentSign is set to true and never cleared in this method, so after
                    // one percent-of-sales entry the flag stays true for every later entry in the
                    // same list.
                    this.hidePercentSign = true;
                    subTitle = " Profit & Loss with Percent of Sales ";
                    fileName = "ProfitAndLossPercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Profit & Loss(Monthly) with Percent of Sales ";
                    fileName = "ProfitAndLossPercentSalesMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Supporting Schedule"))
                {
                    subTitle = " Supporting Schedule ";
                    fileName = "SupportingSchedule";
                    path = this.reportPath + fileName + ".c1p";
                    // Supporting schedules take their rows from
                    // buildDataForPLSupportingScheduleReport instead of buildDataForPLReport.
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly)"))
                {
                    subTitle = " Supporting Schedule(Monthly) ";
                    fileName = "SupportingScheduleMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Supporting Schedule with Percent of Sales ";
                    fileName = "SupportingSchedulePercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Supporting Schedule(Monthly) with Percent of Sales ";
                    fileName = "SupportingScheduleMonthlyPercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Cover Sheet"))
                {
                    // The form is constructed but not kept, shown or disposed here, so anything it
                    // produces happens inside its constructor. It reads options.endDate.Value, so
                    // endDate must hold a value by this point.
                    new frmReportCoverSheet(options.endDate.Value);
                }
                if (a.Equals("Disclaimer Letter"))
                {
                    // Like the cover sheet, this form is only constructed, with the same end date.
                    new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }

        }

        /// <summary>
        /// Same flow, names and file names as PLReportWithAccountNumbersHandler, but the subtitles
        /// say 'and' instead of '&amp;'.
        /// </summary>
        private void PLReportNormalHandler(ReportOptions options)
        {
            string subTitle = string.Empty, path = string.Empty, fileName = string.Empty;

            string[] strArray = options.optionsChosen.Split(new char[1]
            {
        '|'
            });
            getAllAccountEntries(options);
            foreach (string a in strArray)

            {
                if (a.Equals("Profit and Loss"))
                {
                    subTitle = " Profit and Loss ";
                    fileName = "ProfitAndLoss";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly)"))
                {
                    subTitle = " Profit and Loss(Monthly) ";
                    fileName = "ProfitAndLossMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Profit and Loss with Percent of Sales ";
                    fileName = "ProfitAndLossPercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Profit and Loss(Monthly) with Percent of Sales ";
                    fileName = "ProfitAndLossPercentSalesMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Supporting Schedule"))
                {
                    subTitle = " Supporting Schedule ";
                    fileName = "SupportingSchedule";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly)"))
                {
                    subTitle = " Supporting Schedule(Monthly) ";
                    fileName = "SupportingScheduleMonthly";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Supporting Schedule with Percent of Sales ";
                    fileName = "SupportingSchedulePercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;
                    subTitle = " Supporting Schedule(Monthly) with Percent of Sales ";
                    fileName = "SupportingScheduleMonthlyPercentSales";
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Cover Sheet"))
                {
                    new frmReportCoverSheet(options.endDate.Value);
                }
                if (a.Equals("Disclaimer Letter"))
                {
                    new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }

        }

        /// <summary>
        /// The handler printTheReport uses when a single department is chosen, meaning idDept is
        /// not -1. Its subtitles and file names match PLReportNormalHandler.
        /// </summary>
        private void plReportHandler(ReportOptions options)
        {
            string subTitle = string.Empty, path = string.Empty, fileName = string.Empty;

            string[] strArray = options.optionsChosen.Split(new char[1]
            {
                            '|'
            });
            // Loaded once, before the loop, just as in the other two handlers.
            getAllAccountEntries(options);
            foreach (string a in strArray)

            {
                if (a.Equals("Profit and Loss"))
                {
                    // Both branches assign the same subtitle and file name, so
                    // includeAccountNumbers does not change either value here. The same holds for
                    // every report name below.
                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Profit and Loss ";
                        fileName = "ProfitAndLoss";
                    }
                    else
                    {
                        subTitle = " Profit and Loss ";
                        fileName = "ProfitAndLoss";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    // The path is computed before the data is built, and each report is created
                    // before the next entry is examined.
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly)"))
                {
                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Profit and Loss(Monthly) ";
                        fileName = "ProfitAndLossMonthly";
                    }
                    else
                    {
                        subTitle = " Profit and Loss(Monthly) ";
                        fileName = "ProfitAndLossMonthly";
                    }

                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss with Percent of Sales"))
                {
                    // Set before the title is chosen and, as in the other handlers, left set for
                    // the remaining entries.
                    this.hidePercentSign = true;

                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Profit and Loss with Percent of Sales ";
                        fileName = "ProfitAndLossPercentSales";
                    }
                    else
                    {
                        subTitle = " Profit and Loss with Percent of Sales ";
                        fileName = "ProfitAndLossPercentSales";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Profit and Loss(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;

                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Profit and Loss(Monthly) with Percent of Sales ";
                        fileName = "ProfitAndLossPercentSalesMonthly";
                    }
                    else
                    {
                        subTitle = " Profit and Loss(Monthly) with Percent of Sales ";
                        fileName = "ProfitAndLossPercentSalesMonthly";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLReport(options));
                }
                if (a.Equals("Supporting Schedule"))
                {
                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Supporting Schedule ";
                        fileName = "SupportingSchedule";
                    }
                    else
                    {
                        subTitle = " Supporting Schedule ";
                        fileName = "SupportingSchedule";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    // Supporting schedule entries, in all four variants below, use the supporting
                    // schedule builder.
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly)"))
                {
                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Supporting Schedule(Monthly) ";
                        fileName = "SupportingScheduleMonthly";
                    }
                    else
                    {
                        subTitle = " Supporting Schedule(Monthly) ";
                        fileName = "SupportingScheduleMonthly";
                    }

                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule with Percent of Sales"))
                {
                    this.hidePercentSign = true;

                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Supporting Schedule with Percent of Sales ";
                        fileName = "SupportingSchedulePercentSales";
                    }
                    else
                    {
                        subTitle = " Supporting Schedule with Percent of Sales ";
                        fileName = "SupportingSchedulePercentSales";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Supporting Schedule(Monthly) with Percent of Sales"))
                {
                    this.hidePercentSign = true;

                    if (includeAccountNumbers == true)
                    {
                        subTitle = " Supporting Schedule(Monthly) with Percent of Sales ";
                        fileName = "SupportingScheduleMonthlyPercentSales";
                    }
                    else
                    {
                        subTitle = " Supporting Schedule(Monthly) with Percent of Sales ";
                        fileName = "SupportingScheduleMonthlyPercentSales";
                    }
                    path = this.reportPath + fileName + ".c1p";
                    this.createTheReport(subTitle, path, this.buildDataForPLSupportingScheduleReport(options));
                }
                if (a.Equals("Cover Sheet"))
                {
                    // Needs options.endDate to have a value, like the other handlers.
                    new frmReportCoverSheet(options.endDate.Value);
                }
                if (a.Equals("Disclaimer Letter"))
                {
                    new frmReportDisclaimerLetter(options.endDate.Value);
                }
            }
        }

        #endregion Frequent methods

        #region strange Methods

        /// <summary>
        /// A true specialCase forces includeAccountNumbers to true; a false one leaves the flag as
        /// it was rather than clearing it. An empty optionsChosen builds nothing. An idDept of -1
        /// sends the request to plReportHandlerOptionALL, and any other value sends it to
        /// plReportHandler.
        /// </summary>
        private void printTheReport(ReportOptions options)
        {
            if (options.specialCase)
                this.includeAccountNumbers = true;
            if (options.optionsChosen != string.Empty)
            {
                if (options.optionsChosen != string.Empty)
                {
                    if (options.idDept == -1L)
                    {
                        this.plReportHandlerOptionALL(options);
                    }
                    else
                    {
                        this.plReportHandler(options);
                    }
                }
            }
        }

        /// <summary>
        /// Returns -1 for accounts whose idGroup is 7 or 10 and 1 for every other group. For
        /// example, idGroup 10 gives -1 and idGroup 3 gives 1.
        /// </summary>
        private int getGroupSign(ChartOfAccountsTable coa)
        {
            if (coa.idGroup == 7 || coa.idGroup == 10)
                return -1;
            else return 1;
        }

        /// <summary>
        /// Computes the base amount for percent-of-sales over the from-to period. With
        /// glSetUp.useGrossPercentage set, sales of 1000 and cost of sales of 400 give 600; without
        /// it, the result is 1000. Empty lists sum to zero, so the base itself can be zero.
        /// </summary>
        private decimal percentageFromToCalculations()
        {
            decimal result = new decimal();

            // Sums use the unsigned amounts, so the subtraction is a plain sales minus cost.
            if (glSetUp.useGrossPercentage)
                result =
                    salesOrIncome.Sum(x => x.amFromToNoSign)
                    - costOfSales.Sum(x => x.amFromToNoSign);
            else
                result = salesOrIncome.Sum(x => x.amFromToNoSign);

            return result;
        }

        /// <summary>
        /// Applies the same rule as percentageFromToCalculations to the year-to-date amounts held
        /// in amYTDNoSing.
        /// </summary>
        private decimal percentageYTDCalculations()
        {
            decimal result = new decimal();

            if (glSetUp.useGrossPercentage)
                result =
                    salesOrIncome.Sum(x => x.amYTDNoSing)
                    - costOfSales.Sum(x => x.amYTDNoSing);
            else
                result = salesOrIncome.Sum(x => x.amYTDNoSing);

            return result;
        }

        /// <summary>
        /// Counts the rows with a nonzero from-to or year-to-date amount. It works on a copy, so
        /// the caller's list keeps its rows. Rows of (0, 0), (5, 0) and (0, -3) give 2.
        /// </summary>
        private int excludeZeroAmounts(List<ReportPLTable> accounts)
        {
            List<ReportPLTable> dummyList = new List<ReportPLTable>();

            dummyList.AddRange(accounts);
            // A row is dropped only when both amounts are zero. Decimal equality ignores scale, so
            // 0 and 0.00 both match.
            dummyList.RemoveAll(s => s.amFromToNoSign == 0.00M && s.amYTDNoSing == 0.00M);

            return dummyList.Count();
        }

        #endregion strange Methods
    }
}
