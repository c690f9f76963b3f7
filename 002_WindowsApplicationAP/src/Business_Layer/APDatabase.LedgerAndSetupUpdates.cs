/*
 * Reads one main checking account and writes edited chart-of-accounts, AP system info, AP setup,
 * AP ledger and AP payment records back to the database through LINQ to SQL. Each method replaces
 * the shared db field with a fresh MyDatabaseContext built from connectionString. It then finds
 * rows by the id on the passed business object, copies that object's fields onto the tracked
 * entity and calls SubmitChanges to write them. Failures are caught and shown in a message box
 * instead of being thrown, so callers cannot tell from the return whether a read or save
 * succeeded.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        // ***** Mains ******

        public MainCheckingAccounts readMainCheckingAccounts(long id)
        {
            // Starts as an empty account, so the method still returns an object when the query
            // throws before assigning. When the query runs but finds no row, FirstOrDefault
            // replaces it with null, so callers must handle both cases.
            MainCheckingAccounts mainCheckingAccount = new MainCheckingAccounts();

            try
            {
                // A new context per call means entities from earlier calls are not tracked here,
                // and the shared db field is overwritten for every other method that uses it.
                db = new MyDatabaseContext(connectionString);
                mainCheckingAccount = (from d in db.Main_CheckingAccounts
                           where d.Id == id
                           select new MainCheckingAccounts
                           {
                               // Nullable columns get defaults in the projection: a missing check
                               // number, chart-of-accounts id, signature id or special-check id
                               // becomes 0, missing MICR and dollar-sign flags become false, and a
                               // missing account type becomes 0. The result is a new object built
                               // by projection, not a tracked entity.
                               bankName = d.BankName,
                               lastCheckNumber = d.LastCheckNumber != null ? (long)d.LastCheckNumber : 0,
                               routingNumber = d.RoutingNumber,
                               accountNumber = d.AccountNumber,
                               id = d.Id,
                               idChartOfAccounts = d.IdChartOfAccounts != null ? (long)d.IdChartOfAccounts : 0,
                               oldAccountID = d.OldAccountID,
                               accountBalance = (decimal)d.AccountBalance,
                               checkMICR = d.CheckMICR != null ? (bool)d.CheckMICR : false,
                               checkPrintDollarSign = d.CheckPrintDollarSign != null ? (bool)d.CheckPrintDollarSign : false,
                               checkFormatAP = (short)d.CheckFormatAP,
                               accountType = d.AccountType != null ? (short)d.AccountType : (short)0,
                               glSignatureId = d.GL_SignatureID != null ? (long)d.GL_SignatureID : 0,
                               glSpecialCheck = d.GL_SpecialCheck != null ? (long)d.GL_SpecialCheck : 0,
                               bankInfo1 = d.BankInfo1,
                               bankInfo2 = d.BankInfo2,
                               bankInfo3 = d.BankInfo3,
                               bankInfo4 = d.BankInfo4,
                               compInfo1 = d.CompInfo1,
                               compInfo2 = d.CompInfo2,
                               compInfo3 = d.CompInfo3,
                               compInfo4 = d.CompInfo4
                           }).FirstOrDefault();
            }
            catch (Exception ex)
            {
                // The error is only displayed, and execution continues to the return with whatever
                // value mainCheckingAccount held.
                MessageBox.Show(ex.Message, "Errror!");
            }

            return mainCheckingAccount;
        }

        public void UpdateCOA(ChartOfAccounts coa)
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                // The query is enumerated rather than reduced with FirstOrDefault, so every row
                // with this id is updated.
                var coaList = from c in db.GL_ChartOfAccounts
                              where c.Id == coa.id
                              select c;

                foreach (GL_ChartOfAccounts item in coaList)
                {
                    item.AccountActive = coa.accountActive;
                    item.AccountCashFlow = coa.accountCashFlow;
                    // Both numeric fields are rounded to two decimals before storing; for example,
                    // an account number of 1010.456 is saved as 1010.46. Math.Round without a mode
                    // argument rounds midpoints to even.
                    item.AccountConsolidateThru = Math.Round((double)coa.accountConsolidateThru, 2);
                    item.AccountName = coa.accountName;
                    item.AccountNumber = Math.Round((double)coa.accountNumber, 2);
                    item.IdGroup = coa.idGroup;
                    // The entity's AccountType column is filled from reservedType on the business
                    // object.
                    item.AccountType = coa.reservedType;

                    // SubmitChanges runs once per matched row, so each row is written as soon as
                    // it is changed.
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error-Update COA");
            }

        }

        public void updateAPSysInfo(APSysInfo apSysInfo)
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                var EntityList = (from a in db.AP_SysInfo
                                  where a.Id == apSysInfo.id
                                  select a).FirstOrDefault();
                // When no row has this id, nothing is modified and the following SubmitChanges has
                // no pending changes to write.
                if (EntityList != null)
                {
                    EntityList.LastAmountPaid = apSysInfo.lastAmountPaid;
                    EntityList.VendorName = apSysInfo.vendorName;
                    EntityList.StartDate = apSysInfo.startDate;
                    EntityList.EndDate = apSysInfo.endDate;
                }
                
                 db.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

        }

        public void UpdateAPSetup(APSetup setup)
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                var setupList = (from s in db.AP_Setup
                                  where s.Id == setup.id
                                  select s).FirstOrDefault();

                if (setupList != null)
                {
                    setupList.AccrualTransaction = setup.accrualTransaction;
                    setupList.CashTransaction = setup.cashTransaction;
                    setupList.AgingInterval1 = setup.agingInterval1;
                    setupList.AgingInterval2 = setup.agingInterval2;
                    setupList.AgingInterval3 = setup.agingInterval3;
                    setupList.ProjectionInterval1 = setup.projectionInterval1;
                    setupList.ProjectionInterval2 = setup.projectionInterval2;
                    setupList.ProjectionInterval3 = setup.projectionInterval3;
                    setupList.RetainDisplayedPeriod = setup.retainDisplayedPeriod;
                    setupList.UseCheckContinuationSheet = setup.useCheckContinuationSheet;
                    setupList.UseCurrentDateForInvoiceDate = setup.useCurrentDateForInvoiceDate;
                    setupList.UseDiscount = setup.useDiscount;
                    setupList.AllowDuplicateInvoiceNumber = setup.allowDuplicateInvoiceNumber;
                    setupList.UseVendorPaymentTerms = setup.useVendorPaymentTerms;
                    setupList.PreviewChecks = setup.previewChecks;
                    // An idCoa of 0 leaves the stored IdCoa as it is rather than overwriting it.
                    if (setup.idCoa != 0)
                        setupList.IdCoa = setup.idCoa;
                }

                db.SubmitChanges();

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error");
            }

        }

        public void UpdateAPLedger(APLedger apLedger)
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                var apLedgerList = (from s in db.AP_Ledger
                                 where s.Id == apLedger.id
                                 select s).FirstOrDefault();

                if (apLedgerList != null)
                {
                    apLedgerList.Balance = apLedger.balance;
                    apLedgerList.OriginalAmount = apLedger.originalAmount;
                    apLedgerList.DueDate = apLedger.dueDate;
                    apLedgerList.EntryDate = apLedger.entryDate;
                    apLedgerList.Paid = apLedger.paid;
                    // Vendor and ledger ids treat 0 differently: a 0 vendor id clears the stored
                    // vendor to null, while a 0 ledger id leaves the stored IdLedger unchanged.
                    if (apLedger.idVendor != 0)
                        apLedgerList.IdVendor = apLedger.idVendor;
                    else
                        apLedgerList.IdVendor = null;
                    if (apLedger.idLedger != 0)
                        apLedgerList.IdLedger = apLedger.idLedger;
                    apLedgerList.InvoiceDate = apLedger.invoiceDate;
                    apLedgerList.InvoiceNum = apLedger.invoiceNum;
                    apLedgerList.ItemDescription = apLedger.itemDescription;
                    apLedgerList.OrderedBy = apLedger.orderedBy;
                    // The business object's field is spelled reccurring; it feeds the Recurring
                    // column.
                    apLedgerList.Recurring = apLedger.reccurring;
                    apLedgerList.ReferenceNo = apLedger.referenceNo;
                    apLedgerList.VendorItemDesc = apLedger.vendorItemDesc;
                    apLedgerList.DatePostedGL = apLedger.datePostedGL;
                    apLedgerList.PostedToGL = apLedger.postedToGL;
                    apLedgerList.ChangedDate = apLedger.changedDate;
                    apLedgerList.CreatedDate = apLedger.createdDate;

                    // Saving happens only inside the found-row branch, so an unknown id writes
                    // nothing.
                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error-Update AP Ledger");
            }

        }

        public void UpdateAPPayments(APPayments apPayment)
        {

            try
            {
                db = new MyDatabaseContext(connectionString);
                // The local name says ledger, but the row comes from AP_Payments.
                var apLedgerList = (from s in db.AP_Payments
                                    where s.Id == apPayment.id
                                    select s).FirstOrDefault();

                if (apLedgerList != null)
                {
                    apLedgerList.AmtToPay = apPayment.amtToPay;
                    apLedgerList.ChangedDate = apPayment.changedDate;
                    apLedgerList.CheckDate = apPayment.checkDate;
                    apLedgerList.CheckingAccount = apPayment.checkingAccount;
                    apLedgerList.CheckNumber = apPayment.checkNumber;
                    apLedgerList.CheckVoid = apPayment.checkVoid;
                    apLedgerList.CreatedDate = apPayment.createdDate;
                    apLedgerList.DatePostedGL = apPayment.datePostedGL;
                    // Unlike UpdateAPLedger, every field here is copied without a 0 check,
                    // including IdLedger, so whatever the payment object holds is stored.
                    apLedgerList.IdLedger = apPayment.idLedger;
                    apLedgerList.PostedGL = apPayment.postedGL;
                    apLedgerList.VendorName = apPayment.vendorName;

                    db.SubmitChanges();
                }

            }
            catch (Exception ex)
            {
                // The error is shown and swallowed, so the caller cannot tell that the payment was
                // not saved.
                MessageBox.Show(ex.Message, "Error-Update AP Payment");
            }

        }

    }
}
