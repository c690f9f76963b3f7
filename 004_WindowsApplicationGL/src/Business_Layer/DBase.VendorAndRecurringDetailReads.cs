/*
 * Reads ledger, vendor-detail and recurring-entry-detail rows through a LINQ to SQL context and
 * copies them into the program's own table objects. Each method stores a new context in the shared
 * dbMyDB field and maps the rows. It then closes that context's connection in a finally block, so
 * the field always refers to the most recent call's context. Exceptions are not passed to callers:
 * the message is shown in a dialog, and the method returns whatever it built so far, which may be
 * a default object, null or a partly filled or empty list. The consolidate reader loads
 * departments first and uses them to label each ledger detail line.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_GL;
using System.Data.Linq;


using System.Data.SqlServerCe;
using System.Data.Linq.Mapping;



namespace WindowsApplication_GL.Business_Layer
    {
    partial class DBase
        {





        /// <summary>
        /// Looks up one GL_Ledger row by id and copies its columns into a LedgerTable. On any
        /// exception the message is shown and the object is returned with only the fields set
        /// before the failure.
        /// </summary>
        public LedgerTable readGLLedger(long id)
            {
            // Created before the try, so the method returns this object even when the read fails,
            // never null.
            LedgerTable itemLedger = new LedgerTable();
            try
                {
                // Overwrites the shared dbMyDB field, and the finally block closes the connection
                // of this same context.
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                GL_Ledger queryLedger = dbMyDB.GL_Ledger.Where(x => x.Id == id).FirstOrDefault();

                itemLedger.checkNumber = queryLedger.CheckNumber;
                itemLedger.totalAmount = queryLedger.TotalAmount.Value;
                itemLedger.vendorItemDesc = queryLedger.VendorItemDesc;
                itemLedger.additionalEntryDesc = queryLedger.AdditionalEntryDesc;
                itemLedger.id = queryLedger.Id;
                // Nullable columns are copied only when they hold a value, so missing ones leave
                // the LedgerTable's own defaults in place.
                if (queryLedger.EntryDate.HasValue) itemLedger.entryDate = queryLedger.EntryDate.Value;
                if (queryLedger.IdVendor.HasValue) itemLedger.idVendor = queryLedger.IdVendor.Value;
                if (queryLedger.IdJournal.HasValue) itemLedger.idJournal = queryLedger.IdJournal.Value;
                if (queryLedger.InvoiceNumber != null) itemLedger.invoiceNumber = queryLedger.InvoiceNumber;
                if (queryLedger.InvoiceDate.HasValue) itemLedger.invoiceDate = queryLedger.InvoiceDate.Value;
                if (queryLedger.IdMainCheckRegister.HasValue) itemLedger.idMainCheckRegister = queryLedger.IdMainCheckRegister.Value;
                if (queryLedger.LedgerTypeEntries.HasValue) itemLedger.ledgerTypeEntries = queryLedger.LedgerTypeEntries.Value;
                if (queryLedger.PostID.HasValue) itemLedger.postID = queryLedger.PostID.Value;
                if (queryLedger.UserID.HasValue) itemLedger.userID = queryLedger.UserID.Value;
                itemLedger.createDate = queryLedger.CreateDate;
                itemLedger.changedDate = queryLedger.ChangedDate;

                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table GLLedger-DBase");
                }
            finally
                {
                dbMyDB.Connection.Close();
                }

            return itemLedger;
            }

        /// <summary>
        /// Returns every Main_VendorDetails row mapped to MainVendorDetailsTable. Unlike
        /// ReadMainVendorDetailsById, it does not copy createDate or changeDate.
        /// </summary>
        public List<MainVendorDetailsTable> readMainVendorDetails()
            {
            MainVendorDetailsTable itemMainVendorDetails;
            List<MainVendorDetailsTable> ListMainVendorDetails = new List<MainVendorDetailsTable>();
            try
                {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();



                var z = dbMyDB.Main_VendorDetails;

                // The query is deferred, so rows are fetched from the database during the foreach
                // below, while the connection opened above is still open.
                var q = from p in z
                        select p;

                if (q != null)
                    {
                    foreach (var x in q)
                        {
                        itemMainVendorDetails = new MainVendorDetailsTable();

                        // ChartOfAccountsID and DepartmentID are nullable and are copied only when
                        // present. Amount, Credit, Id and VendorID are assigned directly.
                        if (x.ChartOfAccountsID.HasValue) itemMainVendorDetails.chartOfAccountsId = x.ChartOfAccountsID.Value;
                        itemMainVendorDetails.amount = x.Amount;
                        itemMainVendorDetails.credit = x.Credit;
                        if (x.DepartmentID.HasValue) itemMainVendorDetails.departmentID = x.DepartmentID.Value;
                        itemMainVendorDetails.id = x.Id;
                        itemMainVendorDetails.vendorID = x.VendorID;

                        ListMainVendorDetails.Add(itemMainVendorDetails);
                        }
                    }
                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table Main_VendorDetils-DBase");
                }
            finally
                {
                dbMyDB.Connection.Close();
                }

            return ListMainVendorDetails;
            }

        /// <summary>
        /// Returns the single vendor-detail row with the given Id, including its create and change
        /// dates. Returns null when no row matches or when the read throws.
        /// </summary>
        public MainVendorDetailsTable ReadMainVendorDetailsById(long idVendorDetails)
        {
            // Starts as null, so a missing row or an exception before the assignment below gives
            // the caller null rather than an empty object.
            MainVendorDetailsTable itemMainVendorDetails = null;

            try
                {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                var x = dbMyDB.Main_VendorDetails
                    .Where(y => y.Id == idVendorDetails)
                    .FirstOrDefault();

                // FirstOrDefault yields null when no row has this Id. The mapping is skipped and
                // the null result is kept.
                if (x != null)
                    {
                    itemMainVendorDetails = new MainVendorDetailsTable();

                    if (x.ChartOfAccountsID.HasValue)
                        {
                        itemMainVendorDetails.chartOfAccountsId = x.ChartOfAccountsID.Value;
                        }
                    itemMainVendorDetails.amount = x.Amount;
                    itemMainVendorDetails.credit = x.Credit;
                    if (x.DepartmentID.HasValue)
                        {
                        itemMainVendorDetails.departmentID = x.DepartmentID.Value;
                        }
                    itemMainVendorDetails.id = x.Id;
                    itemMainVendorDetails.vendorID = x.VendorID;
                    itemMainVendorDetails.createDate = x.CreateDate;
                    itemMainVendorDetails.changeDate = x.ChangedDate;
                    }


                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table Main_VendorDetils-DBase");
                }
            finally
                {
                dbMyDB.Connection.Close();
                }

            return itemMainVendorDetails;
            }


        /// <summary>
        /// Overload that returns only the detail rows whose VendorID equals idVendor. A vendor with
        /// no rows gives an empty list, not null.
        /// </summary>
        public List<MainVendorDetailsTable> readMainVendorDetails(long idVendor)
        {
            MainVendorDetailsTable itemMainVendorDetails = null;

            List<MainVendorDetailsTable> ListMainVendorDetails = new List<MainVendorDetailsTable>();

            try
                {
                dbMyDB = new MyDatabaseContext(strConnString);
                dbMyDB.Connection.Open();

                // The Where clause is translated to SQL, so filtering by vendor happens in the
                // database and not in memory.
                var q = dbMyDB.Main_VendorDetails
                    .Where(y => y.VendorID == idVendor);

                if (q != null)
                    {
                    foreach (var x in q)
                        {
                        itemMainVendorDetails = new MainVendorDetailsTable();

                        if (x.ChartOfAccountsID.HasValue)
                            {
                            itemMainVendorDetails.chartOfAccountsId = x.ChartOfAccountsID.Value;
                            }
                        itemMainVendorDetails.amount = x.Amount;
                        itemMainVendorDetails.credit = x.Credit;
                        if (x.DepartmentID.HasValue)
                            {
                            itemMainVendorDetails.departmentID = x.DepartmentID.Value;
                            }
                        itemMainVendorDetails.id = x.Id;
                        itemMainVendorDetails.vendorID = x.VendorID;

                        ListMainVendorDetails.Add(itemMainVendorDetails);


                        }


                    }
                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table Main_VendorDetils-DBase");
                }
            finally
                {
                dbMyDB.Connection.Close();
                }

            return ListMainVendorDetails;
            }


        /// <summary>
        /// Reads all GL_RecurringEntriesDetails rows. Amount, Credit, IdAccount and
        /// IdRecurringEntries are read with .Value, so a row with null in any of them throws
        /// InvalidOperationException. The catch reports that exception and returns the rows mapped
        /// before it.
        /// </summary>
        public List<GLRecurringEntriesDetailsTable> readGLRecurringEntriesDetails()
        {
            GLRecurringEntriesDetailsTable itemGLRecurringEntriesDetails;
            List<GLRecurringEntriesDetailsTable> ListGLRecurringEntriesDetails = new List<GLRecurringEntriesDetailsTable>();
            try
                {
                // No explicit Open here. LINQ to SQL opens the connection itself when the query is
                // enumerated and closes it again afterward.
                dbMyDB = new MyDatabaseContext(strConnString);

                var z = dbMyDB.GL_RecurringEntriesDetails;

                var q = from p in z
                        select p;

                foreach (var x in q)
                    {
                    itemGLRecurringEntriesDetails = new GLRecurringEntriesDetailsTable();

                    itemGLRecurringEntriesDetails.amount = x.Amount.Value;
                    itemGLRecurringEntriesDetails.credit = x.Credit.Value;
                    itemGLRecurringEntriesDetails.id = x.Id;
                    itemGLRecurringEntriesDetails.idAccount = x.IdAccount.Value;
                    // Only IdDepartment is checked for a value. When it is null, the item keeps
                    // its default department.
                    if (x.IdDepartment.HasValue) itemGLRecurringEntriesDetails.idDepartment = x.IdDepartment.Value;
                    itemGLRecurringEntriesDetails.idRecurringEntries = x.IdRecurringEntries.Value;

                    ListGLRecurringEntriesDetails.Add(itemGLRecurringEntriesDetails);
                    }
                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table GLRecurringEntriesDetails-DBase");
                }
            finally
                {
                dbMyDB.Connection.Close();
                }

            return ListGLRecurringEntriesDetails;
            }

        /// <summary>
        /// Returns ledger detail lines whose IdLedger lies in the inclusive range min to max, each
        /// paired with its chart-of-accounts number and a department label. For example, min 10 and
        /// max 12 selects lines of ledgers 10, 11 and 12. Both the departments and the details are
        /// read with ledgerDetailStrConn, not strConnString.
        /// </summary>
        public List<LedgerDetailsConsolidateTable> readGLLedgerDetailsConsolidate(long min, long max, string ledgerDetailStrConn)
        {
            // Loaded before the try block, so an exception from these two calls is not handled by
            // this method's catch.
            var departments = readMainDepartments(ledgerDetailStrConn);
            departments = deptSpecialCase(departments);

            List<LedgerDetailsConsolidateTable> ListLedgerDetailsConsolidate = new List<LedgerDetailsConsolidateTable>();
            try
                {


                dbMyDB = new MyDatabaseContext(ledgerDetailStrConn);
                dbMyDB.Connection.Open();

                var z = dbMyDB.GL_LedgerDetails;
                var t = dbMyDB.GL_ChartOfAccounts;

                // Inner join on IdAccount equal to the chart-of-accounts Id. Detail lines without
                // a matching account row are left out of the result.
                var q = z
                            .Join(t,
                                  ld => ld.IdAccount,
                                  coa => coa.Id,
                                  (ld, coa) => new { ld, coa })
                            // This is WHERE
                            .Where(z2 => z2.ld.IdLedger >= min && z2.ld.IdLedger <= max);



                // The list is replaced only after ToList completes, so a failure while querying
                // leaves the empty list created above. In the projection, null Cleared and Credit
                // become false, and null IdDepartment and PostID become 0. Amount, IdAccount and
                // IdLedger are cast directly, and the account number is converted to float.
                ListLedgerDetailsConsolidate = q
                                .Select(z9 => new LedgerDetailsConsolidateTable
                                    {
                                    id = z9.ld.Id,
                                    accountNumber = (float)z9.coa.AccountNumber,
                                    amount = (decimal)z9.ld.Amount,
                                    cleared = z9.ld.Cleared == null ? false : (bool)z9.ld.Cleared,
                                    credit = z9.ld.Credit == null ? false : (bool)z9.ld.Credit,
                                    idAccount = (long)z9.ld.IdAccount,
                                    idDepartment = z9.ld.IdDepartment == null ? 0 : (long)z9.ld.IdDepartment,
                                    idLedger = (long)z9.ld.IdLedger,
                                    postID = z9.ld.PostID == null ? 0 : (long)z9.ld.PostID,
                                    deptIdStr = getDept(z9.ld.IdDepartment, departments),
                                    })
                                     .ToList();




                }
            catch (Exception sqlExc)
                {
                System.Windows.Forms.MessageBox.Show(sqlExc.Message, "Read table GLLedgerDetailsConsolidate-DBase");
                }
            finally
                {
                // Closes the connection of the context created in this call, whether the query
                // succeeded or failed.
                dbMyDB.Connection.Close();
                }

            return ListLedgerDetailsConsolidate;
            }



        }

    }
