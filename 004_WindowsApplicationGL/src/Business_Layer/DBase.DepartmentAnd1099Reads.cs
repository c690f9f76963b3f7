/*
 * Reads vendor, department, 1099 and GL setup rows through a MyDatabaseContext and copies each
 * into the program's own table objects for the rest of the application. Every method follows the
 * same pattern: it replaces the shared dbMyDB field with a fresh context, opens the connection,
 * runs a LINQ query, copies the fields, and closes the connection in a finally block. Methods
 * taking a connection string read the database it names; the others use strConnString. Errors
 * never reach the caller: each method shows the exception message in a message box and returns
 * whatever it had built so far, which may be an empty list or an unfilled object.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

using C1.Win.C1InputPanel;
using C1.Win.C1FlexGrid;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
        #region Read TablesMethods
        
        /// <summary>
        /// Returns all vendors ordered by Id from the database named by vendorStrConnection,
        /// converting each row into a MainVendorTable; after an error the list holds only the rows
        /// copied before the failure.
        /// </summary>
        public List<MainVendorTable> readMainVendors(string vendorStrConnection)
        {
            MainVendorTable tblMainVendors = null;
            List<MainVendorTable> lstMainVendors = new List<MainVendorTable>();
            try
            {
                // Assigns the shared dbMyDB field, so the finally block below closes this
                // context's connection; any later read on the same DBase replaces it again.
                dbMyDB = new MyDatabaseContext(vendorStrConnection);
                dbMyDB.Connection.Open();
                // The projection is only a query until the foreach enumerates it, so it runs over
                // the connection opened above and must finish before finally closes it.
                var Temp = dbMyDB.Main_Vendors.
                           OrderBy(x => x.Id).
                           Select(x => new
                           {
                               AccountNumber = x.AccountNumber,
                               Comments = x.Comments,
                               FederalID = x.FederalID,
                               PaymentTermsDays = x.PaymentTermsDays,
                               DiscountPercentage = x.DiscountPercentage,
                               DaysForDiscount = x.DaysForDiscount,
                               Type1099 = x.Type1099,
                               BoxNumber1099 = x.BoxNumber1099,
                               VendorName = x.VendorName,
                               VendorID = x.VendorID,
                               Id = x.Id,
                               IdAddressInfo = x.IdAddressInfo

                           });

                // Enumerating Temp executes the query; each row gets its own new MainVendorTable,
                // so list entries never share an object.
                foreach (var row in Temp)
                {
                    tblMainVendors = new MainVendorTable();
                    tblMainVendors.accountNumber = row.AccountNumber;
                    tblMainVendors.comments = row.Comments;
                    // The stored federal ID is the result of flipFlopProcess, not the raw column
                    // value.
                    tblMainVendors.federalId = flipFlopProcess(row.FederalID);
                    // Nullable columns are copied only when they hold a value; a null leaves the
                    // matching MainVendorTable field as the constructor set it.
                    if (row.PaymentTermsDays.HasValue) tblMainVendors.paymentTerms = row.PaymentTermsDays.Value;
                    // The percentage is narrowed to float, so a stored 2.5 stays 2.5, but values
                    // with more digits than a float keeps are rounded.
                    if (row.DiscountPercentage.HasValue) tblMainVendors.discountPercentage = (float)row.DiscountPercentage.Value;
                    if (row.DaysForDiscount.HasValue) tblMainVendors.numberOfDaysForDiscount = row.DaysForDiscount.Value;
                    tblMainVendors.type1099 = row.Type1099;
                    tblMainVendors.boxNumber1099 = row.BoxNumber1099;
                    tblMainVendors.vendorName = row.VendorName;
                    tblMainVendors.vendorID = row.VendorID;
                    tblMainVendors.id = row.Id;
                    if (row.IdAddressInfo.HasValue) tblMainVendors.idAddressInfo = row.IdAddressInfo.Value;
                    lstMainVendors.Add(tblMainVendors);
                }

            }
            catch (Exception ex)
            {
                // Shows the error instead of rethrowing, so a caller gets a short or empty list
                // and cannot tell a failed read from a small table.
                MessageBox.Show(ex.Message, "readMainVendors");
            }
            finally
            {
                // Closing here rather than at the end of try means the connection is released even
                // when the copy loop throws partway through.
                dbMyDB.Connection.Close();
            }

            return lstMainVendors;

        }

        /// <summary>
        /// Same work as the parameterless overload below, but reads departments from the database
        /// named by deptStrConnection instead of strConnString.
        /// </summary>
        public List<MainDepartmentsTable> readMainDepartments(string deptStrConnection)
        {
            MainDepartmentsTable tblMainDepartments = null;
            List<MainDepartmentsTable> lstMainDepartments = new List<MainDepartmentsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(deptStrConnection);
                dbMyDB.Connection.Open();

                var Temp = dbMyDB.Main_Departments.
                           OrderBy(x => x.Id).
                           Select(x => new
                           {
                               Id = x.Id,
                               DepartmentID = x.DepartmentID,
                               DepartmentName = x.DepartmentName,
                           });

                foreach (var row in Temp)
                {
                    tblMainDepartments = new MainDepartmentsTable();
                    tblMainDepartments.id = row.Id;
                    tblMainDepartments.departmentID = row.DepartmentID;
                    tblMainDepartments.departmentName = row.DepartmentName;
                    lstMainDepartments.Add(tblMainDepartments);
                }


            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readMainDepartments");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return lstMainDepartments;
        }

        /// <summary>
        /// Returns every department from the default database, ordered by Id, as
        /// MainDepartmentsTable objects holding Id, DepartmentID and DepartmentName.
        /// </summary>
        public List<MainDepartmentsTable> readMainDepartments()
        {
            MainDepartmentsTable tblMainDepartments = null;
            List<MainDepartmentsTable> lstMainDepartments = new List<MainDepartmentsTable>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var Temp = dbMyDB.Main_Departments.
                           OrderBy(x => x.Id).
                           Select(x => new
                           {
                               Id = x.Id,
                               DepartmentID = x.DepartmentID,
                               DepartmentName = x.DepartmentName,
                           });

                foreach (var row in Temp)
                {
                    tblMainDepartments = new MainDepartmentsTable();
                    tblMainDepartments.id = row.Id;
                    tblMainDepartments.departmentID = row.DepartmentID;
                    tblMainDepartments.departmentName = row.DepartmentName;
                    lstMainDepartments.Add(tblMainDepartments);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readMainDepartments");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return lstMainDepartments;



        }

        /// <summary>
        /// Looks up one department by its Id; when no row matches, or the read fails, the result is
        /// a new, unfilled MainDepartmentsTable rather than null.
        /// </summary>
        public MainDepartmentsTable readMainDepartments(long id)
        {
            // Wraps the argument in an anonymous object whose property the Where lambda below
            // reads.
            var foundRow = new { id };
            MainDepartmentsTable tblMainDepartments = new MainDepartmentsTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                // FirstOrDefault yields null when no row has this Id, which the check below turns
                // into the unfilled default result.
                var eTemp = dbMyDB.Main_Departments.
                           Where(x => x.Id == foundRow.id).FirstOrDefault();

                if (eTemp != null)
                {
                    tblMainDepartments.departmentID = eTemp.DepartmentID;
                    tblMainDepartments.departmentName = eTemp.DepartmentName;
                    tblMainDepartments.id = eTemp.Id;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readMainDepartments");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return tblMainDepartments;
        }
        
        /// <summary>
        /// Returns one Main1099Table per Main_1099 row ordered by Id; the query also selects Year,
        /// but only VendorID is copied into each object.
        /// </summary>
        public List<Main1099Table> ReadMain1099Table()
        {

            Main1099Table tblMain1099 = null;
            List<Main1099Table> lstMain1099 = new List<Main1099Table>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var Temp = dbMyDB.Main_1099.
                           OrderBy(x => x.Id).
                           Select(x => new
                           {
                               VendorID = x.VendorID,
                               Year = x.Year
                           });

                // Each pass adds a fresh object, so a table with three rows gives a list of three
                // entries in Id order.
                foreach (var row in Temp)
                {
                    tblMain1099 = new Main1099Table();
                    tblMain1099.vendorID = row.VendorID;
                    lstMain1099.Add(tblMain1099);
                }


            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readMainDepartments");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return lstMain1099;


        }

        /// <summary>
        /// Finds the Main_1099 row whose Id column equals the argument and returns a Main1099Table
        /// holding that row's VendorID; with no match, the object keeps only its default values.
        /// </summary>
        public Main1099Table ReadMain1099Table(long idVendor)
        {
            var foundRow = new { idVendor };
            Main1099Table tblMain1099 = new Main1099Table();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                var eTemp = dbMyDB.Main_1099.
                           Where(x => x.Id == foundRow.idVendor).FirstOrDefault();

                if (eTemp != null)
                {
                    tblMain1099.vendorID = eTemp.VendorID;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ReadMain1099Table");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return tblMain1099;
        }
        /// <summary>
        /// Loads the GL_Setup row with the given Id into a GLSetupTable, returning an unfilled
        /// object when no row matches.
        /// </summary>
        public GLSetupTable readGLSetup(long id)
        {
            var foundRow = new { id };
            GLSetupTable tblGLSetup = new GLSetupTable();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var eTemp = dbMyDB.GL_Setup.Where(x => x.Id == foundRow.id).FirstOrDefault();
                if (eTemp != null)
                {
                    // Each .Value read needs its column to be non-null; a null throws, the catch
                    // shows the message, and the partly filled tblGLSetup is still returned with
                    // every later field unset.
                    tblGLSetup.autoNumberVendors = eTemp.AutoNumberVendors.Value;
                    tblGLSetup.BSNetProfitOrLoss = eTemp.BSNetProfitOrLoss;
                    tblGLSetup.businessYearEnd = eTemp.BusinessYearEnd;
                    tblGLSetup.checkUnpostedItems = eTemp.CheckUnpostedItems.Value;
                    tblGLSetup.closingStatement = eTemp.ClosingStatement;
                    tblGLSetup.creditFirstByDefault = eTemp.CreditFirstByDefault.Value;
                    tblGLSetup.EFTPSPinNumber = eTemp.EFTPSPinNumber;
                    tblGLSetup.endCostAcctCR = eTemp.EndCostAcct_CR;
                    tblGLSetup.endInventoryAcctCR = eTemp.EndInventoryAcct_CR;
                    tblGLSetup.endSalesAcctCR = eTemp.EndSalesAcct_CR;
                    tblGLSetup.extraDescriptionOnGL = eTemp.ExtraDescriptionOnGL.Value;
                    tblGLSetup.extraDescriptionOnJournals = eTemp.ExtraDescriptionOnJournals.Value;
                    tblGLSetup.numericSortVendors = eTemp.NumericSortVendors.Value;
                    tblGLSetup.open3 = eTemp.Open3;
                    tblGLSetup.open4 = eTemp.Open4;
                    tblGLSetup.open5 = eTemp.Open5;
                    tblGLSetup.pageBreakAfterAccounts = eTemp.PageBreakAfterAccounts;
                    tblGLSetup.pageBreakAfterAccountsSS = eTemp.PageBreakAfterAccountsSS;
                    tblGLSetup.pageBreakAfterGrossProfitPL = eTemp.PageBreakAfterGrossProfitPL.Value;
                    tblGLSetup.pageBreakAfterOperIncomePL = eTemp.PageBreakAfterOperIncomePL.Value;
                    tblGLSetup.pageBreakAfterTotalAssetsBS = eTemp.PageBreakAfterTotalAssetsBS.Value;
                    tblGLSetup.PLSGrossProfit = eTemp.PLSGrossProfit;
                    tblGLSetup.PLSNetIncomeOrLoss = eTemp.PLSNetIncomeOrLoss;
                    tblGLSetup.PLSNetOperIncome = eTemp.PLSNetOperIncome;
                    tblGLSetup.preparedBy = eTemp.PreparedBy;
                    tblGLSetup.printInventoryPL = eTemp.PrintInventoryPL.Value;
                    tblGLSetup.reportHeader1 = eTemp.ReportHeader1;
                    tblGLSetup.reportHeader2 = eTemp.ReportHeader2;
                    tblGLSetup.reportHeader3 = eTemp.ReportHeader3;
                    tblGLSetup.reportHeader4 = eTemp.ReportHeader4;
                    tblGLSetup.separateDepositAmounts = eTemp.SeparateDepositAmounts.Value;
                    tblGLSetup.startCostAcctCR = eTemp.StartCostAcct_CR;
                    tblGLSetup.startInventoryAcctCR = eTemp.StartInventoryAcct_CR;
                    tblGLSetup.startSalesAcctCR = eTemp.StartSalesAcct_CR;
                    tblGLSetup.suppressDeptCodesOnGL = eTemp.SuppressDeptCodesOnGL.Value;
                    tblGLSetup.useAnnualBudget = eTemp.UseAnnualBudget.Value;
                    tblGLSetup.useGrossPercentage = eTemp.UseGrossPercentage.Value;
                    tblGLSetup.useSpecialSymbols = eTemp.UseSpecialSymbols.Value;
                    tblGLSetup.yearlyBudgets = eTemp.YearlyBudgets.Value;
                    tblGLSetup.retainedDisplayedPeriod = eTemp.RetainedDisplayedPeriod.Value;
                    tblGLSetup.truncateCentsOnBalanceSheet = eTemp.TruncateCentsOnBalanceSheet.Value;
                    tblGLSetup.previewChecksOnTheScreen = eTemp.PreviewChecksOnTheScreen.Value;
                    tblGLSetup.retainedMonth = eTemp.RetainedMonth;
                    tblGLSetup.retainedYear = eTemp.RetainedYear;
                    tblGLSetup.id = eTemp.Id;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readGLSetup");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            return tblGLSetup;
        }
        
        /// <summary>
        /// Returns the BusinessYearEnd value of the first GL_Setup row as a string, or an empty
        /// string when the read throws.
        /// </summary>
        public string getYearEnd()
        {
            string businessYearEnd = string.Empty;
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // No OrderBy is applied, so when several rows exist the database decides which one
                // comes first.
                var Temp = dbMyDB.GL_Setup.Select(x => (x.BusinessYearEnd));

                // Returning from inside try still runs the finally block, so the connection is
                // closed after the value has been read.
                return Temp.FirstOrDefault().ToString();
                
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "readGLSetup");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
            // Reached only after the catch has run, so any error yields an empty string.
            return String.Empty;
        }



        #endregion Read TablesMethods

    }
}
