/*
 * Writes edited general-ledger setup and year-end-close records back to the database, reads budget
 * rows, and turns stored vendor, department and date values into strings for reports. Each
 * database method puts a new MyDatabaseContext in the shared dbMyDB field, opens its connection,
 * runs one query or update, shows a caught exception in a message box, and closes the connection
 * in finally. The vendor and department helpers search the vendors and depts fields, which
 * initDataForReports fills. That call must come before the helpers.
 */
using C1.Win.C1Ribbon;
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Data.SqlServerCe;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using System.Linq.Expressions;
using System.Data.Common;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Uses the connection string passed in, not strConnString, so the caller chooses the
        /// database. If no row matches the id, nothing is written and no message appears. The
        /// method returns void, so the caller cannot tell a missing row or a caught error from
        /// success.
        /// </summary>
        public void updateGLYearEndClose(GLYearEndCloseTable yearEndClose, String glYearEndCloseStrConn)
        {
            try
            {
                // dbMyDB is shared with every other database method in this class, and each call
                // replaces it.
                dbMyDB = new MyDatabaseContext(glYearEndCloseStrConn);

                dbMyDB.Connection.Open();

                Table<GL_YearEndClose> tGlYearEndClose = this.dbMyDB.GL_YearEndClose;

                // FirstOrDefault gives null when no row has this id, and the null check below then
                // skips the update.
                GL_YearEndClose glYearEndClose = tGlYearEndClose.Where(f => f.Id == yearEndClose.id).FirstOrDefault();

                if (glYearEndClose != null)
                {
                    glYearEndClose.Date = yearEndClose.date;
                    glYearEndClose.DateStamp = yearEndClose.dateStamp;
                    glYearEndClose.Password = yearEndClose.password;
                    // Id gets the value the row was just matched on, so the key stays the same.
                    glYearEndClose.Id = yearEndClose.id;
                    // SubmitChanges writes the fields changed on the tracked row back in one
                    // update.
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GLSetup - updateGLYearEndClose");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        /// <summary>
        /// Returns 0 on success and also when no setup row matches the id, so 0 does not prove a
        /// row was written. Returns -1 only when an exception is caught. Every column of the
        /// matched row is overwritten from glSetupTable, so callers must pass a fully filled
        /// object, not just the changed fields.
        /// </summary>
        public int updateGLSetup(GLSetupTable glSetupTable)
        {
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);

                dbMyDB.Connection.Open();

                Table<GL_Setup> tGlSetup = this.dbMyDB.GL_Setup;

                GL_Setup glSetup = tGlSetup.Where(f => f.Id == glSetupTable.id).FirstOrDefault();

                if (glSetup != null)
                {
                    glSetup.AutoNumberVendors = glSetupTable.autoNumberVendors;
                    glSetup.BSNetProfitOrLoss = glSetupTable.BSNetProfitOrLoss;
                    glSetup.BusinessYearEnd = glSetupTable.businessYearEnd;
                    glSetup.CheckUnpostedItems = glSetupTable.checkUnpostedItems;
                    glSetup.ClosingStatement = glSetupTable.closingStatement;
                    glSetup.CreditFirstByDefault = glSetupTable.creditFirstByDefault;
                    glSetup.EFTPSPinNumber = glSetupTable.EFTPSPinNumber;
                    glSetup.EndCostAcct_CR = glSetupTable.endCostAcctCR;
                    glSetup.EndInventoryAcct_CR = glSetupTable.endInventoryAcctCR;
                    glSetup.EndSalesAcct_CR = glSetupTable.endSalesAcctCR;
                    glSetup.ExtraDescriptionOnGL = glSetupTable.extraDescriptionOnGL;
                    glSetup.ExtraDescriptionOnJournals = glSetupTable.extraDescriptionOnJournals;
                    glSetup.NumericSortVendors = glSetupTable.numericSortVendors;
                    glSetup.Open3 = glSetupTable.open3;
                    glSetup.Open4 = glSetupTable.open4;
                    glSetup.Open5 = glSetupTable.open5;
                    glSetup.PageBreakAfterAccounts = glSetupTable.pageBreakAfterAccounts;
                    glSetup.PageBreakAfterAccountsSS = glSetupTable.pageBreakAfterAccountsSS;
                    glSetup.PageBreakAfterGrossProfitPL = glSetupTable.pageBreakAfterGrossProfitPL;
                    glSetup.PageBreakAfterOperIncomePL = glSetupTable.pageBreakAfterOperIncomePL;
                    glSetup.PageBreakAfterTotalAssetsBS = glSetupTable.pageBreakAfterTotalAssetsBS;
                    glSetup.PLSGrossProfit = glSetupTable.PLSGrossProfit;
                    glSetup.PLSNetIncomeOrLoss = glSetupTable.PLSNetIncomeOrLoss;
                    glSetup.PLSNetOperIncome = glSetupTable.PLSNetOperIncome;
                    glSetup.PreparedBy = glSetupTable.preparedBy;
                    glSetup.PrintInventoryPL = glSetupTable.printInventoryPL;
                    glSetup.ReportHeader1 = glSetupTable.reportHeader1;
                    glSetup.ReportHeader2 = glSetupTable.reportHeader2;
                    glSetup.ReportHeader3 = glSetupTable.reportHeader3;
                    glSetup.ReportHeader4 = glSetupTable.reportHeader4;
                    glSetup.SeparateDepositAmounts = glSetupTable.separateDepositAmounts;
                    glSetup.StartCostAcct_CR = glSetupTable.startCostAcctCR;
                    glSetup.StartInventoryAcct_CR = glSetupTable.startInventoryAcctCR;
                    glSetup.StartSalesAcct_CR = glSetupTable.startSalesAcctCR;
                    glSetup.SuppressDeptCodesOnGL = glSetupTable.suppressDeptCodesOnGL;
                    glSetup.UseAnnualBudget = glSetupTable.useAnnualBudget;
                    glSetup.UseGrossPercentage = glSetupTable.useGrossPercentage;
                    glSetup.UseSpecialSymbols = glSetupTable.useSpecialSymbols;
                    glSetup.YearlyBudgets = glSetupTable.yearlyBudgets;
                    glSetup.Id = glSetupTable.id;
                    glSetup.RetainedDisplayedPeriod = glSetupTable.retainedDisplayedPeriod;
                    glSetup.TruncateCentsOnBalanceSheet = glSetupTable.truncateCentsOnBalanceSheet;
                    glSetup.PreviewChecksOnTheScreen = glSetupTable.previewChecksOnTheScreen;
                    glSetup.RetainedMonth = glSetupTable.retainedMonth;
                    glSetup.RetainedYear = glSetupTable.retainedYear;
                    // The source property name differs from the column name here, so keep both
                    // ends when renaming.
                    glSetup.DoNotIncrementCheckNumberInGL = glSetupTable.doNotIncrementGlEntryCheck;
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GLSetup - updateGLSetup");
                // The finally block still closes the connection before -1 reaches the caller.
                return -1;
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return 0;
        }

        /// <summary>
        /// Fills the vendors and depts fields that getDept(long?), getDescription, getVendorId and
        /// GetVendorType1099 search. Those helpers see only the data loaded by the latest call.
        /// </summary>
        public void initDataForReports()
        {
                vendors = readMainVendors();
                depts = readMainDepartments();

        }

        /// <summary>
        /// Searches the list passed in instead of the depts field. Gives an empty string when id is
        /// null or no entry matches. For example, id 4 with no department whose id is 4 gives "".
        /// </summary>
        private String getDept(long? id, List<MainDepartmentsTable> deptEntries)
        {
            if (id.HasValue)
            {
                MainDepartmentsTable dept = deptEntries.Find(i => i.id == id.Value);
                if (dept != null)
                    return dept.departmentID;
            }
            return String.Empty;
        }

        private string getDept(long? id)
        {
            if (id.HasValue)
            {
                // After this remap, id 1 returns the departmentID of the row whose id is 0, or ""
                // if there is no such row. A real department with id 1 can never be returned by
                // this overload.
                if (id == 1) // Take care of legacy value of unused dept
                    id = 0;
                MainDepartmentsTable dept = depts.Find(i => i.id == id.Value);

                if (dept != null)
                    return dept.departmentID;
            }
            return String.Empty;
        }

        /// <summary>
        /// When the vendor id is null or 0, the free-text description is used, or "Not Available"
        /// if it is null. Otherwise the vendor's name is returned. If that vendor is not in the
        /// list, the result is "", not the description.
        /// </summary>
        private string getDescription(long? idVendor, string description)
        {
            // A null idVendor makes idVendor == 0 false, so the HasValue test is what catches
            // null.
            if (idVendor == 0 || !idVendor.HasValue) 
            {
                if (description != null)
                    return description;
                else
                    return "Not Available";    
            }
            else
            {
                MainVendorTable vendor = vendors.Find( i => i.id == idVendor.Value);

                if (vendor != null)
                    return vendor.vendorName;

                return String.Empty;
            }
        }
        /// <summary>
        /// Follows the same null-or-zero rule as getDescription but returns the vendor's ID code.
        /// An unknown vendor and a missing vendor both give "".
        /// </summary>
        private string getVendorId(long? idVendor)
        {
            if (idVendor == 0 || !idVendor.HasValue)
            {
                return String.Empty;
            }
            else
            {
                MainVendorTable vendor = vendors.Find(i => i.id == idVendor.Value);

                if (vendor != null)
                    return vendor.vendorID;

                return String.Empty;
            }


        }
        /// <summary>
        /// Returns the vendor's type1099 value under the same null-or-zero rule. The result can
        /// still be null if the vendor row holds a null there.
        /// </summary>
        private string GetVendorType1099(long? idVendor)
        {
            if (idVendor == 0 || !idVendor.HasValue)
            {
                return String.Empty;
            }
            else
            {
                MainVendorTable vendor = vendors.Find(i => i.id == idVendor.Value);

                if (vendor != null)
                    return vendor.type1099;

                return String.Empty;
            }


        }

        /// <summary>
        /// Formats as two-digit day, abbreviated month name and two-digit year with hyphens. The
        /// month name follows the current culture. A null date gives "".
        /// </summary>
        String getDate(DateTime? holdDate)
        {
            if (holdDate.HasValue)
                return holdDate.Value.ToString("dd-MMM-yy");
            else
                return String.Empty;
        }

        /// <summary>
        /// Joins the name and ID with no space. For example, name "Main" and ID "7" give "Main(7)".
        /// Gives "" when readMainBusinessInfo returns null.
        /// </summary>
        public string getBusinessName()
        {
            MainBusinessInfoTable businessInfo = readMainBusinessInfo();

            if (businessInfo != null)
                return businessInfo.businessName + "(" + businessInfo.businessID + ")";
            else
                return String.Empty;
        }


        /// <summary>
        /// Gives "" only when no setup is read. If the setup exists but preparedBy is null, null is
        /// returned.
        /// </summary>
        public string getPreparedBy()
        {
            GLSetupTable setup = readGLSetup();
            if (setup != null)
                return setup.preparedBy;
            else
                return String.Empty;
            
        }

        /// <summary>
        /// Reads every budget row with no filter. A null chart account, department or month becomes
        /// 0, so a 0 there means "not set" rather than a real id or month.
        /// </summary>
        public List<BudgetTable> readBudget()
        {
            List<BudgetTable> results = new List<BudgetTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);

                dbMyDB.Connection.Open();

                Table<GL_Budget> tGlBudget = this.dbMyDB.GL_Budget;

                // ToList runs the query. If it throws, results keeps the empty list created above,
                // and the caller gets an empty list rather than an error.
                results = tGlBudget.Select(budget => new BudgetTable
                {
                    idCoa = budget.IdChartOfAccounts == null ? 0 : (long) budget.IdChartOfAccounts,
                    idDept = budget.IdDepartment == null ? 0 : (long)budget.IdDepartment,
                    id = budget.Id,
                    month = budget.Month == null ? 0 : (int)budget.Month,
                    year = (int)budget.Year,
                    monthlyAmount = (decimal)budget.MonthlyAmount,
                    yearlyAmount = (decimal)budget.YearlyAmount
                }).ToList();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GLReports - readBudget");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return results;

        }

        /// <summary>
        /// Filters by year only, so months outside the exact dates are still returned. For example,
        /// a range from March of one year to February of the next returns all twelve months of both
        /// years. Callers must trim by month themselves.
        /// </summary>
        public List<BudgetTable> ReadBudget(DateTime startDate, DateTime endDate)
        {
            List<BudgetTable> results = new List<BudgetTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);

                dbMyDB.Connection.Open();

                Table<GL_Budget> tGlBudget = this.dbMyDB.GL_Budget;

                // Unlike readBudget, the chart account id is cast straight to long here, with no
                // fallback to 0.
                results = tGlBudget.Where(record => record.Year >= startDate.Year && record.Year <= endDate.Year).Select(budget => new BudgetTable
                {
                    id = budget.Id,
                    idCoa = (long) budget.IdChartOfAccounts,
                    idDept = budget.IdDepartment == null ? 0 : (long)budget.IdDepartment,
                    month = budget.Month == null ? 0 : (int)budget.Month,
                    year = (int)budget.Year,
                    monthlyAmount = (decimal)budget.MonthlyAmount,
                    yearlyAmount = (decimal)budget.YearlyAmount
                }).ToList();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "GLReports - GetBudget");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return results;

        }
    }
}
