/*
 * Reads AP-posted general ledger rows, inserts address, vendor and department records, deletes one
 * ledger detail row, finds the earliest AP invoice year and reports whether four setup tables hold
 * any rows. Each method builds a new MyDatabaseContext from connectionString and stores it in the
 * shared db field, so every call replaces the context left by the previous one. Exceptions are
 * caught and shown in a message box instead of being thrown. Callers therefore get a fallback
 * result: the ledger rows read so far, year 0, true from an emptiness check, or an unchanged id
 * after a failed insert.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Linq;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using System.Data.Sql;
using System.Data.Common;


namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Returns GL_Ledger rows whose EntryDate lies within startDate and endDate, both ends
        /// inclusive, and whose LedgerTypeEntries is 4. The query only runs when the foreach below
        /// enumerates it, so database errors surface inside that loop.
        /// </summary>
        public List<Ledger> ReadGLLedgerPostedFromAP(DateTime startDate, DateTime endDate)
        {
            Ledger table = null;
            List<Ledger> listLedger = new List<Ledger>();

            try
            {
                db = new MyDatabaseContext(connectionString);

                // Projects only the columns copied into Ledger. Most of them are nullable, which
                // is why the loop checks HasValue before reading them.
                var query = from c in db.GL_Ledger
                            where c.EntryDate >= startDate &&
                            c.EntryDate <= endDate &&
                            c.LedgerTypeEntries == 4
                            select new
                            {
                                c.AdditionalEntryDesc,
                                c.CheckNumber,
                                c.EntryDate,
                                c.Id,
                                c.IdMainCheckRegister,
                                c.IdJournal,
                                c.IdVendor,
                                c.InvoiceDate,
                                c.InvoiceNumber,
                                c.LedgerTypeEntries,
                                c.TotalAmount,
                                c.VendorItemDesc,
                                c.PostID,
                                c.ChangedDate,
                                c.CreateDate,
                                c.UserID
                            };

                foreach (var c in query)
                {
                    table = new Ledger();

                    table.checkNumber = c.CheckNumber;
                    // TotalAmount is read without a HasValue check. A null amount raises an
                    // exception, which the catch below handles, and the method returns the rows
                    // already added.
                    table.totalAmount = c.TotalAmount.Value;
                    table.vendorItemDesc = c.VendorItemDesc;
                    table.additionalEntryDesc = c.AdditionalEntryDesc;
                    table.id = c.Id;

                    // Any nullable column without a value leaves the matching Ledger field at its
                    // default.
                    if (c.EntryDate.HasValue)
                        table.entryDate = c.EntryDate.Value;

                    if (c.IdVendor.HasValue)
                        table.idVendor = c.IdVendor.Value;

                    if (c.IdJournal.HasValue)
                        table.idJournal = c.IdJournal.Value;

                    table.invoiceNumber = c.InvoiceNumber;

                    if (c.InvoiceDate.HasValue)
                        table.invoiceDate = c.InvoiceDate.Value;

                    if (c.IdMainCheckRegister.HasValue)
                        table.idMainCheckRegister = c.IdMainCheckRegister.Value;

                    if (c.LedgerTypeEntries.HasValue)
                    {
                        table.ledgerTypeEntries = c.LedgerTypeEntries.Value;
                        // With the where filter above, LedgerTypeEntries is always 4 here, so
                        // fromModule comes out as "AP".
                        table.fromModule = GetModuleName(table.ledgerTypeEntries);
                    }
                    
                    if (c.PostID.HasValue)
                        table.postID = c.PostID.Value;

                    if (c.CreateDate.HasValue)
                        table.createDate = c.CreateDate;

                    if (c.ChangedDate.HasValue)
                        table.changedDate = c.ChangedDate;

                    if (c.UserID.HasValue)
                        table.userID = c.UserID.Value;

                    listLedger.Add(table);
                }
            }
            catch (Exception ex)
            {
                // After an error the list is still returned and can be empty or partly filled.
                MessageBox.Show(ex.Message, "Error");
            }

            return listLedger;
        }

        /// <summary>
        /// Maps a ledger type code to a module label. Codes 2 and 3 both give "Payables", and any
        /// code outside 1 to 7 gives an empty string.
        /// </summary>
        public string GetModuleName(int type)
        {
            if (type == 1)
                return "Receivables";
            else if (type == 2 || type == 3)
                return "Payables";
            else if (type == 4)
                return "AP";
            else if (type == 5)
                return "Operations";
            else if (type == 6)
                return "GL";
            else if (type == 7)
                return "Fixed";

            return string.Empty;
        }

        /// <summary>
        /// Inserts one Main_AddressInfo row built from the caller's object.
        /// </summary>
        public void WriteMainAddressInfo(MainAddressInfo mainAddressInfoTable)
        {
            Main_AddressInfo table = new Main_AddressInfo();

            try
            {
                db = new MyDatabaseContext(connectionString);

                table.Address1 = mainAddressInfoTable.address1;
                table.Address2 = mainAddressInfoTable.address2;
                table.City = mainAddressInfoTable.city;
                table.ContactPerson = mainAddressInfoTable.contactPerson;
                table.Email = mainAddressInfoTable.email;
                table.Fax = mainAddressInfoTable.fax;
                table.Phone = mainAddressInfoTable.phone;
                table.State = mainAddressInfoTable.state;
                table.Zip = mainAddressInfoTable.zip;

                db.Main_AddressInfo.InsertOnSubmit(table);
                db.SubmitChanges();

                // Copies the Id from the entity after SubmitChanges back onto the caller's object.
                // If the insert throws, this line is skipped and the caller's id keeps its earlier
                // value.
                mainAddressInfoTable.id = table.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Inserts a Main_Vendors row. Unlike the address and department writes, it passes the
        /// caller's id into the entity before the insert.
        /// </summary>
        public void WriteMainVendors(MainVendor mainVendorTable)
        {
            Main_Vendors table = new Main_Vendors();

            try
            {
                db = new MyDatabaseContext(connectionString);

                table.AccountNumber = mainVendorTable.accountNumber;
                table.BoxNumber1099 = mainVendorTable.boxNumber1099;
                table.Comments = mainVendorTable.comments;
                table.DaysForDiscount = mainVendorTable.numberOfDaysForDiscount;
                table.DiscountPercentage = mainVendorTable.discountPercentage;
                table.FederalID = mainVendorTable.federalId;
                table.Id = mainVendorTable.id;

                // An idAddressInfo of 0 is treated as "no address", so IdAddressInfo keeps the
                // entity's default. For example, a vendor saved before any WriteMainAddressInfo
                // call has 0 and gets no link.
                if (mainVendorTable.idAddressInfo != 0)
                    table.IdAddressInfo = mainVendorTable.idAddressInfo;

                table.PaymentTermsDays = mainVendorTable.paymentTerms;
                table.Type1099 = mainVendorTable.type1099;
                table.VendorID = mainVendorTable.vendorID;
                table.VendorName = mainVendorTable.vendorName;
                table.ActiveVendor = mainVendorTable.activeVendor;
                table.CreateDate = mainVendorTable.createDate;
                table.ChangedDate = mainVendorTable.changeDate;

                db.Main_Vendors.InsertOnSubmit(table);
                db.SubmitChanges();

                // Writes the Id held after SubmitChanges back to the caller. On failure the id
                // passed in is left untouched.
                mainVendorTable.id = table.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Deletes every GL_LedgerDetails row whose Id equals idLedgerDetails. The query object is
        /// never null, so the block always runs. When nothing matches, DeleteAllOnSubmit queues
        /// nothing and SubmitChanges has nothing to delete.
        /// </summary>
        public void DeleteGLLedgerDetailsById(long idLedgerDetails)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var query = from c in db.GL_LedgerDetails
                            where c.Id == idLedgerDetails
                            select c;

                if (query != null)
                {
                    db.GL_LedgerDetails.DeleteAllOnSubmit(query);
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Inserts a Main_Departments row from the caller's object and copies the Id held after
        /// SubmitChanges back onto it.
        /// </summary>
        public void WriteMainDepartments(MainDepartments mainDepartmentsTable)
        {
            Main_Departments table = new Main_Departments();

            try
            {
                db = new MyDatabaseContext(connectionString);

                table.DepartmentID = mainDepartmentsTable.departmentID;
                table.DepartmentName = mainDepartmentsTable.departmentName;
                table.ChangedDate = mainDepartmentsTable.changeDate;
                table.CreateDate = mainDepartmentsTable.createDate;

                db.Main_Departments.InsertOnSubmit(table);
                db.SubmitChanges();

                mainDepartmentsTable.id = table.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Returns the year of the smallest InvoiceDate in AP_Ledger.
        /// </summary>
        public int GetOldestYear()
        {
            int year = 0;

            try
            {
                db = new MyDatabaseContext(connectionString);

                var oldestYear = (from c in db.AP_Ledger
                                 select c.InvoiceDate).Min();
                // Min gives null when the table is empty or every InvoiceDate is null. Then .Value
                // throws, the message box appears, and the method returns 0.
                year = oldestYear.Value.Year;

                return year;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            return year;
        }

        /// <summary>
        /// Returns false as soon as Main_CheckingAccounts has any row. Any can be translated into a
        /// single existence check without loading the rows.
        /// </summary>
        public bool mainCheckingAccountsEmpty()
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var query = from c in db.Main_CheckingAccounts
                            select c;

                if (query.Any<Main_CheckingAccounts>())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            // This line is reached both when the table is empty and after an exception. A failed
            // connection therefore reports the table as empty.
            return true;
        }

        /// <summary>
        /// Same existence check against AP_Setup: false when a row exists, and true when the table
        /// is empty or the query fails.
        /// </summary>
        public bool apSetupEmpty()
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var query = from c in db.AP_Setup
                            select c;

                if (query.Any<AP_Setup>())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            return true;
        }

        /// <summary>
        /// Checks GL_ReservedAccountsGL even though the method name mentions AP. It follows the
        /// same pattern, where an error also yields true.
        /// </summary>
        public bool apReservedAccountsEmpty()
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var query = from c in db.GL_ReservedAccountsGL
                            select c;

                if (query.Any<GL_ReservedAccountsGL>())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            return true;
        }

        /// <summary>
        /// Existence check on AP_SysInfo that returns true for an empty table or a failed query,
        /// and false otherwise.
        /// </summary>
        public bool apSysInfoEmpty()
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var query = from c in db.AP_SysInfo
                            select c;

                if (query.Any<AP_SysInfo>())
                {
                    return false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

            return true;
        }
    }
}
