/*
 * Inserts general-ledger setup and master data into the database through LINQ to SQL, copying each
 * caller-supplied table object field by field onto a matching entity. Each method stores a new
 * MyDatabaseContext in the shared dbMyDB field, opens its connection, builds the entity or
 * entities, queues them, calls SubmitChanges and closes the connection in finally. The two
 * reserved-account writers first check that their table is empty. Overloads without a
 * connection-string argument use the class field strConnString; the others write to the database
 * they are given. Errors are never rethrown: each is shown in a message box captioned with a
 * CommonFortmsAndVars message.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
    internal partial class DBase
    {
        /// <summary>
        ///     Save GL Recurring Entries Details
        /// </summary>
        /// <param name="glRecurringEntryDetailTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLRecurringEntriesDetails(GLRecurringEntriesDetailsTable glRecurringEntryDetailTable)
        {
            // Create new Common DBContext
            var glRecurringEntriesDetails = new GL_RecurringEntriesDetails();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                // The connection is opened explicitly so the DataContext reuses this open
                // connection for SubmitChanges instead of opening and closing its own; the finally
                // block closes it. Because dbMyDB is a shared field, this assignment replaces
                // whatever context an earlier write left there.
                dbMyDB.Connection.Open();

                // Table Main_GL_RecurringEntriesDetails
                glRecurringEntriesDetails.Amount = glRecurringEntryDetailTable.amount;
                glRecurringEntriesDetails.Credit = glRecurringEntryDetailTable.credit;
                glRecurringEntriesDetails.IdAccount = glRecurringEntryDetailTable.idAccount;
                glRecurringEntriesDetails.IdDepartment = glRecurringEntryDetailTable.idDepartment;
                glRecurringEntriesDetails.IdRecurringEntries = glRecurringEntryDetailTable.idRecurringEntries;

                // Insert into DB
                dbMyDB.GL_RecurringEntriesDetails.InsertOnSubmit(glRecurringEntriesDetails);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                // Any failure from connecting through SubmitChanges ends here. The text is shown
                // with Message1 as the caption and is not rethrown, so the caller carries on as if
                // the call returned normally, and the row is not written.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message1);
            }
            finally
            {
                // Runs on success and failure alike, so the connection opened above is closed
                // before returning; the context object stays in dbMyDB until the next write
                // replaces it.
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Data for the Reserved Accounts GL ONLY IF DOES NOT EXIST
        /// </summary>
        /// <param name="reservedAccountsGL"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeReservedAccountsGL(ReservedAccountsGLTable reservedAccountsGL)
        {
            // Create new DB Common context
            var xReservedAccountsGL = new GL_ReservedAccountsGL();
            // The reserved GL accounts are kept as a single record. This method inserts one only
            // when GL_ReservedAccountsGL has no rows; otherwise it returns without changing
            // anything and without any message.
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();


                // Build the Data Context
                var gl_ReservedAccountsGLDC = from p in dbMyDB.GL_ReservedAccountsGL
                    select p;

                // Table Main_GL_ReservedAccountsGL_ORIG
                if (gl_ReservedAccountsGLDC.Count() == 0)
                {
                    // Reached only when Count() returned 0. The query above is deferred and runs
                    // as a COUNT at that call. Each amount is rounded to two places with
                    // Math.Round's default midpoint-to-even rule, so 12.3456 is stored as 12.35
                    // and a midpoint like 0.125 becomes 0.12, not 0.13.
                    xReservedAccountsGL.AdjustmentsToAR = Math.Round(reservedAccountsGL.AdjustmentsToAR, 2);
                    xReservedAccountsGL.AP = Math.Round(reservedAccountsGL.AP, 2);
                    xReservedAccountsGL.APDiscountsTaken = Math.Round(reservedAccountsGL.APDiscountsTaken, 2);
                    xReservedAccountsGL.ARCashCredit = Math.Round(reservedAccountsGL.ARCashCredit, 2);
                    xReservedAccountsGL.ARCreditCard = Math.Round(reservedAccountsGL.ARCreditCard, 2);
                    xReservedAccountsGL.ARDefaultSalesAccount = Math.Round(reservedAccountsGL.ARDefaultSalesAccount, 2);
                    xReservedAccountsGL.ARDepositOnSale = Math.Round(reservedAccountsGL.ARDepositOnSale, 2);
                    xReservedAccountsGL.ARPrimary = Math.Round(reservedAccountsGL.ARPrimary, 2);
                    xReservedAccountsGL.BeginningInventory = Math.Round(reservedAccountsGL.BeginningInventory, 2);
                    xReservedAccountsGL.CashInBank = Math.Round(reservedAccountsGL.CashInBank, 2);
                    xReservedAccountsGL.CustomerCredit = Math.Round(reservedAccountsGL.CustomerCredit, 2);
                    // DepartmentID is an identifier rather than an amount, so it is copied
                    // unrounded.
                    xReservedAccountsGL.DepartmentID = reservedAccountsGL.DepartmentID;
                    xReservedAccountsGL.DiscountsGivenOnSale = Math.Round(reservedAccountsGL.DiscountsGivenOnSale, 2);
                    xReservedAccountsGL.EndingInventory = Math.Round(reservedAccountsGL.EndingInventory, 2);
                    xReservedAccountsGL.FreightChargesCollected = Math.Round(reservedAccountsGL.FreightChargesCollected, 2);
                    xReservedAccountsGL.InventoryPrimary = Math.Round(reservedAccountsGL.InventoryPrimary, 2);
                    xReservedAccountsGL.MiscIncome = Math.Round(reservedAccountsGL.MiscIncome, 2);
                    xReservedAccountsGL.SalesTaxPayable = Math.Round(reservedAccountsGL.SalesTaxPayable, 2);

                    // Insert into DB
                    dbMyDB.GL_ReservedAccountsGL.InsertOnSubmit(xReservedAccountsGL);

                    //SUBMIT Changes to DB
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                // The reserved GL and reserved PR writers both use Message2, so the caption alone
                // does not show which of the two failed.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message2);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
        
        /// <summary>
        ///     Save Data for the Reserved Accounts PR ONLY IF DOESN'T EXIST
        /// </summary>
        /// <param name="reservedAccountsPR"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeReservedAccountsPR(ReservedAccountsPRTable reservedAccountsPR)
        {
            // Create new DBContext
            var xReservedAccountsPR = new GL_ReservedAccountsPR();
            // Same insert-only-when-empty rule as the GL version, applied to
            // GL_ReservedAccountsPR. Once any row exists, later calls leave it untouched and give
            // no sign that nothing was written.
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Build the Data Context
                var gl_ReservedAccountsPDC = from p in dbMyDB.GL_ReservedAccountsPR
                    select p;

                // Main_GL_ReservedAccountsPR
                if (gl_ReservedAccountsPDC.Count() == 0)
                {
                    // The input's Expense401k feeds the entity column _401KExpense. Every amount
                    // is rounded to two places exactly as in the GL version, and departmentId is
                    // copied unrounded.
                    xReservedAccountsPR._401KExpense = Math.Round(reservedAccountsPR.Expense401k, 2);
                    xReservedAccountsPR.CashInBank = Math.Round(reservedAccountsPR.CashInBank, 2);
                    xReservedAccountsPR.DepartmentID = reservedAccountsPR.departmentId;
                    xReservedAccountsPR.FedWHPayable = Math.Round(reservedAccountsPR.FedWHPayable, 2);
                    xReservedAccountsPR.FICAExpense = Math.Round(reservedAccountsPR.FICAExpense, 2);
                    xReservedAccountsPR.FICAPayable = Math.Round(reservedAccountsPR.FICAPayable, 2);
                    xReservedAccountsPR.FUTAExpense = Math.Round(reservedAccountsPR.FUTAExpense, 2);
                    xReservedAccountsPR.FUTAPayable = Math.Round(reservedAccountsPR.FUTAPayable, 2);
                    xReservedAccountsPR.LocalExpense = Math.Round(reservedAccountsPR.LocalExpense, 2);
                    xReservedAccountsPR.LocalPayable = Math.Round(reservedAccountsPR.LocalPayable, 2);
                    xReservedAccountsPR.PayrollExpense = Math.Round(reservedAccountsPR.PayrollExpense, 2);
                    xReservedAccountsPR.StateOtherExpense = Math.Round(reservedAccountsPR.StateOtherExpense, 2);
                    xReservedAccountsPR.StateOtherPayable = Math.Round(reservedAccountsPR.StateOtherPayable, 2);
                    xReservedAccountsPR.StateWHPayable = Math.Round(reservedAccountsPR.StateWHPayable, 2);
                    xReservedAccountsPR.SUIExpense = Math.Round(reservedAccountsPR.SUIExpense, 2);
                    xReservedAccountsPR.SUIPayable = Math.Round(reservedAccountsPR.SUIPayable, 2);
                    xReservedAccountsPR.WorkersCompExpense = Math.Round(reservedAccountsPR.WorkersCompExpense, 2);
                    xReservedAccountsPR.WorkersCompPayable = Math.Round(reservedAccountsPR.WorkersCompPayable, 2);

                    // Insert into DB
                    dbMyDB.GL_ReservedAccountsPR.InsertOnSubmit(xReservedAccountsPR);

                    //SUBMIT Changes to DB
                    dbMyDB.SubmitChanges();
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message2);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Data for Journals
        /// </summary>
        /// <param name="journals">List type JournalTable</param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLJournal(List<JournalTable> journals)
        {
            // Create new DBContext
            var gl_Journals = new List<GL_Journal>();
            // Reused for each newly built entity in the loop. This overload never copies generated
            // keys back into the input list.
            GL_Journal xGlJournal = null;

            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                // This writer connects with strConnString; the overload below is the same code
                // aimed at the database passed in journalStrConn.
                dbMyDB.Connection.Open();


                // Table Main_GL_Journal
                foreach (var xJournal in journals)
                {
                    // Each JournalTable becomes one GL_Journal with only JournalID and JournalName
                    // set. An empty list leads to an empty insert that SubmitChanges has nothing
                    // to send for. A null list throws at the foreach and is reported by the catch
                    // block.
                    xGlJournal = new GL_Journal
                    {
                        JournalID = xJournal.journalID,
                        JournalName = xJournal.journalName
                    };
                    // Entities are only collected here; the context does not track them until
                    // InsertAllOnSubmit. The single SubmitChanges that follows runs inside a
                    // transaction when none is active, so either every journal in the list is
                    // inserted or none is.
                    gl_Journals.Add(xGlJournal);
                }

                // Insert into DB
                dbMyDB.GL_Journal.InsertAllOnSubmit(gl_Journals);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();
                
            }
            catch (Exception e)
            {
                // A failure on any one journal rolls back the whole batch and is reported once,
                // with Message3.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message3);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Data for Journals
        /// </summary>
        /// <param name="journals">List type JournalTable</param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLJournal(List<JournalTable> journals, string journalStrConn)
        {
            // Create new DBContext
            var gl_Journals = new List<GL_Journal>();
            // Differs from the overload above only in its connection string and caption. It writes
            // to the database named by journalStrConn, but still keeps its context in the shared
            // dbMyDB field.
            GL_Journal xGlJournal = null;

            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(journalStrConn);
                // journalStrConn is used as given; an invalid or unreachable connection string
                // fails here and is reported with Message4.
                dbMyDB.Connection.Open();


                // Table Main_GL_Journal
                foreach (var xJournal in journals)
                {
                    xGlJournal = new GL_Journal
                    {
                        JournalID = xJournal.journalID,
                        JournalName = xJournal.journalName
                    };
                    gl_Journals.Add(xGlJournal);
                }

                // Insert into DB
                dbMyDB.GL_Journal.InsertAllOnSubmit(gl_Journals);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message4);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        /// Save GL Journals
        /// </summary>
        /// <param name="journal"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLJournal(JournalTable journal)
        {
            // Single-journal insert that reports the new key back: after a successful
            // SubmitChanges, glJournal.Id is copied into journal.id.
            var glJournal = new GL_Journal();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // GL_Journal 
                glJournal.JournalID = journal.journalID;
                glJournal.JournalName = journal.journalName;

                // Setup insert
                dbMyDB.GL_Journal.InsertOnSubmit(glJournal);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new id
                journal.id = glJournal.Id;
            }
            catch (Exception e)
            {
                // On failure journal.id keeps the value it had before the call, which is the
                // caller's only sign of failure besides the message box.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message5);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }


        /// <summary>
        ///     Save Main Vendors
        /// </summary>
        /// <param name="mainVendorTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainVendors(MainVendorTable mainVendorTable)
        {
            // Copies every vendor field except changeDate, which only the list overload writes
            // into ChangedDate. Id is set from the input before the insert and read back into
            // mainVendorTable.id after SubmitChanges, so the caller ends up holding the key the
            // entity has once the row is saved.
            var mainVendors = new Main_Vendors();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Main_Vendors
                mainVendors.AccountNumber = mainVendorTable.accountNumber;
                mainVendors.BoxNumber1099 = mainVendorTable.boxNumber1099;
                mainVendors.Comments = mainVendorTable.comments;
                mainVendors.DaysForDiscount = mainVendorTable.numberOfDaysForDiscount;
                mainVendors.DiscountPercentage = mainVendorTable.discountPercentage;
                mainVendors.FederalID = mainVendorTable.federalId;
                mainVendors.Id = mainVendorTable.id;
                // An idAddressInfo of 0 means no address. IdAddressInfo is then left at the
                // entity's default instead of being set to 0. A vendor with idAddressInfo 17 is
                // stored linked to 17, while one with 0 keeps the default.
                if(mainVendorTable.idAddressInfo!=0)mainVendors.IdAddressInfo = mainVendorTable.idAddressInfo;
                mainVendors.PaymentTermsDays = mainVendorTable.paymentTerms;
                mainVendors.Type1099 = mainVendorTable.type1099;
                mainVendors.VendorID = mainVendorTable.vendorID;
                mainVendors.VendorName = mainVendorTable.vendorName;
                mainVendors.ActiveVendor = mainVendorTable.activeVendor;
                mainVendors.CreateDate = mainVendorTable.createDate;

                // Setup insert
                dbMyDB.Main_Vendors.InsertOnSubmit(mainVendors);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new id
                mainVendorTable.id = mainVendors.Id;
            }
            catch (Exception e)
            {
                // Like the other writers, the failure is only shown, here with Message6;
                // mainVendorTable.id is then not updated.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message6);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Main Vendors
        /// </summary>
        /// <param name="vendors">List</param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainVendors(List<MainVendorTable> vendors, string vendorStrConn)
        {
            // Create DBContext
            var mainVendorsList = new List<Main_Vendors>();
            // Batch vendor write into the database named by vendorStrConn. All vendors are queued
            // and sent in one SubmitChanges, so the batch succeeds or fails as a whole, and no
            // keys are copied back to the input list.
            Main_Vendors mainVendors = null;

            try
            {
                dbMyDB = new MyDatabaseContext(vendorStrConn);
                dbMyDB.Connection.Open();

                // Main_Vendors
                foreach (var vendor in vendors)
                {
                    // Each entity takes its Id from the input, as in the single-vendor overload.
                    mainVendors = new Main_Vendors
                    {
                        AccountNumber = vendor.accountNumber,
                        BoxNumber1099 = vendor.boxNumber1099,
                        Comments = vendor.comments,
                        DaysForDiscount = vendor.numberOfDaysForDiscount,
                        DiscountPercentage = vendor.discountPercentage,
                        FederalID = vendor.federalId,
                        Id = vendor.id
                    };
                    // Same zero-means-no-address rule as the single-vendor writer. ChangedDate is
                    // set from changeDate here, which the single-vendor overload does not do.
                    if (vendor.idAddressInfo != 0) mainVendors.IdAddressInfo = vendor.idAddressInfo;
                    mainVendors.PaymentTermsDays = vendor.paymentTerms;
                    mainVendors.Type1099 = vendor.type1099;
                    mainVendors.VendorID = vendor.vendorID;
                    mainVendors.VendorName = vendor.vendorName;
                    mainVendors.ActiveVendor = vendor.activeVendor;
                    mainVendors.CreateDate = vendor.createDate;
                    mainVendors.ChangedDate = vendor.changeDate;
                    mainVendorsList.Add(mainVendors);
                }

                // Setup insert
                dbMyDB.Main_Vendors.InsertAllOnSubmit(mainVendorsList);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

            }
            catch (Exception e)
            {
                // One message, with Message7, covers a failure anywhere in the batch.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message7);
            }
            finally
            {
                dbMyDB.Connection.Close();

            }
        }

        /// <summary>
        ///     Save Main Departments
        /// </summary>
        /// <param name="mainDepartmentsTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainDepartments(MainDepartmentsTable mainDepartmentsTable)
        {
            // Creates one department with its DepartmentID, name and both dates, then copies the
            // saved Id into mainDepartmentsTable.id. Unlike the vendor writer, it never assigns Id
            // on the entity before the insert.
            var mainDepartments = new Main_Departments();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Main_Departments
                mainDepartments.DepartmentID = mainDepartmentsTable.departmentID;
                mainDepartments.DepartmentName = mainDepartmentsTable.departmentName;
                mainDepartments.ChangedDate = mainDepartmentsTable.changeDate;
                mainDepartments.CreateDate = mainDepartmentsTable.createDate;

                // Setup insert
                dbMyDB.Main_Departments.InsertOnSubmit(mainDepartments);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new id
                mainDepartmentsTable.id = mainDepartments.Id;
            }
            catch (Exception e)
            {
                // On failure mainDepartmentsTable.id keeps its previous value.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message8);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Main Departments
        /// </summary>
        /// <param name="depts">List</param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainDepartments(List<MainDepartmentsTable> depts, string deptConnStr)
        {
            // Create DBContext
            var mainDeptsList = new List<Main_Departments>();
            // Batch department write into the database named by deptConnStr. Each input becomes
            // one Main_Departments with DepartmentID, DepartmentName and both dates. Ids are
            // neither taken from nor returned to the inputs, and the whole list goes through one
            // SubmitChanges.
            Main_Departments mainDepartments = null;

            try
            {
                dbMyDB = new MyDatabaseContext(deptConnStr);
                dbMyDB.Connection.Open();

                // Main_Departments
                foreach (var dept in depts)
                {
                    mainDepartments = new Main_Departments
                    {
                        ChangedDate = dept.changeDate,
                        CreateDate = dept.createDate,
                        DepartmentID = dept.departmentID,
                        DepartmentName = dept.departmentName
                    };
                    mainDeptsList.Add(mainDepartments);
                }
                    
                // Setup insert
                dbMyDB.Main_Departments.InsertAllOnSubmit(mainDeptsList);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

            }
            catch (Exception e)
            {
                // A failure anywhere in the list is reported once, with Message9.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message9);
            }
            finally
            {
                dbMyDB.Connection.Close();

            }
        }

        /// <summary>
        ///     Save Main AddressInfo
        /// </summary>
        /// <param name="mainAddressInfoTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainAddressInfo(MainAddressInfoTable mainAddressInfoTable)
        {
            // Copies every contact field plus createdDate into CreateDate, then returns the saved
            // row's Id through mainAddressInfoTable.id.
            var mainAddressInfo = new Main_AddressInfo();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Main_AddressInfo
                mainAddressInfo.Address1 = mainAddressInfoTable.address1;
                mainAddressInfo.Address2 = mainAddressInfoTable.address2;
                mainAddressInfo.City = mainAddressInfoTable.city;
                mainAddressInfo.ContactPerson = mainAddressInfoTable.contactPerson;
                mainAddressInfo.Email = mainAddressInfoTable.email;
                mainAddressInfo.Fax = mainAddressInfoTable.fax;
                mainAddressInfo.Phone = mainAddressInfoTable.phone;
                mainAddressInfo.State = mainAddressInfoTable.state;
                mainAddressInfo.Zip = mainAddressInfoTable.zip;
                mainAddressInfo.CreateDate = mainAddressInfoTable.createdDate;

                // Setup insert
                dbMyDB.Main_AddressInfo.InsertOnSubmit(mainAddressInfo);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new idMain_AddressInfo
                mainAddressInfoTable.id = mainAddressInfo.Id;
            }
            catch (Exception e)
            {
                // If the insert fails, mainAddressInfoTable.id is left unchanged.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message10);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Main AddressInfo
        /// </summary>
        /// <param name="mainAddressInfoTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeMainAddressInfo(MainAddressInfoTable mainAddressInfoTable, string mainAddressInfoStrConn)
        {
            // Same mapping as the overload above, but against mainAddressInfoStrConn and without
            // CreateDate: the input's createdDate is ignored and CreateDate is never assigned
            // here.
            var mainAddressInfo = new Main_AddressInfo();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(mainAddressInfoStrConn);
                dbMyDB.Connection.Open();

                // Main_AddressInfo
                mainAddressInfo.Address1 = mainAddressInfoTable.address1;
                mainAddressInfo.Address2 = mainAddressInfoTable.address2;
                mainAddressInfo.City = mainAddressInfoTable.city;
                mainAddressInfo.ContactPerson = mainAddressInfoTable.contactPerson;
                mainAddressInfo.Email = mainAddressInfoTable.email;
                mainAddressInfo.Fax = mainAddressInfoTable.fax;
                mainAddressInfo.Phone = mainAddressInfoTable.phone;
                mainAddressInfo.State = mainAddressInfoTable.state;
                mainAddressInfo.Zip = mainAddressInfoTable.zip;

                // Setup insert
                dbMyDB.Main_AddressInfo.InsertOnSubmit(mainAddressInfo);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new idMain_AddressInfo
                mainAddressInfoTable.id = mainAddressInfo.Id;
            }
            catch (Exception e)
            {
                // Failures of this overload use Message11 instead of Message10.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message11);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save GL Master
        /// </summary>
        /// <param name="masterTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLMaster(GLMasterTable masterTable)
        {
            // Inserts one GL_Master and returns its Id through masterTable.id.
            var glMaster = new GL_Master();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Main_GL_Master
                glMaster.BeginningYear = masterTable.beginningYear;
                glMaster.OpeningBalance = masterTable.openingBalance;
                // Zero keys are treated as absent: IdChartOfAccounts and IdDepartment are assigned
                // only when non-zero. A master with idChartOfAccounts 5 and idDepartment 0 is
                // saved linked to account 5, with the department left at the entity default.
                if(masterTable.idChartOfAccounts != 0) glMaster.IdChartOfAccounts = masterTable.idChartOfAccounts;
                if(masterTable.idDepartment != 0) glMaster.IdDepartment = masterTable.idDepartment;

                // Setup insert
                dbMyDB.GL_Master.InsertOnSubmit(glMaster);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new id
                masterTable.id = glMaster.Id;
            }
            catch (Exception e)
            {
                // On failure masterTable.id is not updated and the error is shown with Message12.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message12);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save GL Master List
        /// </summary>
        /// <param name="masters"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLMaster(List<GLMasterTable> masters)
        {
            // List version using strConnString. It builds every GL_Master first, then inserts them
            // all through one SubmitChanges so the batch is all-or-nothing, and does not copy new
            // ids back to the inputs.
            var glMasterList = new List<GL_Master>();
            GL_Master glMaster = null;
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // Main_GL_Master
                for (var i = 0; i < masters.Count; i++)
                {
                    glMaster = new GL_Master
                    {
                        BeginningYear = masters[i].beginningYear,
                        OpeningBalance = masters[i].openingBalance
                    };
                    // Same zero-means-unset rule as the single-row writer, applied to each
                    // element.
                    if (masters[i].idChartOfAccounts != 0) glMaster.IdChartOfAccounts = masters[i].idChartOfAccounts;
                    if (masters[i].idDepartment != 0) glMaster.IdDepartment = masters[i].idDepartment;
                    glMasterList.Add(glMaster);
                }

                // Setup insert
                dbMyDB.GL_Master.InsertAllOnSubmit(glMasterList);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                // This overload and the connection-string overload below both report with
                // Message25.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message25);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save GL Master List String Connection
        /// </summary>
        /// <param name="masters"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLMaster(List<GLMasterTable> masters, string masterStrConn)
        {
            // Identical to the list overload above except that it connects with masterStrConn.
            var glMasterList = new List<GL_Master>();
            GL_Master glMaster = null;
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(masterStrConn);
                dbMyDB.Connection.Open();

                // Main_GL_Master
                for (var i = 0; i < masters.Count; i++)
                {
                    glMaster = new GL_Master
                    {
                        BeginningYear = masters[i].beginningYear,
                        OpeningBalance = masters[i].openingBalance
                    };
                    if (masters[i].idChartOfAccounts != 0) glMaster.IdChartOfAccounts = masters[i].idChartOfAccounts;
                    if (masters[i].idDepartment != 0) glMaster.IdDepartment = masters[i].idDepartment;
                    glMasterList.Add(glMaster);
                }

                // Setup insert
                dbMyDB.GL_Master.InsertAllOnSubmit(glMasterList);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();
            }
            catch (Exception e)
            {
                // Shares Message25 with the strConnString list overload, so the caption does not
                // tell the two apart.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message25);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }

        /// <summary>
        ///     Save Setup Table
        /// </summary>
        /// <param name="glSetupTable"></param>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void writeGLSetup(GLSetupTable glSetupTable)
        {
            // Copies every setting one-to-one, with no defaults, rounding or checks, and always
            // inserts a new row; it never updates an existing setup row, so each successful call
            // adds one.
            var setupTable = new GL_Setup();
            try
            {
                // Connect to DBContext
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();


                // GL_Setup
                setupTable.AutoNumberVendors = glSetupTable.autoNumberVendors;
                setupTable.BSNetProfitOrLoss = glSetupTable.BSNetProfitOrLoss;
                setupTable.BusinessYearEnd = glSetupTable.businessYearEnd;
                setupTable.CheckUnpostedItems = glSetupTable.checkUnpostedItems;
                setupTable.ClosingStatement = glSetupTable.closingStatement;
                setupTable.CreditFirstByDefault = glSetupTable.creditFirstByDefault;
                setupTable.EFTPSPinNumber = glSetupTable.EFTPSPinNumber;
                setupTable.EndCostAcct_CR = glSetupTable.endCostAcctCR;
                setupTable.EndInventoryAcct_CR = glSetupTable.endInventoryAcctCR;
                setupTable.EndSalesAcct_CR = glSetupTable.endSalesAcctCR;
                setupTable.ExtraDescriptionOnGL = glSetupTable.extraDescriptionOnGL;
                setupTable.ExtraDescriptionOnJournals = glSetupTable.extraDescriptionOnJournals;
                setupTable.NumericSortVendors = glSetupTable.numericSortVendors;
                setupTable.Open3 = glSetupTable.open3;
                setupTable.Open4 = glSetupTable.open4;
                setupTable.Open5 = glSetupTable.open5;
                setupTable.PageBreakAfterAccounts = glSetupTable.pageBreakAfterAccounts;
                setupTable.PageBreakAfterAccountsSS = glSetupTable.pageBreakAfterAccountsSS;
                setupTable.PageBreakAfterGrossProfitPL = glSetupTable.pageBreakAfterGrossProfitPL;
                setupTable.PageBreakAfterOperIncomePL = glSetupTable.pageBreakAfterOperIncomePL;
                setupTable.PageBreakAfterTotalAssetsBS = glSetupTable.pageBreakAfterTotalAssetsBS;
                setupTable.PLSGrossProfit = glSetupTable.PLSGrossProfit;
                setupTable.PLSNetIncomeOrLoss = glSetupTable.PLSNetIncomeOrLoss;
                setupTable.PLSNetOperIncome = glSetupTable.PLSNetOperIncome;
                setupTable.PreparedBy = glSetupTable.preparedBy;
                setupTable.PrintInventoryPL = glSetupTable.printInventoryPL;
                setupTable.ReportHeader1 = glSetupTable.reportHeader1;
                setupTable.ReportHeader2 = glSetupTable.reportHeader2;
                setupTable.ReportHeader3 = glSetupTable.reportHeader3;
                setupTable.ReportHeader4 = glSetupTable.reportHeader4;
                setupTable.SeparateDepositAmounts = glSetupTable.separateDepositAmounts;
                setupTable.StartCostAcct_CR = glSetupTable.startCostAcctCR;
                setupTable.StartInventoryAcct_CR = glSetupTable.startInventoryAcctCR;
                setupTable.StartSalesAcct_CR = glSetupTable.startSalesAcctCR;
                setupTable.SuppressDeptCodesOnGL = glSetupTable.suppressDeptCodesOnGL;
                setupTable.UseAnnualBudget = glSetupTable.useAnnualBudget;
                setupTable.UseGrossPercentage = glSetupTable.useGrossPercentage;
                setupTable.UseSpecialSymbols = glSetupTable.useSpecialSymbols;
                setupTable.YearlyBudgets = glSetupTable.yearlyBudgets;
                setupTable.RetainedDisplayedPeriod = glSetupTable.retainedDisplayedPeriod;
                setupTable.TruncateCentsOnBalanceSheet = glSetupTable.truncateCentsOnBalanceSheet;
                setupTable.PreviewChecksOnTheScreen = glSetupTable.previewChecksOnTheScreen;
                setupTable.RetainedMonth = glSetupTable.retainedMonth;
                setupTable.RetainedYear = glSetupTable.retainedYear;

                // Setup insert
                dbMyDB.GL_Setup.InsertOnSubmit(setupTable);

                //SUBMIT Changes to DB
                dbMyDB.SubmitChanges();

                // Returning Back the new id
                glSetupTable.id = setupTable.Id;
            }

            catch (Exception e)
            {
                // If anything fails, glSetupTable.id is left unchanged and the error is shown with
                // Message26.
                MessageBox.Show(e.Message, CommonFortmsAndVars.Message26);
            }
            finally
            {
                dbMyDB.Connection.Close();
            }
        }
    }
}
