/*
 * Builds the row lists that feed the comparative profit-and-loss report, its cover sheet and its
 * disclaimer letter, and formats their amounts and percentages. buildDataForComparativePLReport
 * calculates the column amounts, and the percentages when creditFirstByDefault is set. It then
 * walks six section lists (sales or income, cost of sales, operating expense, other income, other
 * expenses, provision for tax) in that fixed order. For each section it can expand sub-header
 * groups through IncludeSubHeaderEntries and SetSubHeadersGroupEntries, then appends section
 * totals and interleaves gross profit, net operating income and net income rows. All of this
 * shares form state: the section lists, subHeaders, glSetUp, glc, depts, hidePercentSign,
 * twoYearsPrior and customerReportInfo.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLComparativeNew : Form
    {
        #region Methods (12)

        //Private Methods (12)

		private List<ReportPLComparativeTable> SetSubHeadersGroupEntries(List<ReportPLComparativeTable> accountEntries)
        {
            // finalList is the output. accountGroupList is replaced on every INCOME group, so it
            // only ever holds the current group's members.
            List<ReportPLComparativeTable> finalList = new List<ReportPLComparativeTable>();
            List<ReportPLComparativeTable> accountGroupList = new List<ReportPLComparativeTable>();
            ReportPLComparativeTable newAccountTable = null;

            // newGrouSpacePair is the blank row added after each group total. newGroupSpacePair2
            // has every amount string set to "\0" and sits between a group's members and its total
            // row. Each is a single instance, so the same object reference is appended once per
            // group.
            ReportPLComparativeTable newGrouSpacePair = new ReportPLComparativeTable();
            ReportPLComparativeTable newGroupSpacePair2 = new ReportPLComparativeTable();

            newGroupSpacePair2.currPeriodAmtStr = "\0";
            newGroupSpacePair2.priorYearCurrAmtStr = "\0";
            newGroupSpacePair2.currDiffAmtStr = "\0";
            newGroupSpacePair2.ytdAmtStr = "\0";
            newGroupSpacePair2.priorYtdAmtStr = "\0";
            newGroupSpacePair2.priorYtdDiffAmtStr = "\0";

            // Any row whose accountType is "INCOME" opens a group keyed by its accountGroupID.
            // Every other row is copied through unchanged apart from its name prefix.
            for (int i = 0; i < accountEntries.Count; i++)
            {
                if (accountEntries[i].accountType == "INCOME")
                {
                    // Precondition: each INCOME row's accountGroupID must match a header with
                    // headerType "SUB". Find returns null otherwise, and the next line
                    // dereferences rangeSubHeaderAccount.id.
                    GLGroupChartOfAccountsTable rangeSubHeaderAccount = subHeaders.Find(delegate(GLGroupChartOfAccountsTable header) { return accountEntries[i].accountGroupID == header.id && header.headerType == "SUB"; });
                    // FindAll scans the entire input, not just the rows after i. It gathers every
                    // INCOME row with this group id in original list order, and that count also
                    // drives the index skip below.
                    accountGroupList = accountEntries.FindAll(delegate(ReportPLComparativeTable entry) { return entry.accountGroupID == rangeSubHeaderAccount.id && entry.accountType == "INCOME"; });

                    // The heading row carries only the sub-header's name and a "\0" type. Its
                    // amounts stay at the constructor's defaults.
                    newAccountTable = new ReportPLComparativeTable();
                    newAccountTable.accountName = "\0" + rangeSubHeaderAccount.headerName;
                    newAccountTable.accountType = "\0";
                    finalList.Add(newAccountTable);

                    // Group members are appended as the same objects from the input list. Only the
                    // non-INCOME branch below makes copies.
                    finalList.AddRange(accountGroupList);
                    finalList.Add(newGroupSpacePair2);

                    // The total row sums each decimal column over the group's members and formats
                    // it with formatAmount. For example, members with currPeriodAmt 100 and 250
                    // give a currPeriodAmtStr of 350 in currency format.
                    ReportPLComparativeTable newAccountTable2 = new ReportPLComparativeTable();
                    newAccountTable2.accountName = "\0" + rangeSubHeaderAccount.totalName;
                    newAccountTable2.accountType = "\0";

                    newAccountTable2.currPeriodAmtStr = formatAmount( accountGroupList.Sum(entry => entry.currPeriodAmt));
                    newAccountTable2.priorYearCurrAmtStr = formatAmount(accountGroupList.Sum(entry => entry.priorYearCurrAmt));
                    newAccountTable2.currDiffAmtStr = formatAmount(accountGroupList.Sum(entry => entry.currDiffAmt));

                    newAccountTable2.ytdAmtStr = formatAmount(accountGroupList.Sum(entry => entry.ytdAmt));
                    newAccountTable2.priorYtdAmtStr = formatAmount(accountGroupList.Sum(entry => entry.priorYtdAmt));
                    newAccountTable2.priorYtdDiffAmtStr = formatAmount(accountGroupList.Sum(entry => entry.priorYtdDiffAmt));

                    // Percentage totals are only filled when creditFirstByDefault is set. This is
                    // the same flag that gates calculatePercentageEntriesByColumn. Without it, the
                    // total row's percentage strings keep their defaults.
                    if (glSetUp.creditFirstByDefault)
                    {
                        newAccountTable2.currPeriodPerStr = formatPercentage(accountGroupList.Sum(entry => entry.currPeriodPer));
                        newAccountTable2.priorYearCurrPerStr = formatPercentage(accountGroupList.Sum(entry => entry.priorYearCurrPer));
                        newAccountTable2.ytdPerStr = formatPercentage(accountGroupList.Sum(entry => entry.ytdPer));
                        newAccountTable2.priorYtdPerStr = formatPercentage(accountGroupList.Sum(entry => entry.priorYtdPer));
                    }

                    finalList.Add(newAccountTable2);
                    finalList.Add(newGrouSpacePair);
                    // Skips past the rows just emitted as one group: the header row that precedes
                    // them plus the group's members. This assumes the group's rows sit together,
                    // directly after the header entry, as IncludeSubHeaderEntries lays them out.
                    // The loop's own i++ then moves to the next row, so a group of 3 at i=4
                    // resumes at i=8.
                    i = i + accountGroupList.Count;
                }
                else
                {
                    // Copies a non-INCOME row into a new object with "\0" prefixed to its name.
                    // Only the fields listed here are carried over; any other field, such as
                    // accountGroupID, keeps whatever the constructor gives it.
                    newAccountTable = new ReportPLComparativeTable();
                    newAccountTable.accountName = "\0" + accountEntries[i].accountName;
                    newAccountTable.accountNumber = accountEntries[i].accountNumber;
                    newAccountTable.accountType = accountEntries[i].accountType;
                    newAccountTable.currPeriodAmt = accountEntries[i].currPeriodAmt;
                    newAccountTable.currPeriodAmtStr = accountEntries[i].currPeriodAmtStr;
                    newAccountTable.currPeriodPer = accountEntries[i].currPeriodPer;
                    newAccountTable.currPeriodPerStr = accountEntries[i].currPeriodPerStr;
                    newAccountTable.priorYearCurrAmt = accountEntries[i].priorYearCurrAmt;
                    newAccountTable.priorYearCurrAmtStr = accountEntries[i].priorYearCurrAmtStr;
                    newAccountTable.priorYearCurrPer = accountEntries[i].priorYearCurrPer;
                    newAccountTable.priorYearCurrPerStr = accountEntries[i].priorYearCurrPerStr;
                    newAccountTable.currDiffAmt = accountEntries[i].currDiffAmt;
                    newAccountTable.currDiffAmtStr = accountEntries[i].currDiffAmtStr;
                    newAccountTable.ytdAmt = accountEntries[i].ytdAmt;
                    newAccountTable.ytdAmtStr = accountEntries[i].ytdAmtStr;
                    newAccountTable.ytdPer = accountEntries[i].ytdPer;
                    newAccountTable.ytdPerStr = accountEntries[i].ytdPerStr;
                    newAccountTable.priorYtdAmt = accountEntries[i].priorYtdAmt;
                    newAccountTable.priorYtdAmtStr = accountEntries[i].priorYtdAmtStr;
                    newAccountTable.priorYtdPer = accountEntries[i].priorYtdPer;
                    newAccountTable.priorYtdPerStr = accountEntries[i].priorYtdPerStr;
                    newAccountTable.priorYtdDiffAmt = accountEntries[i].priorYtdDiffAmt;
                    newAccountTable.priorYtdDiffAmtStr = accountEntries[i].priorYtdDiffAmtStr;
                    finalList.Add(newAccountTable);
                }
            }
            return finalList;
        }

		/// <summary>
		/// Assembles the main report's rows. Amounts come first, then optional percentages, then
		/// each non-empty section's rows and totals in fixed order. Finally it stamps every
		/// resulting row with the same header and footer values.
		/// </summary>
		private List<ReportPLComparativeTable> buildDataForComparativePLReport(ReportOptions options)
        {
            List<ReportPLComparativeTable> accountsDataRep = new List<ReportPLComparativeTable>();
            List<ReportPLComparativeTable> groupAmountList = new List<ReportPLComparativeTable>();
            // newAccount is one empty row reused as a spacer. The same reference can be added up
            // to twice, after gross profit and after net operating income.
            ReportPLComparativeTable newAccount = new ReportPLComparativeTable();

            calculateAmountEntriesByColumn(options);

            if (glSetUp.creditFirstByDefault)
                calculatePercentageEntriesByColumn();

            // Each section follows one pattern. It filters sub-headers by its activityType and, if
            // any exist, replaces the section field itself with the expanded list. It then passes
            // the list to setGroupTotals with the section's index, which runs 6 through 11 in
            // order.
            if (salesOrIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsSales = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "SALESINCOME"; });
                if (subGroupsSales.Count > 0)
                {
                    salesOrIncome = IncludeSubHeaderEntries(salesOrIncome, subGroupsSales);
                    salesOrIncome = SetSubHeadersGroupEntries(salesOrIncome);
                }
                groupAmountList.AddRange(setGroupTotals(salesOrIncome, 6));
            }

            if (costOfSales.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsCostOfSales = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "COSTOFSALES"; });
                if (subGroupsCostOfSales.Count > 0)
                {
                    costOfSales = IncludeSubHeaderEntries(costOfSales, subGroupsCostOfSales);
                    costOfSales = SetSubHeadersGroupEntries(costOfSales);
                }
                groupAmountList.AddRange(setGroupTotals(costOfSales, 7));
                // The gross profit row and its spacer only appear when cost of sales has rows.
                // With no cost of sales there is no gross profit line, even when sales exist.
                groupAmountList.Add(setGrossProfitTotals());
                groupAmountList.Add(newAccount);
            }

            if (operatingExpense.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsOperatingExpenses = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "EXPENSE"; });
                if (subGroupsOperatingExpenses.Count > 0)
                {
                    operatingExpense = IncludeSubHeaderEntries(operatingExpense, subGroupsOperatingExpenses);
                    operatingExpense = SetSubHeadersGroupEntries(operatingExpense);
                }
                groupAmountList.AddRange(setGroupTotals(operatingExpense, 8));
                // Net operating income is added only when operating expenses exist and at least
                // one later section (other income, other expenses or provision) has rows.
                if (otherIncome.Count > 0 || otherExpenses.Count > 0 || provisionForTax.Count > 0)
                {
                    groupAmountList.Add(setNetOperatingIncomeTotals());
                    groupAmountList.Add(newAccount);
                }
            }

            if (otherIncome.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsOtherIncome = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "OINCOME"; });
                if (subGroupsOtherIncome.Count > 0)
                {
                    otherIncome = IncludeSubHeaderEntries(otherIncome, subGroupsOtherIncome);
                    otherIncome = SetSubHeadersGroupEntries(otherIncome);
                }
                groupAmountList.AddRange(setGroupTotals(otherIncome, 9));
            }

            if (otherExpenses.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsOtherExpenses = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "OEXPENSE"; });
                if (subGroupsOtherExpenses.Count > 0)
                {
                    otherExpenses = IncludeSubHeaderEntries(otherExpenses, subGroupsOtherExpenses);
                    otherExpenses = SetSubHeadersGroupEntries(otherExpenses);
                }
                groupAmountList.AddRange(setGroupTotals(otherExpenses, 10));
            }

            if (provisionForTax.Count > 0)
            {
                List<GLGroupChartOfAccountsTable> subGroupsProvisionForTax = subHeaders.FindAll(delegate(GLGroupChartOfAccountsTable subHeader) { return subHeader.activityType == "PROVISION"; });
                if (subGroupsProvisionForTax.Count > 0)
                {
                    provisionForTax = IncludeSubHeaderEntries(provisionForTax, subGroupsProvisionForTax);
                    provisionForTax = SetSubHeadersGroupEntries(provisionForTax);
                }
                groupAmountList.AddRange(setGroupTotals(provisionForTax, 11));
            }

            // The net income or loss row is always appended, even when every section is empty.
            groupAmountList.Add(setNetOrIncomeLossTotals());

            string deptStr = string.Empty;
            MainDepartmentsTable dept = null;
            // idDept 0 leaves the department text empty. -1 and -2 map to fixed names. Any other
            // id is looked up in depts and shown as "name (departmentID)"; an id not found also
            // leaves it empty.
            if (options.idDept != 0)
            {
                if (options.idDept == -1)
                    deptStr = Constants.COMPANYWIDEDEPTSNAME;
                else if (options.idDept == -2)
                {
                    deptStr = Constants.UNDISTRIBUTEDNAME;
                }
                else
                {
                    dept = depts.Find(delegate(MainDepartmentsTable header) { return header.id == options.idDept; });
                    if (dept != null)
                        deptStr = dept.departmentName + " (" + dept.departmentID + ")";
                }
            }

            // Casting a null nullable DateTime throws InvalidOperationException, so startDate and
            // endDate must both be set.
            string startDateStr = ((DateTime)options.startDate).ToShortDateString();
            string endDateStr = ((DateTime)options.endDate).ToShortDateString();
            // The prior-period end date moves the end date back one year, or two when
            // twoYearsPrior is set. AddYears turns February 29 into February 28 when the target
            // year is not a leap year.
            string endDatePriorYearToDateStr = ((DateTime)options.endDate).AddYears(-1).ToShortDateString();

			if (twoYearsPrior)
				endDatePriorYearToDateStr = ((DateTime)options.endDate).AddYears(-2).ToShortDateString();
            
            string reportName = Constants.PLCOMPARATIVEREPORTNAME;
            string preparedBy = glSetUp.preparedBy;
            string closingStatement = glSetUp.closingStatement;
            // The timestamp is taken once, so every row shows the same value.
            string dateAndTime = DateTime.Now.ToShortDateString() + " -- " + DateTime.Now.ToLongTimeString();

            // Custom text replaces the defaults only when changedValues is true. An empty custom
            // dateAndTime blanks the timestamp, while any non-empty value leaves the generated one
            // in place.
            if (customerReportInfo != null)
            {
                if (customerReportInfo.changedValues)
                {
                    reportName = customerReportInfo.reportName;
                    preparedBy = customerReportInfo.preparedBy;
                    closingStatement = customerReportInfo.closingStatement;
                    if (customerReportInfo.dateAndTime == String.Empty)
                        dateAndTime = string.Empty;
                }
            }

            // showPageCount on every row is fed from the numericSortVendors setting.
            bool numericSortVendors = glSetUp.numericSortVendors;

            string businessName = GetCompanyName();

            // Only rows already in groupAmountList receive these values. Shared objects such as
            // the spacer rows are written once per occurrence, with identical values each time.
            for (int row = 0; row < groupAmountList.Count; row++)
            {
                groupAmountList[row].reportName = reportName;

                groupAmountList[row].deptStr = deptStr;
                groupAmountList[row].startDateStr = startDateStr;
                groupAmountList[row].endDateStr = endDateStr;
                groupAmountList[row].endDatePriorYearToDateStr = endDatePriorYearToDateStr;
                groupAmountList[row].businessName = businessName;

                groupAmountList[row].preparedBy = preparedBy;
                groupAmountList[row].closingStatement = closingStatement;
                groupAmountList[row].dateAndTime = dateAndTime;
                groupAmountList[row].showPageCount = numericSortVendors;
            }

            return groupAmountList;
        }

		/// <summary>
		/// Returns exactly one row, which is empty if no business record exists. The address is
		/// spread over currPeriodAmtStr (street) and priorYearCurrAmtStr ("city, zip"), and
		/// populateMainAddresInfo's result is used without a null check.
		/// </summary>
		private List<ReportPLComparativeTable> buildDataForComparativePLCoverSheetReport(ReportOptions options)
        {
            List<ReportPLComparativeTable> coverReportTable = new List<ReportPLComparativeTable>();

            ReportPLComparativeTable coverSheetLine = new ReportPLComparativeTable();
            MainBusinessInfoTable business = glc.populateMainBusinessInfo();

            if (business != null)
            {
                MainAddressInfoTable address = glc.populateMainAddresInfo(business.idAddressInfo);

                coverSheetLine.businessName = business.businessName;
                coverSheetLine.currPeriodAmtStr = address.address1;
                coverSheetLine.priorYearCurrAmtStr = address.city + ", " + address.zip;
                coverSheetLine.endDateStr = options.endDate.Value.ToShortDateString();

                coverSheetLine.preparedBy = glSetUp.preparedBy + " -- " + address.phone;

                // With empty preparedBy and phone, the concatenation yields just " -- ", which is
                // cleared. C# concatenation treats null parts as empty, so nulls end up here too.
                if (coverSheetLine.preparedBy.Equals(" -- "))
                    coverSheetLine.preparedBy = string.Empty;
            }

            coverReportTable.Add(coverSheetLine);

            return coverReportTable;
        }

		/// <summary>
		/// Also returns a single row, reusing the cover sheet's address slots. startDateStr and
		/// endDatePriorYearToDateStr are set even without a business record, and
		/// options.endDate.Value throws if endDate is null.
		/// </summary>
		private List<ReportPLComparativeTable> buildDataForComparativePLDisclaimerLetterReport(ReportOptions options)
        {
            List<ReportPLComparativeTable> disclaimerLetterReportTable = new List<ReportPLComparativeTable>();

            ReportPLComparativeTable disclaimerLetterReportLine = new ReportPLComparativeTable();
            MainBusinessInfoTable business = glc.populateMainBusinessInfo();

            if (business != null)
            {
                MainAddressInfoTable address = glc.populateMainAddresInfo(business.idAddressInfo);

                disclaimerLetterReportLine.businessName = business.businessName;
                disclaimerLetterReportLine.currPeriodAmtStr = address.address1;
                disclaimerLetterReportLine.priorYearCurrAmtStr = address.city + ", " + address.zip;
                disclaimerLetterReportLine.endDateStr = options.endDate.Value.ToShortDateString();
            }

			// Today's date in a long day-name, day, month-name, year pattern. Names follow the
			// current culture.
			disclaimerLetterReportLine.startDateStr = DateTime.Now.ToString("dddd, dd MMMM yyyy");
            // This field carries the end date's month name here, not a date.
            disclaimerLetterReportLine.endDatePriorYearToDateStr = getMonthInString(options.endDate.Value.Month);

            disclaimerLetterReportTable.Add(disclaimerLetterReportLine);

            return disclaimerLetterReportTable;
        }

		/// <summary>
		/// Maps 1 to 12 onto English month names regardless of culture. Any other value gives an
		/// empty string.
		/// </summary>
		private string getMonthInString(int month)
        {
            if (month == 1)
                return "January";
            else if (month == 2)
                return "February";
            else if (month == 3)
                return "March";
            else if (month == 4)
                return "April";
            else if (month == 5)
                return "May";
            else if (month == 6)
                return "June";
            else if (month == 7)
                return "July";
            else if (month == 8)
                return "August";
            else if (month == 9)
                return "September";
            else if (month == 10)
                return "October";
            else if (month == 11)
                return "November";
            else if (month == 12)
                return "December";
            else
                return string.Empty;
        }

		/// <summary>
		/// Returns the bare business name used in report headers. getCompanyName below differs only
		/// in case and appends the business ID in parentheses.
		/// </summary>
		private string GetCompanyName() {
			MainBusinessInfoTable business = glc.populateMainBusinessInfo();
			if (business != null)
				return business.businessName;
			else
				return string.Empty;
		}

        private string getCompanyName()
        {
            MainBusinessInfoTable business = glc.populateMainBusinessInfo();
            if (business != null)
                return business.businessName + " (" + business.businessID + ")";
            else
                return string.Empty;
        }

		/// <summary>
		/// Returns the share of wholeAmount as a percentage rounded to one decimal, and 0 when
		/// wholeAmount is zero. For example, 25 of 200 gives 12.5. Decimal.Round defaults to
		/// banker's rounding, so 12.25 becomes 12.2.
		/// </summary>
		private decimal calculatePercentage(decimal accountAmount, decimal wholeAmount)
        {
            if (wholeAmount != Decimal.Zero)
            {
                return Decimal.Round(accountAmount / wholeAmount * 100, 1);
            }
            else
                return Decimal.Zero;
        }

		/// <summary>
		/// Mutates each row in place and returns the same list. For example, currPeriodAmt 500 and
		/// priorYearCurrAmt 300 give currDiffAmt 200.
		/// </summary>
		private List<ReportPLComparativeTable> setIncreaseDecreaseAmounts(List<ReportPLComparativeTable> accounts)
        {
            foreach (ReportPLComparativeTable account in accounts)
            {
                account.currDiffAmt = account.currPeriodAmt - account.priorYearCurrAmt;
                account.priorYtdDiffAmt = account.ytdAmt - account.priorYtdAmt;
            }
            return accounts;
        }
       
		/// <summary>
		/// The "C" format follows the current culture's currency symbol, separators and
		/// negative-number style.
		/// </summary>
		private string formatAmount(decimal amount) {
			if (glSetUp.useSpecialSymbols)
				return amount.ToString("C");
			else
				return amount.ToString("C");
		}

		/// <summary>
		/// With useSpecialSymbols, formatting is handed to setPercentageBracket. Otherwise the
		/// value is shown with one decimal, so 12.345 becomes "12.3 %", or "12.3" when
		/// hidePercentSign is set.
		/// </summary>
		private string formatPercentage(decimal amount) {
			if (glSetUp.useSpecialSymbols)
				return setPercentageBracket(amount);

			else if (hidePercentSign)
				return amount.ToString("F1");
			else
				return amount.ToString("F1") + " %";
		}

		/// <summary>
		/// Negative values are shown in brackets with one decimal, e.g. -12.5 gives (12.5).
		/// </summary>
		private string setPercentageBracket(decimal amount) {
			if (amount < Decimal.Zero)
				return amount.ToString("0.0;(0.0)");
			else if (hidePercentSign)
				return amount.ToString("F1") + ")";
			else
				return amount.ToString("F1") + ") %";
		}

        #endregion Methods
    }
}
