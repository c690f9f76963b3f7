/*
 * Writes edited values from in-memory table objects back onto existing database rows for journals,
 * vendors, departments, GL master entries, budgets, reserved GL and payroll accounts, and year-end
 * close records. Each method builds a fresh MyDatabaseContext into the shared dbMyDB field and
 * opens its connection. It then looks up rows whose Id matches the input, copies fields onto the
 * tracked entities and calls SubmitChanges. Errors are caught and shown in a MessageBox instead of
 * being rethrown, and the connection is closed in finally. No method inserts rows: an Id with no
 * match changes nothing.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Windows.Forms;
using System.Linq;
using WindowsApplication_GL.Business_Layer;




namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {

        // GL table

        public void updateGLJournal(JournalTable journalTable)
        {
            // Copies the journal ID and name onto every GL_Journal row whose Id equals
            // journalTable.id, and writes nothing when no row matches.
            try
            {
                // A new context replaces whatever dbMyDB held, so the finally block closes the
                // connection of the context created here, and any earlier context in the field is
                // no longer referenced by it.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // The query is deferred and only runs when the foreach enumerates it, yielding
                // zero or more rows with that Id.
                var x = from a in dbMyDB.GL_Journal
                        where a.Id == journalTable.id
                        select a;

                foreach (GL_Journal aJournal in x)
                {
                    // Id is set to the same value the row was matched on, so the key the row is
                    // found by does not change.
                    aJournal.Id = journalTable.id;                    
                    aJournal.JournalID = journalTable.journalID;
                    aJournal.JournalName = journalTable.journalName;
                }
                // SubmitChanges sends only the property changes the context tracked; with no
                // matching rows it has nothing to write.
                dbMyDB.SubmitChanges();

            }
            catch (Exception ex)
            {
                // The exception stops here, so the caller returns normally and cannot tell from
                // this method whether the update was saved.
                MessageBox.Show(ex.Message, "DBase.updateGLJournal()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        // Main Vendors table

        public void updateMainVendors(MainVendorTable mainVendorsTable)
        {
            // Overwrites every vendor column listed below on rows matching mainVendorsTable.id,
            // copying values as given with no checks or defaults.
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var x = from a in dbMyDB.Main_Vendors
                        where a.Id == mainVendorsTable.id
                        select a;

                foreach (Main_Vendors aMainVendor in x)
                {
                    aMainVendor.AccountNumber = mainVendorsTable.accountNumber;
                    aMainVendor.BoxNumber1099 = mainVendorsTable.boxNumber1099;
                    aMainVendor.Comments = mainVendorsTable.comments;
                    aMainVendor.DaysForDiscount = mainVendorsTable.numberOfDaysForDiscount;
                    aMainVendor.DiscountPercentage = mainVendorsTable.discountPercentage;
                    aMainVendor.PaymentTermsDays = mainVendorsTable.paymentTerms;
                    aMainVendor.FederalID = mainVendorsTable.federalId;
                    aMainVendor.Id = mainVendorsTable.id;
                    aMainVendor.IdAddressInfo = mainVendorsTable.idAddressInfo;                   
                    aMainVendor.Type1099 = mainVendorsTable.type1099;                    
                    aMainVendor.VendorID = mainVendorsTable.vendorID;
                    aMainVendor.VendorName = mainVendorsTable.vendorName;
                    // CreateDate is overwritten from the input as well, so a caller that wants to
                    // keep the original creation date must pass it back unchanged.
                    aMainVendor.CreateDate = mainVendorsTable.createDate;
                    aMainVendor.ChangedDate = mainVendorsTable.changeDate;
                }

                dbMyDB.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "DBase.updateMainVendors()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }


        // Main Departments table

        public void updateMainDepartments(MainDepartmentsTable mainDepartmentsTable)
        {
            // Copies department ID and name onto rows matching mainDepartmentsTable.id, following
            // the same open, query, copy and submit order as the journal update.
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var x = from a in dbMyDB.Main_Departments
                        where a.Id == mainDepartmentsTable.id
                        select a;

                foreach (Main_Departments aMainDept in x)
                {

                    aMainDept.DepartmentID = mainDepartmentsTable.departmentID;
                    aMainDept.DepartmentName = mainDepartmentsTable.departmentName;
                    aMainDept.Id = mainDepartmentsTable.id;
                }
                dbMyDB.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "DBase.updateMainDepartments()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        // GLMaster table

        public void updateGLMaster(GLMasterTable masterTable)
        {
            // Updates the beginning year and opening balance of GL_Master rows matching
            // masterTable.id, and also their department and chart-of-accounts links unless those
            // inputs are zero.
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var x = from a in dbMyDB.GL_Master
                        where a.Id == masterTable.id
                        select a;

                foreach (GL_Master aMaster in x)
                {

                    aMaster.BeginningYear = masterTable.beginningYear;
                    aMaster.OpeningBalance = masterTable.openingBalance;
                    aMaster.Id = masterTable.id;

                    // Zero means keep the stored link: idDepartment 0 leaves IdDepartment as it
                    // is, while idDepartment 5 sets it to 5, so this path can never set a link to
                    // zero.
                    if(masterTable.idDepartment != 0)
                        aMaster.IdDepartment = masterTable.idDepartment;

                    if (masterTable.idChartOfAccounts != 0)
                        aMaster.IdChartOfAccounts = masterTable.idChartOfAccounts;
                }
                dbMyDB.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "DBase.updateGLMaster()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }


        /// <summary>
        /// Applies each GLMasterTable in the list to its matching GL_Master rows through one
        /// context and connection; an empty list opens and closes the connection without writing.
        /// </summary>
        public void updateGLMaster(List<GLMasterTable> masters)
        {
            List<GL_Master> proxyMasterTable = new List<GL_Master>();
            try
            {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();
                foreach (GLMasterTable aMaster in masters)
                {
                    var x = from a in dbMyDB.GL_Master
                            where a.Id == aMaster.id
                            select a;

                    foreach (GL_Master aGlMaster in x)
                    {
                        aGlMaster.BeginningYear = aMaster.beginningYear;

                        if (aMaster.idDepartment != 0)
                            aGlMaster.IdDepartment = aMaster.idDepartment;

                        if (aMaster.idChartOfAccounts != 0)
                            aGlMaster.IdChartOfAccounts = aMaster.idChartOfAccounts;

                        aGlMaster.OpeningBalance = aMaster.openingBalance;
                    }
                    // Changes are submitted once per list entry, so if the third entry throws, the
                    // first two are already saved and the remaining entries are skipped.
                    dbMyDB.SubmitChanges();

                }


            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "DBase.updateGLMaster()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

         /// <summary>
         /// Does the same per-entry update as the list overload, but against the database named by
         /// masterStrConnection rather than the class's strConnString.
         /// </summary>
         public void updateGLMaster(List<GLMasterTable> masters, string masterStrConnection)
        {
            List<GL_Master> proxyMasterTable = new List<GL_Master>();
            try
            {
                // The dbMyDB field keeps this context, pointing at the caller's database, until
                // another method in the class replaces it.
                dbMyDB = new MyDatabaseContext(masterStrConnection);
                dbMyDB.Connection.Open();


                foreach (GLMasterTable aMaster in masters)
                {
                    var x = from a in dbMyDB.GL_Master
                            where a.Id == aMaster.id
                            select a;

                    foreach (GL_Master aGlMaster in x)
                    {
                        aGlMaster.BeginningYear = aMaster.beginningYear;

                        if (aMaster.idDepartment != 0)
                            aGlMaster.IdDepartment = aMaster.idDepartment;

                        if (aMaster.idChartOfAccounts != 0)
                            aGlMaster.IdChartOfAccounts = aMaster.idChartOfAccounts;

                        aGlMaster.OpeningBalance = aMaster.openingBalance;
                    }
                    dbMyDB.SubmitChanges();

                }
               
               
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "DBase.updateGLMaster()");
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

         /// <summary>
         /// Writes each BudgetTable entry onto the GL_Budget rows with its id, submitting after
         /// each entry, so a failure partway keeps the entries already written.
         /// </summary>
         public void updateBudget(List<BudgetTable> budgetEntries)
         {
             try
             {
                 dbMyDB = new MyDatabaseContext(strConnString);
                 dbMyDB.Connection.Open();

                 foreach(BudgetTable budgetEntry in budgetEntries)
                 {
                     var x = from a in dbMyDB.GL_Budget
                             where a.Id == budgetEntry.id
                             select a;

                     foreach (GL_Budget aBudget in x)
                     {
                         // The chart-of-accounts id is always copied, even when it is zero, while
                         // the department id below is only copied when it is nonzero; month,
                         // monthly amount, year and yearly amount are always overwritten.
                         aBudget.IdChartOfAccounts = budgetEntry.idCoa;

                         if (budgetEntry.idDept != 0)
                             aBudget.IdDepartment = budgetEntry.idDept;

                         aBudget.Month = budgetEntry.month;
                         aBudget.MonthlyAmount = budgetEntry.monthlyAmount;
                         aBudget.Year = budgetEntry.year;
                         aBudget.YearlyAmount = budgetEntry.yearlyAmount;
                     }
                     dbMyDB.SubmitChanges();
                 }
           

             }
             catch (Exception ex)
             {
                 MessageBox.Show(ex.Message, "DBase.updateBudget(List<BudgetTable> budgetEntries)");
             }
             finally
             {
                 dbMyDB.Connection.Close();
             }
         }


         // Reserved Accounts GL table
        
         public void updateReservedAccounstGL(ReservedAccountsGLTable reservedAccountsGL)
         {
             // Updates at most one GL_ReservedAccountsGL row, rounding every amount field to two
             // decimals before it is stored.
             try
             {
                 dbMyDB = new MyDatabaseContext(strConnString);
                 dbMyDB.Connection.Open();

                 // FirstOrDefault takes only the first row with this Id and returns null when
                 // there is none, so the null check below makes a missing row a silent no-op.
                 var x = (from b in dbMyDB.GL_ReservedAccountsGL
                          where b.Id == reservedAccountsGL.id
                          select b).FirstOrDefault();
                

                     if (x != null)
                     {
                         // Math.Round with two digits uses the default to-even rule at midpoints,
                         // so a decimal 2.345 is stored as 2.34 and 2.355 as 2.36.
                         x.AdjustmentsToAR = Math.Round(reservedAccountsGL.AdjustmentsToAR, 2);
                         x.AP = Math.Round(reservedAccountsGL.AP, 2);
                         x.APDiscountsTaken = Math.Round(reservedAccountsGL.APDiscountsTaken, 2);
                         x.ARCashCredit = Math.Round(reservedAccountsGL.ARCashCredit, 2);
                         x.ARCreditCard = Math.Round(reservedAccountsGL.ARCreditCard, 2);
                         x.ARDefaultSalesAccount = Math.Round(reservedAccountsGL.ARDefaultSalesAccount, 2);
                         x.ARDepositOnSale = Math.Round(reservedAccountsGL.ARDepositOnSale, 2);
                         x.ARPrimary = Math.Round(reservedAccountsGL.ARPrimary, 2);
                         x.BeginningInventory = Math.Round(reservedAccountsGL.BeginningInventory, 2);
                         x.CashInBank = Math.Round(reservedAccountsGL.CashInBank, 2);
                         x.CustomerCredit = Math.Round(reservedAccountsGL.CustomerCredit, 2);
                         // DepartmentID is copied without rounding, unlike the amount fields
                         // around it.
                         x.DepartmentID = reservedAccountsGL.DepartmentID;
                         x.DiscountsGivenOnSale = Math.Round(reservedAccountsGL.DiscountsGivenOnSale, 2);
                         x.EndingInventory = Math.Round(reservedAccountsGL.EndingInventory, 2);
                         x.FreightChargesCollected = Math.Round(reservedAccountsGL.FreightChargesCollected, 2);
                         x.InventoryPrimary = Math.Round(reservedAccountsGL.InventoryPrimary, 2);
                         x.MiscIncome = Math.Round(reservedAccountsGL.MiscIncome, 2);
                         x.SalesTaxPayable = Math.Round(reservedAccountsGL.SalesTaxPayable, 2);

                         // SubmitChanges is only reached when a row was found, so nothing is sent
                         // to the database otherwise.
                         dbMyDB.SubmitChanges();
                     }
                 
                   

             }
             catch (Exception ex)
             {
                 MessageBox.Show(ex.Message, "DBase.updateReservedAccounstGL()");
             }
             finally
             {
                 dbMyDB.Connection.Close();
             }
         }



         // Reserved Accounts PR table

         public void updateReservedAccountsPR(ReservedAccountsPRTable reservedAccountsPR)
         {
             // Updates at most one GL_ReservedAccountsPR row, rounding each payroll amount to two
             // decimals the same way as the GL reserved accounts update.
             try
             {
                 dbMyDB = new MyDatabaseContext(strConnString);
                 dbMyDB.Connection.Open();

                 var x = (from b in dbMyDB.GL_ReservedAccountsPR
                          where b.Id == reservedAccountsPR.id
                          select b).FirstOrDefault();

                     if (x != null)
                     {
                         // The entity field _401KExpense receives the input's Expense401k value;
                         // departmentId is copied unrounded.
                         x._401KExpense = Math.Round(reservedAccountsPR.Expense401k, 2);
                         x.CashInBank = Math.Round(reservedAccountsPR.CashInBank, 2);
                         x.DepartmentID = reservedAccountsPR.departmentId;
                         x.FedWHPayable = Math.Round(reservedAccountsPR.FedWHPayable, 2);
                         x.FICAExpense = Math.Round(reservedAccountsPR.FICAExpense, 2);
                         x.FICAPayable = Math.Round(reservedAccountsPR.FICAPayable, 2);
                         x.FUTAExpense = Math.Round(reservedAccountsPR.FUTAExpense, 2);
                         x.FUTAPayable = Math.Round(reservedAccountsPR.FUTAPayable, 2);
                         x.LocalExpense = Math.Round(reservedAccountsPR.LocalExpense, 2);
                         x.LocalPayable = Math.Round(reservedAccountsPR.LocalPayable, 2);
                         x.PayrollExpense = Math.Round(reservedAccountsPR.PayrollExpense, 2);
                         x.StateOtherExpense = Math.Round(reservedAccountsPR.StateOtherExpense, 2);
                         x.StateOtherPayable = Math.Round(reservedAccountsPR.StateOtherPayable, 2);
                         x.StateWHPayable = Math.Round(reservedAccountsPR.StateWHPayable, 2);
                         x.SUIExpense = Math.Round(reservedAccountsPR.SUIExpense, 2);
                         x.SUIPayable = Math.Round(reservedAccountsPR.SUIPayable, 2);
                         x.WorkersCompExpense = Math.Round(reservedAccountsPR.WorkersCompExpense, 2);
                         x.WorkersCompPayable = Math.Round(reservedAccountsPR.WorkersCompPayable, 2);

                         dbMyDB.SubmitChanges();
                     }
                
             }
             catch (Exception ex)
             {
                 MessageBox.Show(ex.Message, "DBase.updateReservedAccountsPR()");
             }
             finally
             {
                 dbMyDB.Connection.Close();
             }
         }

         // GLYearEndClose table

         public void updateGLYearEndClose(GLYearEndCloseTable yearEndClose)
         {
             // Updates the date, date stamp, password and id of the first GL_YearEndClose row
             // matching yearEndClose.id, and does nothing when no row matches.
             try
             {
                 dbMyDB = new MyDatabaseContext(strConnString);
                 dbMyDB.Connection.Open();

                 var x = (from a in dbMyDB.GL_YearEndClose
                          where a.Id == yearEndClose.id
                          select a).FirstOrDefault();
               

                     if (x != null)
                     {
                         // All four values are copied as given, with no rounding or conversion,
                         // and Id is set to the value the row was found by.
                         x.Date = yearEndClose.date;
                         x.DateStamp = yearEndClose.dateStamp;
                         x.Password = yearEndClose.password;
                         x.Id = yearEndClose.id;

                         dbMyDB.SubmitChanges();
                     }
                 

             }
             catch (Exception ex)
             {
                 MessageBox.Show(ex.Message, "DBase.updateGLYearEndClose(GLYearEndCloseTable yearEndClose)");
             }
             finally
             {
                 dbMyDB.Connection.Close();
             }
         }
    }
}
