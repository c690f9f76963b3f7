/*
 * Inserts accounts-payable and general-ledger records into a SQL Server Compact database, either
 * one entity at a time or as whole lists, and can reset the identity columns of the AP tables.
 * Most writers replace the shared db field with a fresh data context, copy fields from a business
 * object onto a table entity, submit it, and copy the generated Id back onto the business object
 * so later detail rows can refer to it. The Fast methods skip the data context and stream whole
 * lists into a table with SqlCeBulkCopy. Apart from those bulk-copy paths, errors are caught and
 * shown in a message box titled with the method name rather than passed to the caller.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Linq;
using System.Data.Common;
using System.Data.SqlServerCe;
using ErikEJ.SqlCe;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        /// <summary>
        /// Inserts one chart-of-accounts row and, after a successful submit, stores the
        /// database-generated Id in coa.id. The entity's AccountType is taken from
        /// coa.reservedType.
        /// </summary>
        public void writeChartOfAccounts(ChartOfAccounts coa)
        {
            try
            {
                // A new context replaces whatever the shared db field held, so each write starts
                // with no entities tracked from earlier calls.
                db = new MyDatabaseContext(connectionString);

                GL_ChartOfAccounts cOfAccount = new GL_ChartOfAccounts();
                cOfAccount.AccountName = coa.accountName;
                cOfAccount.AccountActive = coa.accountActive;
                cOfAccount.AccountNumber = coa.accountNumber;
                cOfAccount.AccountType = coa.reservedType;
                cOfAccount.IdGroup = coa.idGroup;
                cOfAccount.AccountCashFlow = coa.accountCashFlow;
                cOfAccount.AccountConsolidateThru = coa.accountConsolidateThru;
                db.GL_ChartOfAccounts.InsertOnSubmit(cOfAccount);
                // SubmitChanges issues the INSERT, and the identity value is filled into
                // cOfAccount.Id only after it returns, which is why the read-back has to come
                // after it.
                db.SubmitChanges();
                coa.id = cOfAccount.Id;
            }
            catch (Exception ex)
            {
                // The caller gets no return value, so on failure this message box is the only
                // report and coa.id keeps whatever it held before.
                MessageBox.Show(ex.Message, "writeChartOfAccounts()");
            }
        }

        /// <summary>
        /// Redefines AP_Ledger.Id as an identity with seed 1 and increment 1, so numbering for rows
        /// added afterwards restarts at 1 and steps by 1 (1, 2, 3 ...).
        /// </summary>
        public void ResetPKAPLedger()
        {

            SqlCeConnection conn = null;
            // This local string shadows the connectionString field and extends the field's value
            // with extra connection settings for this connection only.
            string connectionString = this.connectionString +
                        "Password='<password>';Pooling=true;Max Pool Size=100;";
            try
            {
                //then open and sql the db
                conn = new SqlCeConnection(connectionString);
                conn.Open();
                SqlCeCommand cmd = new SqlCeCommand("Alter Table AP_Ledger Alter Column Id Int Identity(1,1)", conn);
                cmd.ExecuteNonQuery();
                conn.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ResetPKAPLedger()");
            }

        }

        /// <summary>
        /// Same identity reset as ResetPKAPLedger, applied to AP_Payments.Id and opened with the
        /// same extended connection string.
        /// </summary>
        public void ResetPKAPPayments()
        {

            SqlCeConnection conn = null;
            string connectionString = this.connectionString +
                        "Password='<password>';Pooling=true;Max Pool Size=100;";
            try
            {
                //then open and sql the db
                conn = new SqlCeConnection(connectionString);
                conn.Open();
                SqlCeCommand cmd = new SqlCeCommand("Alter Table AP_Payments Alter Column Id Int Identity(1,1)", conn);
                cmd.ExecuteNonQuery();
                conn.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ResetPKAPPayments()");
            }

        }

        public void WriteAPLedgerFast(List<AP_Ledger> apLedgers)
        {
            // Bulk-inserts the whole list into AP_Ledger with KeepNulls off. Unlike writeAPLedger,
            // no generated Ids are copied back, and exceptions are not caught here.
            DoBulkCopyAPLedger(false, apLedgers);
        }
        //------------------------------------------------------------
        public void WriteAPLedgerDetailsFast(List<AP_LedgerDetails> apLedgerDetails)
        {
            // Same bulk path for AP_LedgerDetails. Each of the four Fast wrappers passes keepNulls
            // as false.
            DoBulkCopyAPLedgerDetails(false,apLedgerDetails);
        }
        //------------------------------------------------------------
        public void WriteAPPaymentsFast(List<AP_Payments> apPayments)
        {
            // Bulk path for AP_Payments, used when per-row Ids are not needed by the caller.
            DoBulkCopyAPPayments(false, apPayments);
        }
        //------------------------------------------------------------
        public void WriteAPPaymentsDetailsFast(List<AP_PaymentDetails> apPaymentsDetails)
        {
            // Bulk path for AP_PaymentDetails, with the same exception behaviour as the other Fast
            // wrappers.
            DoBulkCopyAPPaymentsDetails(false, apPaymentsDetails);
        }
        //------------------------------------------------------------
        private void DoBulkCopyAPPayments(bool keepNulls, List<AP_Payments> reader)
        {
            // Starts from the zero-valued options, and KeepNulls is OR-ed in only when requested.
            // With false, the copy runs with default options.
            SqlCeBulkCopyOptions options = new SqlCeBulkCopyOptions();
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
            }
            // The copy opens its own connection from APGlobalVariables.dbConnectionString, not
            // this class's connectionString field. The using block disposes it even if
            // WriteToServer throws.
            using (SqlCeBulkCopy bulkData = new SqlCeBulkCopy(APGlobalVariables.dbConnectionString, options))
            {
                bulkData.DestinationTableName = "AP_Payments";
                // Every element of the list is sent in one bulk operation, and an empty list
                // inserts nothing.
                bulkData.WriteToServer(reader);
                bulkData.Close();
            }
        }
        //------------------------------------------------------------
        private void DoBulkCopyAPPaymentsDetails(bool keepNulls, List<AP_PaymentDetails> reader)
        {
            // Same pattern as DoBulkCopyAPPayments, targeting AP_PaymentDetails.
            SqlCeBulkCopyOptions options = new SqlCeBulkCopyOptions();
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bulkData = new SqlCeBulkCopy(APGlobalVariables.dbConnectionString, options))
            {
                bulkData.DestinationTableName = "AP_PaymentDetails";
                bulkData.WriteToServer(reader);
                bulkData.Close();
            }
        }
        //------------------------------------------------------------
        private void DoBulkCopyAPLedger(bool keepNulls, List<AP_Ledger> reader)
        {
            // Same pattern, targeting AP_Ledger.
            SqlCeBulkCopyOptions options = new SqlCeBulkCopyOptions();
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bulkData = new SqlCeBulkCopy(APGlobalVariables.dbConnectionString, options))
            {
                bulkData.DestinationTableName = "AP_Ledger";
                bulkData.WriteToServer(reader);
                bulkData.Close();
            }
        }
        //------------------------------------------------------------
        private void DoBulkCopyAPLedgerDetails(bool keepNulls, List<AP_LedgerDetails> reader)
        {
            // Same pattern, targeting AP_LedgerDetails.
            SqlCeBulkCopyOptions options = new SqlCeBulkCopyOptions();
            if (keepNulls)
            {
                options |= SqlCeBulkCopyOptions.KeepNulls;
            }
            using (SqlCeBulkCopy bulkData = new SqlCeBulkCopy(APGlobalVariables.dbConnectionString, options))
            {
                bulkData.DestinationTableName = "AP_LedgerDetails";
                bulkData.WriteToServer(reader);
                bulkData.Close();
            }
        }
        //------------------------------------------------------------
        public void ResetPKAPLedgerDetails()
        {

            // Unlike the other two reset methods, this one opens the connection with the
            // connectionString field as it stands, with no extra settings appended.
            SqlCeConnection conn = null;
            try
            {
                //then open and sql the db
                conn = new SqlCeConnection(connectionString);
                conn.Open();
                SqlCeCommand cmd = new SqlCeCommand("Alter Table AP_LedgerDetails Alter Column Id Int Identity(1,1)", conn);
                cmd.ExecuteNonQuery();
                conn.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ResetPKAPLedgerDetails()");
            }

        }

        /// <summary>
        /// Inserts one AP ledger row and returns 0 on success or 1 on failure. The new Id goes into
        /// apLedger.id, which is the value detail rows carry in idAPLedger.
        /// </summary>
        public long writeAPLedger(APLedger apLedger)
        {
            try
            {
                // Fresh context per call, replacing the shared db field, as in every context-based
                // writer here.
                db = new MyDatabaseContext(connectionString);

                AP_Ledger al = new AP_Ledger();
                al.Balance = apLedger.balance;
                al.OriginalAmount = apLedger.originalAmount;
                al.DatePostedGL = apLedger.datePostedGL;
                al.DueDate = apLedger.dueDate;
                al.EntryDate = apLedger.entryDate;
                // Zero means "not set". With idLedger = 0, IdLedger is left at its default instead
                // of being assigned 0, while idLedger = 5 is copied as 5. The same rule applies to
                // idVendor.
                if (apLedger.idLedger != 0) al.IdLedger = apLedger.idLedger;
                if (apLedger.idVendor != 0) al.IdVendor = apLedger.idVendor;
                al.InvoiceDate = apLedger.invoiceDate;
                al.InvoiceNum = apLedger.invoiceNum;
                al.ItemDescription = apLedger.itemDescription;
                al.Paid = apLedger.paid;
                al.PostedToGL = apLedger.postedToGL;
                al.Recurring = apLedger.reccurring;
                al.OrderedBy = apLedger.orderedBy;
                al.ReferenceNo = apLedger.referenceNo;
                al.VendorItemDesc = apLedger.vendorItemDesc;
                al.CreatedDate = apLedger.createdDate;

                db.AP_Ledger.InsertOnSubmit(al);
                db.SubmitChanges();
                // This line is reached only after SubmitChanges succeeds, so a failed insert never
                // overwrites apLedger.id.
                apLedger.id = al.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPLedger()");
                // A nonzero result signals failure to the caller, and success falls through to
                // return 0.
                return 1;
            }
            return 0;
        }

        /// <summary>
        /// Inserts one payment without DatePostedGL, IdLedger or PostedGL, which stay at the
        /// entity's defaults. The lowercase writeAPPayments below sets all three. The generated Id
        /// is written back to apPayment.id on success.
        /// </summary>
        public void WriteAPPayments(APPayments apPayment)
        {
            AP_Payments p = new AP_Payments();
            try
            {
                db = new MyDatabaseContext(connectionString);

                p.ChangedDate = apPayment.changedDate;
                p.CheckDate = apPayment.checkDate;
                p.CheckNumber = apPayment.checkNumber;
                p.CreatedDate = apPayment.createdDate;
                p.AmtToPay = apPayment.amtToPay;
                p.CheckingAccount = apPayment.checkingAccount;
                p.VendorName = apPayment.vendorName;

                db.AP_Payments.InsertOnSubmit(p);
                db.SubmitChanges();
                apPayment.id = p.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "WriteAPPayments()");
            }
        }

        /// <summary>
        /// Full single-payment insert, including the GL posting fields and the ledger link. It
        /// returns nothing, so callers learn of a failure only through the message box.
        /// </summary>
        public void writeAPPayments(APPayments apPayment)
        {
            AP_Payments p = new AP_Payments();
            try
            {
                db = new MyDatabaseContext(connectionString);

                p.ChangedDate = apPayment.changedDate;
                p.CheckDate = apPayment.checkDate;
                p.CheckNumber = apPayment.checkNumber;
                p.CreatedDate = apPayment.createdDate;
                p.DatePostedGL = apPayment.datePostedGL;
                p.IdLedger = apPayment.idLedger;
                p.PostedGL = apPayment.postedGL;
                p.AmtToPay = apPayment.amtToPay;
                p.CheckingAccount = apPayment.checkingAccount;
                p.VendorName = apPayment.vendorName;

                db.AP_Payments.InsertOnSubmit(p);
                db.SubmitChanges();
                apPayment.id = p.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPPayments()");
            }
        }

        /// <summary>
        /// Maps every business detail to an AP_LedgerDetails entity and submits them together.
        /// Generated Ids are not copied back to the inputs. An empty list still reaches
        /// SubmitChanges, which then has nothing to insert.
        /// </summary>
        public void writeAPLedgerDetails(List<APLedgerDetails> apLedgerDetails)
        {
            List<AP_LedgerDetails> listOfLDetails = new List<AP_LedgerDetails>();
            AP_LedgerDetails ld = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                foreach (APLedgerDetails apLedDet in apLedgerDetails)
                {
                    // Each pass creates a new entity, so every input becomes its own queued row
                    // rather than repeated references to one object.
                    ld = new AP_LedgerDetails();
                    ld.Amount = apLedDet.amount;
                    ld.IdAPLedger = apLedDet.idAPLedger;
                    ld.IdChartOfAccounts = apLedDet.idChartOfAccounts;
                    // A zero department id leaves IdDept unset, following the same zero rule as
                    // writeAPLedger. The ledger and account ids are copied without that check.
                    if (apLedDet.idDept != 0) ld.IdDept = apLedDet.idDept;
                    listOfLDetails.Add(ld);
                }

                // All rows are queued and SubmitChanges is called once, so the whole list goes in
                // a single submit instead of one submit per row.
                db.AP_LedgerDetails.InsertAllOnSubmit(listOfLDetails);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPLedgerDetails()");
            }
        }

        /// <summary>
        /// List overload of writeAPPayments, with the same field mapping as the single version. No
        /// Ids are written back to the APPayments objects.
        /// </summary>
        public void writeAPPayments(List<APPayments> apPayments)
        {
            List<AP_Payments> listOfPayments = new List<AP_Payments>();
            AP_Payments p = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                foreach (APPayments apPay in apPayments)
                {
                    p = new AP_Payments();
                    p.ChangedDate = apPay.changedDate;
                    p.CheckDate = apPay.checkDate;
                    p.CheckNumber = apPay.checkNumber;
                    p.CreatedDate = apPay.createdDate;
                    p.DatePostedGL = apPay.datePostedGL;
                    p.IdLedger = apPay.idLedger;
                    p.PostedGL = apPay.postedGL;
                    p.AmtToPay = apPay.amtToPay;
                    p.VendorName = apPay.vendorName;
                    p.CheckingAccount = apPay.checkingAccount;
                    listOfPayments.Add(p);
                }

                db.AP_Payments.InsertAllOnSubmit(listOfPayments);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPPayments()");
            }
        }

        /// <summary>
        /// Inserts one payment detail that links a ledger row (IdAPLedger) to a payment
        /// (IdAPPayments). Both ids are copied as given, without the zero check used for ids in
        /// writeAPLedger.
        /// </summary>
        public void writeAPPaymentDetails(APPaymentDetails apPaymentDetail)
        {
            AP_PaymentDetails pd = new AP_PaymentDetails();
            try
            {
                db = new MyDatabaseContext(connectionString);

                pd.AmtDiscount = apPaymentDetail.amtDiscount;
                pd.AmtDue = apPaymentDetail.amtDue;
                pd.AmtPaid = apPaymentDetail.amtPaid;
                pd.Description = apPaymentDetail.description;
                pd.IdAPLedger = apPaymentDetail.idAPLedger;
                pd.IdAPPayments = apPaymentDetail.idAPPayments;
                pd.InvoiceDate = apPaymentDetail.invoiceDate;
                pd.InvoiceNumber = apPaymentDetail.invoiceNumber;               

                db.AP_PaymentDetails.InsertOnSubmit(pd);
                db.SubmitChanges();
                // Written back only after a successful submit, so the detail's id is unchanged if
                // the insert throws.
                apPaymentDetail.id = pd.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPPaymentDetails()");
            }
        }

        /// <summary>
        /// Batch counterpart of the method above, with the same mapping and a single submit. No Ids
        /// are written back to the inputs.
        /// </summary>
        public void writeAPPaymentDetails(List<APPaymentDetails> apPaymentDetails)
        {
            List<AP_PaymentDetails> pDet = new List<AP_PaymentDetails>();
            AP_PaymentDetails pd = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                foreach (APPaymentDetails apPayDet in apPaymentDetails)
                {
                    pd = new AP_PaymentDetails();
                    pd.AmtDiscount = apPayDet.amtDiscount;
                    pd.AmtDue = apPayDet.amtDue;
                    pd.AmtPaid = apPayDet.amtPaid;
                    pd.Description = apPayDet.description;
                    pd.IdAPLedger = apPayDet.idAPLedger;
                    pd.IdAPPayments = apPayDet.idAPPayments;
                    pd.InvoiceDate = apPayDet.invoiceDate;
                    pd.InvoiceNumber = apPayDet.invoiceNumber;
                    pDet.Add(pd);
                }

                db.AP_PaymentDetails.InsertAllOnSubmit(pDet);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPPaymentDetails()");
            }
        }

        /// <summary>
        /// Inserts a new AP_Setup row on every call. Nothing here looks for or replaces an existing
        /// setup row.
        /// </summary>
        public void writeAPSetup(APSetup setup)
        {
            AP_Setup s = new AP_Setup();
            try
            {
                db = new MyDatabaseContext(connectionString);

                s.AccrualTransaction = setup.accrualTransaction;
                s.CashTransaction = setup.cashTransaction;
                s.AgingInterval1 = setup.agingInterval1;
                s.AgingInterval2 = setup.agingInterval2;
                s.AgingInterval3 = setup.agingInterval3;
                s.ProjectionInterval1 = setup.projectionInterval1;
                s.ProjectionInterval2 = setup.projectionInterval2;
                s.ProjectionInterval3 = setup.projectionInterval3;
                s.RetainDisplayedPeriod = setup.retainDisplayedPeriod;
                s.UseCheckContinuationSheet = setup.useCheckContinuationSheet;
                s.UseCurrentDateForInvoiceDate = setup.useCurrentDateForInvoiceDate;
                s.UseDiscount = setup.useDiscount;
                s.AllowDuplicateInvoiceNumber = setup.allowDuplicateInvoiceNumber;
                s.UseVendorPaymentTerms = setup.useVendorPaymentTerms;
                s.PreviewChecks = setup.previewChecks;
                s.IdCoa = setup.idCoa;

                db.AP_Setup.InsertOnSubmit(s);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPSetup()");
            }
        }

        /// <summary>
        /// Unlike the other writers, this one copies the id from the input into si.Id instead of
        /// reading a generated value back afterwards.
        /// </summary>
        public void writeAPSysInfo(APSysInfo apSysInfo)
        {
            AP_SysInfo si = new AP_SysInfo();
            try
            {
                db = new MyDatabaseContext(connectionString);

                si.Id = apSysInfo.id;
                si.VendorName = apSysInfo.vendorName;
                si.StartDate = apSysInfo.startDate;
                si.EndDate = apSysInfo.endDate;
                si.LastAmountPaid = apSysInfo.lastAmountPaid;

                db.AP_SysInfo.InsertOnSubmit(si);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeAPSysInfo()");
            }
        }

        /// <summary>
        /// Inserts one GL ledger header and returns its new Id, also stored in ledger.id, or
        /// returns 0 on failure. This is the opposite convention to writeGLLedgerDetails, where 0
        /// means success.
        /// </summary>
        public long writeGLLedger(Ledger ledger)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                GL_Ledger ledg = new GL_Ledger();
                ledg.CheckNumber = ledger.checkNumber;
                ledg.TotalAmount = ledger.totalAmount;
                ledg.VendorItemDesc = ledger.vendorItemDesc;
                ledg.AdditionalEntryDesc = ledger.additionalEntryDesc;
                // Each optional foreign key in this block follows one rule: 0 means not set. With
                // idJournal = 0, IdJournal keeps its default, while idJournal = 7 is copied as 7.
                if (ledger.ledgerTypeEntries != 0) ledg.LedgerTypeEntries = ledger.ledgerTypeEntries;
                ledg.EntryDate = ledger.entryDate;
                if (ledger.idVendor != 0) ledg.IdVendor = ledger.idVendor;
                if (ledger.idJournal != 0) ledg.IdJournal = ledger.idJournal;
                ledg.InvoiceNumber = ledger.invoiceNumber;
                ledg.InvoiceDate = ledger.invoiceDate;
                if (ledger.idMainCheckRegister != 0) ledg.IdMainCheckRegister = ledger.idMainCheckRegister;
                ledg.ChangedDate = ledger.changedDate;
                ledg.CreateDate = ledger.createDate;
                if (ledger.postID != 0) ledg.PostID = ledger.postID;
                if (ledger.userID != 0) ledg.UserID = ledger.userID;

                db.GL_Ledger.InsertOnSubmit(ledg);
                db.SubmitChanges();
                ledger.id = ledg.Id;
                // For example, if the database assigns Id 42, ledger.id becomes 42 and 42 is
                // returned.
                return ledger.id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeGLLedger()");
                return 0;
            }
        }

        /// <summary>
        /// Inserts one GL detail line and returns 0 on success or 1 on failure. The generated Id is
        /// not copied back to ledgerDetail.
        /// </summary>
        public long writeGLLedgerDetails(LedgerDetails ledgerDetail)
        {
            GL_LedgerDetails ld = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                ld = new GL_LedgerDetails();
                ld.Amount = ledgerDetail.amount;
                ld.Cleared = ledgerDetail.cleared;
                ld.Credit = ledgerDetail.credit;
                ld.IdAccount = ledgerDetail.idAccount;
                ld.IdLedger = ledgerDetail.idLedger;
                // Department and post ids use the zero-means-unset rule, while account and ledger
                // ids are copied unconditionally.
                if (ledgerDetail.idDepartment != 0) ld.IdDepartment = ledgerDetail.idDepartment;
                if (ledgerDetail.postID != 0) ld.PostID = ledgerDetail.postID;

                db.GL_LedgerDetails.InsertOnSubmit(ld);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeGLLedgerDetails()");
                return 1;
            }
            return 0;
        }

        /// <summary>
        /// List overload that builds one entity per input and submits them in one call. It returns
        /// 0 when the submit succeeds and 1 if mapping or submitting throws.
        /// </summary>
        public long writeGLLedgerDetails(List<LedgerDetails> ledgerDetails)
        {
            List<GL_LedgerDetails> listOfLdgDetails = new List<GL_LedgerDetails>();
            GL_LedgerDetails ld = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                foreach (LedgerDetails ldgDetail in ledgerDetails)
                {
                    ld = new GL_LedgerDetails();
                    ld.Amount = ldgDetail.amount;
                    ld.Cleared = ldgDetail.cleared;
                    ld.Credit = ldgDetail.credit;
                    ld.IdAccount = ldgDetail.idAccount;
                    ld.IdLedger = ldgDetail.idLedger;
                    if (ldgDetail.idDepartment != 0) ld.IdDepartment = ldgDetail.idDepartment;
                    if (ldgDetail.postID != 0) ld.PostID = ldgDetail.postID;
                    listOfLdgDetails.Add(ld);
                }

                db.GL_LedgerDetails.InsertAllOnSubmit(listOfLdgDetails);
                db.SubmitChanges();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeGLLedgerDetails()");
                return 1;
            }
            return 0;
        }

        /// <summary>
        /// Inserts one check-register row and writes the generated Id to mainCheckRegister.id.
        /// Employee, user and post ids of 0 are left unset.
        /// </summary>
        public void writeMainCheckRegister(MainCheckRegister mainCheckRegister)
        {
            Main_CheckRegister cr = null;
            try
            {
                db = new MyDatabaseContext(connectionString);

                cr = new Main_CheckRegister();
                cr.MemoCheck = mainCheckRegister.memoCheck;
                cr.CheckType = mainCheckRegister.checkType;
                cr.CheckDate = mainCheckRegister.checkDate;
                cr.CheckTotalAmount = mainCheckRegister.checkTotalAmount;
                cr.IdCheckingAccount = mainCheckRegister.idCheckingAccount;
                cr.OldAccountCode = mainCheckRegister.oldAccountCode;
                cr.CheckVoid = mainCheckRegister.checkVoid;
                cr.CreateDate = mainCheckRegister.createDate;
                cr.ChangedDate = mainCheckRegister.changedDate;
                cr.CheckNumber = mainCheckRegister.checkNumber;
                if (mainCheckRegister.idEmployee != 0) cr.IdEmployee = mainCheckRegister.idEmployee;
                if (mainCheckRegister.userID != 0) cr.UserID = mainCheckRegister.userID;
                if (mainCheckRegister.postID != 0) cr.PostID = mainCheckRegister.postID;
                cr.GLPosted = mainCheckRegister.glPosted;

                db.Main_CheckRegister.InsertOnSubmit(cr);
                db.SubmitChanges();
                mainCheckRegister.id = cr.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "writeMainCheckRegister()");
            }
        }

        /// <summary>
        /// Returns false only when no chart-of-accounts row has exactly this AccountName, because
        /// FirstOrDefault yields null when nothing matches.
        /// </summary>
        public bool accountInCOAs(string accountName)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);

                var chartOfAccounts = db.GL_ChartOfAccounts.Where(c => c.AccountName == accountName).FirstOrDefault();
                if (chartOfAccounts == null) return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ChartOfAccountsEmpty()");
            }
            return true;
        }
    }

}
