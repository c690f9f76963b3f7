/*
 * Builds the row lists that feed the budget-versus-actual income statement, its cover sheet and
 * its disclaimer letter. The main builder first computes amounts, and also percentages when
 * creditFirstByDefault is set. It then walks the account groups in fixed statement order. For each
 * non-empty group it merges that group's subheader and subtotal markers into the rows, regroups
 * the rows under them and appends the group totals, plus gross profit, net operating income and
 * net income rows. It reads and replaces form-level state: the group lists, subHeaders, glSetUp,
 * depts, customerReportInfo and glc. The cover sheet and disclaimer builders each return one row
 * whose spare string columns carry company address and date text.
 */
using C1.Win.C1Ribbon;
using C1.C1Report;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Xml.Serialization;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportBudgetComparativeIncomeStatement : Form
    {
        #region includeSubHeaderEntries
        /// <summary>
        /// Merges a group's subheader definitions into its account rows. Each definition yields a
        /// SUBHEADER row keyed by headerAccount and a SUBTOTAL row keyed by totalAccount, and the
        /// list is then sorted by account number so the markers bracket their accounts. Example:
        /// accounts 4010 and 4020 with header 4000 and total 4999 sort to 4000, 4010, 4020, 4999.
        /// With no definitions the list is returned unchanged and unsorted.
        /// </summary>
        private List<ReportBudgetComparativeTable> IncludeSubHeaderEntries(List<ReportBudgetComparativeTable>
                                                                 currentGLEntries,
                                                                 List<GLGroupChartOfAccountsTable>
                                                                 subHeadersFound)
        {
            if (subHeadersFound.Count > 0)
            {
                foreach (GLGroupChartOfAccountsTable subheader in subHeadersFound)
                {
                    ReportBudgetComparativeTable newGLEntryAdded = new ReportBudgetComparativeTable();
                    newGLEntryAdded.accountNumber = subheader.headerAccount;
                    newGLEntryAdded.accountName = subheader.headerName;
                    newGLEntryAdded.accountType = "SUBHEADER";
                    // The marker rows are added to the caller's list object before sorting, so the
                    // list passed in also gains them.
                    currentGLEntries.Add(newGLEntryAdded);
                }
                foreach (GLGroupChartOfAccountsTable subTotaler in subHeadersFound)
                {
                    ReportBudgetComparativeTable newGLEntryAdded2 = new ReportBudgetComparativeTable();
                    newGLEntryAdded2.accountNumber = subTotaler.totalAccount;
                    newGLEntryAdded2.accountName = subTotaler.totalName;
                    newGLEntryAdded2.accountType = "SUBTOTAL";
                    currentGLEntries.Add(newGLEntryAdded2);
                }
                // OrderBy builds a new list and is stable, so rows with equal account numbers keep
                // their insertion order.
                currentGLEntries = currentGLEntries.OrderBy(x => x.accountNumber).ToList();
            }//there was at least one subheader
            return currentGLEntries;
        }
        #endregion includeSubHeaderEntries
        #region setSubHeadersGroupEntries
        /// <summary>
        /// Turns a sorted group list, as produced by IncludeSubHeaderEntries, into display rows.
        /// Each SUBHEADER row becomes a block: an indented title, the GL accounts in its range, an
        /// underline row, a subtotal row and a blank row. All other rows are copied with a
        /// six-space indent. The index jump after each block relies on the SUBTOTAL marker sitting
        /// directly after the range's GL accounts in the sorted input.
        /// </summary>
        private List<ReportBudgetComparativeTable> SetSubHeadersGroupEntries(List<ReportBudgetComparativeTable>
                                                                    accountEntries)
        {
            List<ReportBudgetComparativeTable> listWithModifiedEntries
                                                                = new List<ReportBudgetComparativeTable>();
            List<ReportBudgetComparativeTable> accountsInRange = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable tempEntry = null;
            // Left empty so it prints as a blank spacer row. The same instance is appended after
            // every subtotal block in this call.
            ReportBudgetComparativeTable totalSeperator = new ReportBudgetComparativeTable();
            ReportBudgetComparativeTable headerSeperator = new ReportBudgetComparativeTable();
            // Only the amount columns are filled, so the underline sits under the numbers. This
            // one instance is reused after every range in the call.
            headerSeperator.actualAmountStr = "================";
            headerSeperator.actualBudgetAmountStr = "=================";
            headerSeperator.actualBudgetVarianceAmountStr = "===================";
            headerSeperator.ytdAmountStr = "===============";
            headerSeperator.ytdBudgetAmountStr = "=================";
            headerSeperator.ytdBudgetVarianceAmountStr = "===================";
            for (int i = 0; i < accountEntries.Count; i++)
            {
                // SUBHEADER rows carry only number, name and type, so the full definition with its
                // total account is looked up again in the form-level subHeaders list.
                if (accountEntries[i].accountType == "SUBHEADER")
                {
                    /*Determine if we are going to start adding entries right after header or
                        maybe if already there is only indentation*/
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(j => j.headerAccount
                                                               .Equals(accountEntries[i].accountNumber));
                    // Both range bounds are exclusive and only GLACCOUNT rows qualify, so the
                    // header and subtotal markers themselves are never summed into the subtotal.
                    accountsInRange = accountEntries.FindAll(j =>
                                                        j.accountNumber.CompareTo(rangeSubHeaderAccount.headerAccount) > 0
                                                                && j.accountNumber.CompareTo(rangeSubHeaderAccount.totalAccount) < 0
                                                                && j.accountType.Equals("GLACCOUNT"));
                    tempEntry = new ReportBudgetComparativeTable();
                    // The title row is indented eight spaces and has no amounts.
                    tempEntry.accountName = "        " + rangeSubHeaderAccount.headerName;
                    listWithModifiedEntries.Add(tempEntry);
                    //Subheader Name
                    listWithModifiedEntries.AddRange(accountsInRange);
                    //All entries of the range
                    listWithModifiedEntries.Add(headerSeperator);
                    //Constant seperator
                    ReportBudgetComparativeTable subTotalEntry = new ReportBudgetComparativeTable();
                    subTotalEntry.accountName = "      TOTAL " + rangeSubHeaderAccount.totalName;
                    // Subtotals are plain sums over the range's accounts, each passed through
                    // formatAmount. Only the string columns of the subtotal row are set; its
                    // numeric fields keep their defaults.
                    subTotalEntry.actualAmountStr = formatAmount(accountsInRange.Sum(j => j.actualAmount));
                    subTotalEntry.actualBudgetAmountStr = formatAmount(accountsInRange.Sum(j => j.actualBudgetAmount));
                    subTotalEntry.actualBudgetVarianceAmountStr = formatAmount(accountsInRange.Sum(j =>
                                                                            j.actualBudgetVarianceAmount));
                    subTotalEntry.ytdAmountStr = formatAmount(accountsInRange.Sum(j => j.ytdAmount));
                    subTotalEntry.ytdBudgetAmountStr = formatAmount(accountsInRange.Sum(j => j.ytdBudgetAmount));
                    subTotalEntry.ytdBudgetVarianceAmountStr = formatAmount(accountsInRange.Sum(j =>
                                                                            j.ytdBudgetVarianceAmount));
                    // Percentages are filled only under creditFirstByDefault, the same condition
                    // under which buildDataForBudgetComparativeReport calculates them. They are
                    // sums of the per-account percentages, not recomputed ratios.
                    if (glSetUp.creditFirstByDefault)
                    {
                        subTotalEntry.actualPercentageStr = formatPercentage(accountsInRange.Sum(j => j.actualPercentage));
                        subTotalEntry.actualBudgetVariancePercentageStr = formatPercentage(accountsInRange.Sum(j =>
                                                                            j.actualBudgetVariancePercentage));
                        subTotalEntry.ytdPercentageStr = formatPercentage(accountsInRange.Sum(j => j.ytdPercentage));
                        subTotalEntry.ytdBudgetVariancePercentageStr = formatPercentage(accountsInRange.Sum(j =>
                                                                            j.ytdBudgetVariancePercentage));
                    }
                    // After the block is written, the index jumps past the range accounts and the
                    // SUBTOTAL marker. Example: a header at index 3, accounts at 4 and 5 and the
                    // subtotal at 6 give i = 3 + 2 + 1 = 6, and the loop's i++ resumes at 7.
                    listWithModifiedEntries.Add(subTotalEntry);
                    //Subheader Total Name
                    listWithModifiedEntries.Add(totalSeperator);
                    //Constant seperator
                    i = i + accountsInRange.Count + 1 /*plus 1 because of the subtotal entry added*/;
                }
                else
                {
                    // A new row is built rather than changing the input row, so the input keeps
                    // its unindented name. This path covers accounts outside any range and any
                    // marker not skipped by the jump.
                    tempEntry = new ReportBudgetComparativeTable();
                    tempEntry.accountName = "      " + accountEntries[i].accountName;
                    tempEntry.accountNumber = accountEntries[i].accountNumber;
                    tempEntry.accountType = accountEntries[i].accountType;
                    tempEntry.actualAmount = accountEntries[i].actualAmount;
                    tempEntry.actualAmountStr = accountEntries[i].actualAmountStr;
                    tempEntry.actualPercentage = accountEntries[i].actualPercentage;
                    tempEntry.actualPercentageStr = accountEntries[i].actualPercentageStr;
                    tempEntry.actualBudgetAmount = accountEntries[i].actualBudgetAmount;
                    tempEntry.actualBudgetAmountStr = accountEntries[i].actualBudgetAmountStr;
                    tempEntry.actualBudgetVarianceAmount = accountEntries[i].actualBudgetVarianceAmount;
                    tempEntry.actualBudgetVarianceAmountStr = accountEntries[i].actualBudgetVarianceAmountStr;
                    tempEntry.actualBudgetVariancePercentage = accountEntries[i].actualBudgetVariancePercentage;
                    tempEntry.actualBudgetVariancePercentageStr = accountEntries[i].actualBudgetVariancePercentageStr;
                    tempEntry.ytdAmount = accountEntries[i].ytdAmount;
                    tempEntry.ytdAmountStr = accountEntries[i].ytdAmountStr;
                    tempEntry.ytdPercentage = accountEntries[i].ytdPercentage;
                    tempEntry.ytdPercentageStr = accountEntries[i].ytdPercentageStr;
                    tempEntry.ytdBudgetAmount = accountEntries[i].ytdBudgetAmount;
                    tempEntry.ytdBudgetAmountStr = accountEntries[i].ytdBudgetAmountStr;
                    tempEntry.ytdBudgetVarianceAmount = accountEntries[i].ytdBudgetVarianceAmount;
                    tempEntry.ytdBudgetVarianceAmountStr = accountEntries[i].ytdBudgetVarianceAmountStr;
                    tempEntry.ytdBudgetVariancePercentage = accountEntries[i].ytdBudgetVariancePercentage;
                    tempEntry.ytdBudgetVariancePercentageStr = accountEntries[i].ytdBudgetVariancePercentageStr;
                    listWithModifiedEntries.Add(tempEntry);
                }
            }
            return listWithModifiedEntries;
        }
        #endregion setSubHeadersGroupEntries
        #region buildDataForBudgetComparativeReport
        /// <summary>
        /// Assembles the full statement. Amounts must be calculated before percentages. Sections
        /// are appended in fixed order: sales or income, cost of sales, operating expense, other
        /// income, other expenses and provision for tax, followed by the net income or loss row.
        /// The group fields are replaced with their restructured lists.
        /// </summary>
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeReport(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> listWithModifiedEntries = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable seperatorLine = new ReportBudgetComparativeTable();
            // Fills the amount columns of the group lists from the report options; the percentage
            // pass that follows reads these amounts.
            calculateAmountEntriesByColumn(options);
            if (glSetUp.creditFirstByDefault) calculatePercentageEntriesByColumn();
            //percentages can only be calculated if the amounts have already been calculated     
            if (salesOrIncome.Count > 0)
            {
                // Subheader definitions are matched by exact group name, so a definition with a
                // different accountGroup spelling is never merged into this section.
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("SalesOrIncome"));
                if (subHeadersFound.Count > 0)
                {
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, subHeadersFound);
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }
                // The regrouped rows, with whatever setGroupTotals adds for the section, go into
                // the report in statement order.
                listWithModifiedEntries.AddRange(setGroupTotals(salesOrIncome, 6)/*6 is Sales or Income's option value*/);
            }
            if (costOfSales.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("CostOfSales"));
                if (subHeadersFound.Count > 0)
                {
                    costOfSales = IncludeSubHeaderEntries(costOfSales, subHeadersFound);
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }
                listWithModifiedEntries.AddRange(setGroupTotals(costOfSales, 7)/*7 is Cost of Sales' option value*/);
                // The gross profit row and a blank spacer row are added only when cost of sales
                // has rows, even if sales or income is empty.
                listWithModifiedEntries.Add(setGrossProfitTotals());
                listWithModifiedEntries.Add(seperatorLine);
            }
            if (operatingExpense.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("OperatingExpense"));
                if (subHeadersFound.Count > 0)
                {
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, subHeadersFound);
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }
                listWithModifiedEntries.AddRange(setGroupTotals(operatingExpense, 8)/*8 is Operating Expense's option value*/);
                // The net operating income row appears only when at least one later section has
                // rows. Otherwise the final net row follows operating expense directly.
                if (otherIncome.Count > 0 || otherExpenses.Count > 0 || provisionForTax.Count > 0)
                {
                    listWithModifiedEntries.Add(setNetOperatingIncomeTotals());
                    listWithModifiedEntries.Add(seperatorLine);
                }
            }
            if (otherIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("OtherIncome"));
                if (subHeadersFound.Count > 0)
                {
                    otherIncome = IncludeSubHeaderEntries(otherIncome, subHeadersFound);
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }
                listWithModifiedEntries.AddRange(setGroupTotals(otherIncome, 9)/*9 is Other Income's option value*/);
            }
            if (otherExpenses.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("OtherExpenses"));
                if (subHeadersFound.Count > 0)
                {
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, subHeadersFound);
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }
                listWithModifiedEntries.AddRange(setGroupTotals(otherExpenses, 10)/*10 is Other Expense's option value*/);
            }
            if (provisionForTax.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subHeadersFound = subHeaders.FindAll(i => i.accountGroup
                                                                                     .Equals("ProvisionForTax"));
                if (subHeadersFound.Count > 0)
                {
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, subHeadersFound);
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }
                listWithModifiedEntries.AddRange(setGroupTotals(provisionForTax, 11)/*11 is Provision for tax's option value*/);
            }
            // The net income or loss row is always appended, even when every group is empty.
            listWithModifiedEntries.Add(setNetOrIncomeLossTotals());
            //Add information of report, passing it into the report’s list
            MainDepartmentsTable selectedDept = null;
            // An idDept of 0 or -1 leaves selectedDept null, as does an id with no match in depts.
            // In those cases deptInfo stays empty; otherwise it reads "name | id".
            if (options.idDept != 0) //there was at least one dept selected
            {
                if (!options.idDept.Equals(-1))
                    selectedDept = depts.Find(i =>
                                          i.departmentID.Equals(options.idDept));
            }
            string deptInfo = string.Empty;
            if(selectedDept != null) deptInfo = selectedDept.departmentName+" | "+selectedDept.departmentID;
            // Nullable .Value throws InvalidOperationException when the date is missing, so both
            // option dates must be set before this runs.
            string startDateInfo = options.startDate.Value.ToShortDateString();
            string endDateInfo = options.endDate.Value.ToShortDateString();
            string reportName = "BUDGET VS ACTUAL INCOME STATEMENT";
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            // The default timestamp is the moment of building. It is replaced, along with the name
            // and texts, only when customerReportInfo exists and reports changedValues; the
            // department and dates always come from the options.
            string dateAndTime = DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString();
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    dateAndTime = customerReportInfo.dateAndTime;
                }
            }
            bool numericSortVendors = glSetUp.numericSortVendors;
            // Every row gets identical header values so the report can read them from any row.
            // Shared instances such as the separator rows are simply set more than once.
            // GetCompanyName runs one business-info query per row.
            for (int i = 0; i < listWithModifiedEntries.Count; i++)
            {
                listWithModifiedEntries[i].reportName = reportName;
                listWithModifiedEntries[i].deptStr = deptInfo;
                listWithModifiedEntries[i].startDateStr = startDateInfo;
                listWithModifiedEntries[i].endDateStr = endDateInfo;
                listWithModifiedEntries[i].businessName = GetCompanyName();
                listWithModifiedEntries[i].preparedBy = preparedBy;
                listWithModifiedEntries[i].closingStatement = closingStatement;
                listWithModifiedEntries[i].dateAndTime = dateAndTime;
                // showPageCount takes the numericSortVendors setup flag as is.
                listWithModifiedEntries[i].showPageCount = numericSortVendors;
            }
            return listWithModifiedEntries;
        }
        #endregion buildDataForBudgetComparativeReport
        #region buildDataForBudgetComparativeCoverSheetReport
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeCoverSheetReport(ReportOptions options)
        {
            List<ReportBudgetComparativeTable> listWithModifiedEntries = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable coverSheetEntry = new ReportBudgetComparativeTable();
            #region CompanyInfoCoverSheet
            MainBusinessInfoTable companyInfo = glc.populateMainBusinessInfo();
            if (companyInfo != null)
            {
                MainAddressInfoTable companyAddressInfo = glc.populateMainAddresInfo(companyInfo.idAddressInfo);
                coverSheetEntry.businessName = companyInfo.businessName;
                coverSheetEntry.actualAmountStr = companyAddressInfo.address1;

                coverSheetEntry.actualBudgetAmountStr = companyAddressInfo.city + ", " + companyAddressInfo.zip;
                coverSheetEntry.endDateStr = options.endDate.Value.ToShortDateString();
                // preparedBy is joined to the phone with a space. The result is cleared only when
                // it is exactly "/ ", for example when preparedBy is "/" and the phone is empty.
                coverSheetEntry.preparedBy = glSetUp.preparedBy + " " + companyAddressInfo.phone;
                /*If there's no info on phone textbox of Setup in the database perform the below lines*/
                if (coverSheetEntry.preparedBy.Equals("/ "))
                    coverSheetEntry.preparedBy = string.Empty;
            }
            #endregion CompanyInfoCoverSheet
            listWithModifiedEntries.Add(coverSheetEntry);
            return listWithModifiedEntries;
        }
        #endregion buildDataForBudgetComparativeCoverSheetReport
        #region buildDataForBudgetComparativeDisclaimerLetterReport
        /// <summary>
        /// Returns a single disclaimer letter row built like the cover sheet row, but without
        /// preparedBy. It adds today's date in long form and the Spanish name of the end date's
        /// month.
        /// </summary>
        private List<ReportBudgetComparativeTable> buildDataForBudgetComparativeDisclaimerLetterReport(ReportOptions options)
        {
            // Index 0 is blank so a month number indexes directly: month 3 gives "Marzo".
            string[] monthInSpanish = { string.Empty, "Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio",
                                        "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre" };
            List<ReportBudgetComparativeTable> listWithModifiedEntries = new List<ReportBudgetComparativeTable>();
            ReportBudgetComparativeTable coverSheetEntry = new ReportBudgetComparativeTable();
            #region CompanyInfoDisclaimerLetter
            MainBusinessInfoTable companyInfo = glc.populateMainBusinessInfo();
            if (companyInfo != null)
            {            
                MainAddressInfoTable companyAddressInfo = glc.populateMainAddresInfo(companyInfo.idAddressInfo);
                coverSheetEntry.businessName = companyInfo.businessName;
                coverSheetEntry.actualAmountStr = companyAddressInfo.address1;
                coverSheetEntry.actualBudgetAmountStr = companyAddressInfo.city + ", " + companyAddressInfo.zip;
                coverSheetEntry.endDateStr = options.endDate.Value.ToShortDateString();
            }
            DateTime currentDate = DateTime.Now;
            // The 'de' parts are literal text. The month name produced by MMMM follows the current
            // culture, not this array.
            coverSheetEntry.startDateStr = currentDate.ToString("dd 'de' MMMM 'de' yyyy");
            // endDateEntered is set whether or not a business record exists. Its .Value throws
            // when the end date is missing, and ytdAmountStr then carries the Spanish month name.
            coverSheetEntry.endDateEntered = options.endDate;
            coverSheetEntry.ytdAmountStr = monthInSpanish[coverSheetEntry.endDateEntered.Value.Month];
            #endregion CompanyInfoCoverSheet
            listWithModifiedEntries.Add(coverSheetEntry);
            return listWithModifiedEntries;
        }
        #endregion buildDataForBudgetComparativeDisclaimerLetterReport
        #region getMonthInString
        /// <summary>
        /// Maps 1 to 12 to the same Spanish names as the array in the disclaimer builder; any other
        /// value yields an empty string.
        /// </summary>
        private string getMonthInString(int month)
        {
            if (month == 1) return "Enero";
            else if (month == 2) return "Febrero";
            else if (month == 3) return "Marzo";
            else if (month == 4) return "Abril";
            else if (month == 5) return "Mayo";
            else if (month == 6) return "Junio";
            else if (month == 7) return "Julio";
            else if (month == 8) return "Agosto";
            else if (month == 9) return "Septiembre";
            else if (month == 10) return "Octubre";
            else if (month == 11) return "Noviembre";
            else if (month == 12) return "Diciembre";
            else return string.Empty;
        }
        #endregion getMonthInString

        #region getCompanyName
        /// <summary>
        /// Returns only the business name, or an empty string when no business record exists. It
        /// issues a fresh query on each call.
        /// </summary>
        private string GetCompanyName()
        {
            MainBusinessInfoTable companyInfo = glc.populateMainBusinessInfo();
            if (companyInfo != null)
                return companyInfo.businessName;
            else return string.Empty;
        }
        #endregion getCompanyName
        #region getCompanyName
        /// <summary>
        /// Differs from GetCompanyName only in letter case and in its result, which adds " / " and
        /// the businessID after the name; it is still empty without a record.
        /// </summary>
        private string getCompanyName()
        {
            MainBusinessInfoTable companyInfo = glc.populateMainBusinessInfo();
            if (companyInfo != null)
                return companyInfo.businessName + " / " + companyInfo.businessID;
            else return string.Empty;
        }
        #endregion getCompanyName
    }
}
