/*
 * Applies in-place edits and deletions to AP ledger details, GL ledgers and their detail lines,
 * main checking accounts, AP payments and check register rows through a LINQ to SQL data context.
 * Every method first replaces the shared db field with a fresh MyDatabaseContext built from
 * connectionString, finds rows by Id, changes or marks them, and calls SubmitChanges. Exceptions
 * are caught and shown in an "Error" message box, except in the two overloads that take a bool,
 * which discard them without showing anything. No method returns a value, so a missing id or a
 * failed save never reaches the caller as a result. Deletes of a ledger header can first mark its
 * detail rows, so both go out in one SubmitChanges.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.Linq;
using System.Data.SqlServerCe;
namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Copies each incoming detail onto the stored AP_LedgerDetails row with the same Id.
        /// SubmitChanges runs once per incoming detail, so if the third detail fails, the first two
        /// are already saved and the catch ends the loop there.
        /// </summary>
        public void UpdateAPLedgerDetails(List<APLedgerDetails> apLedgerDetails)
        {
            try
            {
                // A new context is created on every call, so rows are read fresh and nothing
                // tracked by an earlier call is saved here.
                db = new MyDatabaseContext(connectionString);
                foreach (APLedgerDetails apLedgerDetail in apLedgerDetails)
                {
                    var query = from d in this.db.AP_LedgerDetails
                                where d.Id == apLedgerDetail.id
                                select d;

                    // The query runs when enumerated. If no row has this Id, the body never runs
                    // and the following SubmitChanges has nothing to send.
                    foreach (AP_LedgerDetails item in query)
                    {
                        item.Id = apLedgerDetail.id;
                        item.Amount = apLedgerDetail.amount;
                        item.IdChartOfAccounts = apLedgerDetail.idChartOfAccounts;
                        item.InvoiceNumber = apLedgerDetail.invoiceNumber;
                        item.Credit = apLedgerDetail.credit;
                        item.IdAPLedger = apLedgerDetail.idAPLedger;
                        // Zero means "keep the stored department": idDept 0 leaves IdDept
                        // unchanged, while idDept 7 sets it to 7.
                        if (apLedgerDetail.idDept != 0)
                            item.IdDept = apLedgerDetail.idDept;
                    }
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                // The error is shown but not rethrown, so the caller continues as if the update
                // completed.
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Overwrites the header fields of one GL_Ledger row matched by ledger.id. An unmatched id
        /// does nothing and shows no message.
        /// </summary>
        public void updateGLLedger(Ledger ledger)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                GL_Ledger query = (from d in this.db.GL_Ledger
                                   where d.Id == ledger.id
                                   select d).FirstOrDefault();
                if (query != null)
                {
                    query.AdditionalEntryDesc = ledger.additionalEntryDesc;
                    query.CheckNumber = ledger.checkNumber;
                    query.EntryDate = ledger.entryDate;
                    query.ChangedDate = ledger.changedDate;
                    // Zero keeps whatever check register link is already stored rather than
                    // clearing it.
                    if (ledger.idMainCheckRegister != 0)
                        query.IdMainCheckRegister = ledger.idMainCheckRegister;
                    // Unlike the check register link, a zero vendor clears the column: idVendor 0
                    // stores null, idVendor 12 stores 12.
                    if (ledger.idVendor != 0)
                        query.IdVendor = ledger.idVendor;
                    else
                        query.IdVendor = null;
                    query.InvoiceDate = ledger.invoiceDate;
                    query.InvoiceNumber = ledger.invoiceNumber;
                    query.TotalAmount = ledger.totalAmount;
                    query.VendorItemDesc = ledger.vendorItemDesc;
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Updates one GL detail line. IdDepartment is copied as given, including zero, unlike
        /// UpdateAPLedgerDetails, which skips a zero department.
        /// </summary>
        public void updateGLLedgerDetails(LedgerDetails ledgerDetail)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                GL_LedgerDetails query = (from d in this.db.GL_LedgerDetails
                                          where d.Id == ledgerDetail.id
                                          select d).FirstOrDefault();
                if (query != null)
                {
                    query.Amount = ledgerDetail.amount;
                    query.Credit = ledgerDetail.credit;
                    query.IdAccount = ledgerDetail.idAccount;
                    query.IdDepartment = ledgerDetail.idDepartment;
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }


        /// <summary>
        /// List form of the single-detail update. Ids with no stored row are skipped, and each
        /// matched row is saved on its own, so earlier lines stay saved if a later one throws.
        /// </summary>
        public void updateGLLedgerDetails(List<LedgerDetails> ledgerDetails)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                foreach (LedgerDetails ledgerDetail in ledgerDetails)
                {
                    GL_LedgerDetails query = (from d in this.db.GL_LedgerDetails
                                              where d.Id == ledgerDetail.id
                                              select d).FirstOrDefault();
                    if (query != null)
                    {
                        query.Amount = ledgerDetail.amount;
                        query.Credit = ledgerDetail.credit;
                        query.IdAccount = ledgerDetail.idAccount;
                        query.IdDepartment = ledgerDetail.idDepartment;
                        db.SubmitChanges();
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Only LastCheckNumber and AccountBalance are written. Both replace the stored values
        /// rather than adding to them, so the caller must pass the already-computed new balance and
        /// check number.
        /// </summary>
        public void updateMainCheckingAccount(MainCheckingAccounts mainCheckingAccount)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                Main_CheckingAccounts query = (from d in this.db.Main_CheckingAccounts
                                               where d.Id == mainCheckingAccount.id
                                               select d).FirstOrDefault();
                if (query != null)
                {
                    query.LastCheckNumber = mainCheckingAccount.lastCheckNumber;
                    query.AccountBalance = mainCheckingAccount.accountBalance;
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Removes one AP_PaymentDetails row by Id. An unknown id is a silent no-op.
        /// </summary>
        public void deleteAPPaymentDetails(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                AP_PaymentDetails query = (from d in this.db.AP_PaymentDetails
                                           where d.Id == id
                                           select d).FirstOrDefault();
                if (query != null)
                {
                    db.AP_PaymentDetails.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Marks only the AP_Payments row itself for deletion. Any related detail rows are not
        /// touched by this method.
        /// </summary>
        public void deleteAPPayments(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                AP_Payments query = (from d in this.db.AP_Payments
                                     where d.Id == id
                                     select d).FirstOrDefault();
                if (query != null)
                {
                    db.AP_Payments.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Same lookup and delete as deleteMainCheckRegister, but any exception is discarded
        /// without a message. The bool argument only selects this overload.
        /// </summary>
        public void DeleteMainCheckRegister(long id, bool avoid)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                Main_CheckRegister query = (from d in this.db.Main_CheckRegister
                                            where d.Id == id
                                            select d).FirstOrDefault();
                if (query != null)
                {
                    db.Main_CheckRegister.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Deletes one Main_CheckRegister row by Id and reports failures in a message box.
        /// </summary>
        public void deleteMainCheckRegister(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                Main_CheckRegister query = (from d in this.db.Main_CheckRegister
                                            where d.Id == id
                                            select d).FirstOrDefault();
                if (query != null)
                {
                    db.Main_CheckRegister.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }


        /// <summary>
        /// Deletes only the AP_Ledger header. DeleteAPLedgerEntry is the variant that also removes
        /// the header's AP_LedgerDetails rows.
        /// </summary>
        public void deleteAPLedger(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                AP_Ledger query = (from d in this.db.AP_Ledger
                                   where d.Id == id
                                   select d).FirstOrDefault();
                if (query != null)
                {
                    db.AP_Ledger.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Deletes an AP_Ledger header together with all of its detail lines.
        /// </summary>
        public void DeleteAPLedgerEntry(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                AP_Ledger query = (from d in this.db.AP_Ledger
                                   where d.Id == id
                                   select d).FirstOrDefault();
                if (query != null)
                {
                    // The navigation property loads the header's details through the same context.
                    // Each detail is marked before the header, so one SubmitChanges sends all
                    // deletions, which LINQ to SQL wraps in a single transaction when none is
                    // open.
                    foreach (AP_LedgerDetails apLedger in query.AP_LedgerDetails)
                    {
                        this.db.AP_LedgerDetails.DeleteOnSubmit(apLedger);
                    }
                    db.AP_Ledger.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }


        /// <summary>
        /// Deletes a GL_Ledger header and its detail lines like deleteGLLedger, but discards any
        /// exception without showing it.
        /// </summary>
        public void DeleteGLLedger(long id, bool avoid)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                GL_Ledger query = (from d in this.db.GL_Ledger
                                   where d.Id == id
                                   select d).FirstOrDefault();
                if (query != null)
                {
                    // Details are marked through the same context as the header, so header and
                    // details are committed by one SubmitChanges call.
                    foreach (GL_LedgerDetails glLedger in query.GL_LedgerDetails)
                    {
                        this.db.GL_LedgerDetails.DeleteOnSubmit(glLedger);
                    }
                    db.GL_Ledger.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Deletes a GL_Ledger header and every GL_LedgerDetails row reached through its navigation
        /// property, reporting failures in a message box.
        /// </summary>
        public void deleteGLLedger(long id)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                GL_Ledger query = (from d in this.db.GL_Ledger
                                   where d.Id == id
                                   select d).FirstOrDefault();
                if (query != null)
                {
                    foreach (GL_LedgerDetails glLedger in query.GL_LedgerDetails)
                    {
                        this.db.GL_LedgerDetails.DeleteOnSubmit(glLedger);
                    }
                    db.GL_Ledger.DeleteOnSubmit(query);
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }

        /// <summary>
        /// Deletes every AP_LedgerDetails row whose Id equals the argument. Since Id is matched
        /// exactly, that is normally zero or one row.
        /// </summary>
        public void DeleteAPLedgerDetails(long idAPLedgerDetails)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                IQueryable<AP_LedgerDetails> query = from d in this.db.AP_LedgerDetails
                                                     where d.Id == idAPLedgerDetails
                                                     select d;

                if (query != null)
                {
                    // DeleteAllOnSubmit enumerates the query and marks each matching row. When
                    // nothing matches, nothing is marked and SubmitChanges sends no delete.
                    db.AP_LedgerDetails.DeleteAllOnSubmit(query);
                    db.SubmitChanges();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }
        }
    }
}
