/*
 * Reads the general-ledger setup row and the general-ledger master rows from the database through
 * LINQ to SQL, and copies them into the program's own GLSetupTable and GLMasterTable objects. Each
 * method builds a new MyDatabaseContext into the shared dbMyDB field, opens its connection, runs
 * the query, and closes the connection in a finally block. Each call therefore overwrites whatever
 * context the previous call left in dbMyDB. The overloads that take a connection string read from
 * a database other than the one in strConnString. Errors are not thrown to callers: they are shown
 * in a message box, and the method returns whatever it had built so far.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        /// <summary>
        /// Returns null when GL_Setup has no rows; otherwise it copies the row's columns into a new
        /// GLSetupTable, using the connection in strConnString.
        /// </summary>
        public GLSetupTable readGLSetup()
        {
            // Read GL_Setup - only 1 row
            GLSetupTable tblGLSetup = new GLSetupTable();
            try
            {
                // The new context goes into the shared dbMyDB field, overwriting the context a
                // previous call left there; the finally block below closes whatever dbMyDB holds
                // at that point.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // read GL_setup table
                Table<GL_Setup> tblGL_Setup = dbMyDB.GL_Setup;
                IQueryable<GL_Setup> qryResultGLSetup = from O in tblGL_Setup select O;
                // Count() runs its own query before the loop reads the rows. Returning null here
                // still passes through the finally block, so the connection is closed.
                if (qryResultGLSetup.Count() == 0)
                {
                    return null;
                }
                // Every row is copied into the same object, so if more than one row exists, the
                // last one read wins. The query has no orderby, so which row comes last depends on
                // the database.
                foreach (GL_Setup record in qryResultGLSetup)
                {
                    // .Value on a nullable column throws InvalidOperationException when the column
                    // is null. The catch below handles it, so the caller gets a GLSetupTable
                    // filled only up to the failing column rather than null.
                    tblGLSetup.autoNumberVendors = record.AutoNumberVendors.Value;
                    tblGLSetup.BSNetProfitOrLoss = record.BSNetProfitOrLoss;
                    tblGLSetup.businessYearEnd = record.BusinessYearEnd;
                    tblGLSetup.checkUnpostedItems = record.CheckUnpostedItems.Value;
                    tblGLSetup.closingStatement = record.ClosingStatement;
                    tblGLSetup.creditFirstByDefault = record.CreditFirstByDefault.Value;
                    tblGLSetup.EFTPSPinNumber = record.EFTPSPinNumber;
                    tblGLSetup.endCostAcctCR = record.EndCostAcct_CR;
                    tblGLSetup.endInventoryAcctCR = record.EndInventoryAcct_CR;
                    tblGLSetup.endSalesAcctCR = record.EndSalesAcct_CR;
                    tblGLSetup.extraDescriptionOnGL = record.ExtraDescriptionOnGL.Value;
                    tblGLSetup.extraDescriptionOnJournals = record.ExtraDescriptionOnJournals.Value;
                    tblGLSetup.id = record.Id;
                    tblGLSetup.numericSortVendors = record.NumericSortVendors.Value;
                    tblGLSetup.open3 = record.Open3;
                    tblGLSetup.open4 = record.Open4;
                    tblGLSetup.open5 = record.Open5;
                    // Replace removes every apostrophe anywhere in the string, not only a leading
                    // one. A null column here throws NullReferenceException, which the same catch
                    // handles.
                    tblGLSetup.pageBreakAfterAccounts = record.PageBreakAfterAccounts.Replace("'", ""); // to clear value of'0
                    tblGLSetup.pageBreakAfterAccountsSS = record.PageBreakAfterAccountsSS.Replace("'", ""); // to clear value of'0
                    tblGLSetup.pageBreakAfterGrossProfitPL = record.PageBreakAfterGrossProfitPL.Value;
                    tblGLSetup.pageBreakAfterOperIncomePL = record.PageBreakAfterOperIncomePL.Value;
                    tblGLSetup.pageBreakAfterTotalAssetsBS = record.PageBreakAfterTotalAssetsBS.Value;
                    tblGLSetup.PLSGrossProfit = record.PLSGrossProfit;
                    tblGLSetup.PLSNetIncomeOrLoss = record.PLSNetIncomeOrLoss;
                    tblGLSetup.PLSNetOperIncome = record.PLSNetOperIncome;
                    tblGLSetup.preparedBy = record.PreparedBy;
                    tblGLSetup.printInventoryPL = record.PrintInventoryPL.Value;
                    tblGLSetup.reportHeader1 = record.ReportHeader1;
                    tblGLSetup.reportHeader2 = record.ReportHeader2;
                    tblGLSetup.reportHeader3 = record.ReportHeader3;
                    tblGLSetup.reportHeader4 = record.ReportHeader4;
                    tblGLSetup.separateDepositAmounts = record.SeparateDepositAmounts.Value;
                    tblGLSetup.startCostAcctCR = record.StartCostAcct_CR;
                    tblGLSetup.startInventoryAcctCR = record.StartInventoryAcct_CR;
                    tblGLSetup.startSalesAcctCR = record.StartSalesAcct_CR;
                    tblGLSetup.suppressDeptCodesOnGL = record.SuppressDeptCodesOnGL.Value;
                    tblGLSetup.useAnnualBudget = record.UseAnnualBudget.Value;
                    tblGLSetup.useGrossPercentage = record.UseGrossPercentage.Value;
                    tblGLSetup.useSpecialSymbols = record.UseSpecialSymbols.Value;
                    tblGLSetup.yearlyBudgets = record.YearlyBudgets.Value;
                    tblGLSetup.retainedDisplayedPeriod = record.RetainedDisplayedPeriod.Value;
                    tblGLSetup.truncateCentsOnBalanceSheet = record.TruncateCentsOnBalanceSheet.Value;
                    tblGLSetup.previewChecksOnTheScreen = record.PreviewChecksOnTheScreen.Value;
                    tblGLSetup.retainedMonth = record.RetainedMonth;
                    tblGLSetup.retainedYear = record.RetainedYear;
                    
                    // This is the only nullable column in this method with a null check; a missing
                    // value reads as false instead of raising an exception.
                    if (record.DoNotIncrementCheckNumberInGL != null)
                        tblGLSetup.doNotIncrementGlEntryCheck = record.DoNotIncrementCheckNumberInGL.Value;
                    else
                        tblGLSetup.doNotIncrementGlEntryCheck = false;
                }
            }
            catch (Exception ex)
            {
                // The error is shown to the user and then swallowed. Execution falls through to
                // return tblGLSetup, so callers cannot tell a failed read from a successful one
                // except by inspecting its fields.
                MessageBox.Show(ex.Message, "gl_setup");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return tblGLSetup;
        }

        /// <summary>
        /// Performs the same read as readGLSetup(), but against the database named by
        /// glSetupStrConn. Unlike the parameterless version, it keeps apostrophes in the two
        /// page-break strings. It also never assigns doNotIncrementGlEntryCheck, so that field
        /// keeps whatever value a new GLSetupTable starts with.
        /// </summary>
        public GLSetupTable readGLSetup(string glSetupStrConn) 
        {
            // Read GL_Setup - only 1 row
            GLSetupTable tblGLSetup = new GLSetupTable();
            try
            {
                // This also overwrites the shared dbMyDB, so after this call dbMyDB refers to the
                // other database until the next method builds a new context.
                dbMyDB = new MyDatabaseContext(glSetupStrConn);
                dbMyDB.Connection.Open();
                // read GL_setup table
                Table<GL_Setup> tblGL_Setup = dbMyDB.GL_Setup;
                IQueryable<GL_Setup> qryResultGLSetup = from O in tblGL_Setup select O;
                // As in the other overload, an empty table gives null, while a failure inside the
                // try gives a partly filled object.
                if (qryResultGLSetup.Count() == 0)
                {
                    return null;
                }
                foreach (GL_Setup record in qryResultGLSetup)
                {
                    tblGLSetup.autoNumberVendors = record.AutoNumberVendors.Value;
                    tblGLSetup.BSNetProfitOrLoss = record.BSNetProfitOrLoss;
                    tblGLSetup.businessYearEnd = record.BusinessYearEnd;
                    tblGLSetup.checkUnpostedItems = record.CheckUnpostedItems.Value;
                    tblGLSetup.closingStatement = record.ClosingStatement;
                    tblGLSetup.creditFirstByDefault = record.CreditFirstByDefault.Value;
                    tblGLSetup.EFTPSPinNumber = record.EFTPSPinNumber;
                    tblGLSetup.endCostAcctCR = record.EndCostAcct_CR;
                    tblGLSetup.endInventoryAcctCR = record.EndInventoryAcct_CR;
                    tblGLSetup.endSalesAcctCR = record.EndSalesAcct_CR;
                    tblGLSetup.extraDescriptionOnGL = record.ExtraDescriptionOnGL.Value;
                    tblGLSetup.extraDescriptionOnJournals = record.ExtraDescriptionOnJournals.Value;
                    tblGLSetup.id = record.Id;
                    tblGLSetup.numericSortVendors = record.NumericSortVendors.Value;
                    tblGLSetup.open3 = record.Open3;
                    tblGLSetup.open4 = record.Open4;
                    tblGLSetup.open5 = record.Open5;
                    tblGLSetup.pageBreakAfterAccounts = record.PageBreakAfterAccounts;
                    tblGLSetup.pageBreakAfterAccountsSS = record.PageBreakAfterAccountsSS;
                    tblGLSetup.pageBreakAfterGrossProfitPL = record.PageBreakAfterGrossProfitPL.Value;
                    tblGLSetup.pageBreakAfterOperIncomePL = record.PageBreakAfterOperIncomePL.Value;
                    tblGLSetup.pageBreakAfterTotalAssetsBS = record.PageBreakAfterTotalAssetsBS.Value;
                    tblGLSetup.PLSGrossProfit = record.PLSGrossProfit;
                    tblGLSetup.PLSNetIncomeOrLoss = record.PLSNetIncomeOrLoss;
                    tblGLSetup.PLSNetOperIncome = record.PLSNetOperIncome;
                    tblGLSetup.preparedBy = record.PreparedBy;
                    tblGLSetup.printInventoryPL = record.PrintInventoryPL.Value;
                    tblGLSetup.reportHeader1 = record.ReportHeader1;
                    tblGLSetup.reportHeader2 = record.ReportHeader2;
                    tblGLSetup.reportHeader3 = record.ReportHeader3;
                    tblGLSetup.reportHeader4 = record.ReportHeader4;
                    tblGLSetup.separateDepositAmounts = record.SeparateDepositAmounts.Value;
                    tblGLSetup.startCostAcctCR = record.StartCostAcct_CR;
                    tblGLSetup.startInventoryAcctCR = record.StartInventoryAcct_CR;
                    tblGLSetup.startSalesAcctCR = record.StartSalesAcct_CR;
                    tblGLSetup.suppressDeptCodesOnGL = record.SuppressDeptCodesOnGL.Value;
                    tblGLSetup.useAnnualBudget = record.UseAnnualBudget.Value;
                    tblGLSetup.useGrossPercentage = record.UseGrossPercentage.Value;
                    tblGLSetup.useSpecialSymbols = record.UseSpecialSymbols.Value;
                    tblGLSetup.yearlyBudgets = record.YearlyBudgets.Value;
                    tblGLSetup.retainedDisplayedPeriod = record.RetainedDisplayedPeriod.Value;
                    tblGLSetup.truncateCentsOnBalanceSheet = record.TruncateCentsOnBalanceSheet.Value;
                    tblGLSetup.previewChecksOnTheScreen = record.PreviewChecksOnTheScreen.Value;

                    tblGLSetup.retainedMonth = record.RetainedMonth;
                    tblGLSetup.retainedYear = record.RetainedYear;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "gl_setup");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return tblGLSetup;
        }

        // read GL master
        public List<GLMasterTable> ReadGLMaster(long idCOA)
        {
            // The list starts empty so that a failed query returns an empty list, not null. The
            // assignment below happens only if the whole query succeeds.
            List<GLMasterTable> list = new List<GLMasterTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                Table<GL_Master> tblGL_Master = dbMyDB.GL_Master;
                // Rows are limited to one chart-of-accounts id and ordered by Id. ToList runs the
                // query while the connection is still open. Because a null IdChartOfAccounts never
                // equals idCOA, matched rows always carry that id, so its null-to-0 branch is not
                // reached here. A null IdDepartment is returned as 0, which reads the same as a
                // stored 0.
                list = (from o in tblGL_Master where o.IdChartOfAccounts == idCOA orderby o.Id select o)
                    .Select(o => new GLMasterTable
                    {
                        id = o.Id,
                        idChartOfAccounts = o.IdChartOfAccounts == null ? 0 : (long)o.IdChartOfAccounts,
                        idDepartment = o.IdDepartment == null ? 0 : (long)o.IdDepartment,
                        openingBalance = (decimal)o.OpeningBalance,
                        beginningYear = (int)o.BeginningYear,
                        
                    }).ToList();
            }
            catch (Exception ex)
            {
                // Failures show a message box captioned with the method name and return the empty
                // list created above.
                MessageBox.Show(ex.Message, "ReadGLMaster");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return list;
        }

        /// <summary>
        /// Reads every GL_Master row from strConnString, ordered by Id. The department id is passed
        /// through GetIdDept, while a null chart-of-accounts id becomes 0.
        /// </summary>
        public List<GLMasterTable> readGLMaster()
        {
            // This list is returned unchanged when the query throws, so an error and an empty
            // table look alike to the caller.
            List<GLMasterTable> list = new List<GLMasterTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                Table<GL_Master> tblGL_Master = dbMyDB.GL_Master;
                // ToList materialises all rows inside the try, so the connection is closed only
                // after every row has been projected.
                list = (from o in tblGL_Master orderby o.Id select o)
                    .Select(o => new GLMasterTable
                    {
                        id = o.Id,
                        idChartOfAccounts = o.IdChartOfAccounts == null ? 0 : (long)o.IdChartOfAccounts,
                        idDepartment = GetIdDept(o.IdDepartment),
                        openingBalance = (decimal)o.OpeningBalance,
                        beginningYear = (int)o.BeginningYear,

                    }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readGLMaster");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }

            return list;
        }

        /// <summary>
        /// Performs the same read as readGLMaster(), but against masterStrConn, and maps a null
        /// department id to 0 inline instead of calling GetIdDept.
        /// </summary>
        public List<GLMasterTable> readGLMaster(string masterStrConn)
        {
            List<GLMasterTable> list = new List<GLMasterTable>();
            try
            {
                // Like every method here, this replaces the shared dbMyDB; after this call it
                // holds a context for masterStrConn.
                dbMyDB = new MyDatabaseContext(masterStrConn);
                dbMyDB.Connection.Open();
                Table<GL_Master> tblGL_Master = dbMyDB.GL_Master;
                list = (from o in tblGL_Master orderby o.Id select o)
                    .Select(o => new GLMasterTable
                    {
                        id = o.Id,
                        idChartOfAccounts = o.IdChartOfAccounts == null ? 0 : (long)o.IdChartOfAccounts,
                        idDepartment = o.IdDepartment == null ? 0 : (long)o.IdDepartment,
                        openingBalance = (decimal)o.OpeningBalance,
                        beginningYear = (int)o.BeginningYear,

                    }).ToList();
            }
            catch (Exception ex)
            {
                // The caption matches the long-parameter overload rather than this method's own
                // name.
                MessageBox.Show(ex.Message, "ReadGLMaster");
            }
            finally
            {
                // After closing, dbMyDB still refers to this closed context until another method
                // replaces it.
                dbMyDB.Connection.Close();
            }

            return list;
        }
    }
}
