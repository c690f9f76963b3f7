/*
 * Reads and writes the G/L and AP tables and maps their rows to plain table objects for callers.
 * Each public method replaces the shared db field with a new context on connectionString, runs its
 * query, and copies the rows into list or scalar results. Failures are caught and shown in a
 * message box instead of being thrown. Callers therefore get a default value back: an empty list,
 * 0 or -1. Report readers filter on inclusive date ranges. Several of them first reload the shared
 * vendors field with readMainVendors before building vendor descriptions with GetVendorName.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    /// <summary>
    /// The reads and writes APController calls that the other pieces of APDatabase do not hold.
    /// </summary>
    partial class APDatabase
    {
        #region Group Chart Of Account

        /// <summary>
        /// Overwrites every stored field of the group row whose Id equals
        /// groupChartOfAccountsTable.id. When no row has that id, nothing is written and no message
        /// is shown, so a caller cannot tell a missing row from a good update. Any failure is shown
        /// in a message box and swallowed.
        /// </summary>
        public void UpdateGroupChartOfAccounts(GroupChartOfAccounts groupChartOfAccountsTable)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                GL_GroupChartOfAccounts record = (from r in db.GL_GroupChartOfAccounts
                                                  where r.Id == groupChartOfAccountsTable.id
                                                  select r).FirstOrDefault();

                if (record != null)
                {
                    // The header account goes through its string form and double.Parse rather than
                    // a cast, so the stored double is what ToString prints for it. TotalAccount
                    // below takes the same path.
                    record.HeaderAccount = double.Parse(groupChartOfAccountsTable.headerAccount.ToString());
                    record.HeaderName = groupChartOfAccountsTable.headerName;
                    record.SubGroup = groupChartOfAccountsTable.subGroup;
                    record.TotalAccount = double.Parse(groupChartOfAccountsTable.totalAccount.ToString());
                    record.TotalName = groupChartOfAccountsTable.totalName;
                    record.ConsolidateThru = (double)groupChartOfAccountsTable.consolidateThru;
                    // SubmitChanges runs only when the row was found; the context tracks the
                    // loaded record and sends the changed columns.
                    db.SubmitChanges();
                }
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Group Chart of Account Error");
            }
        }

        #endregion

        #region GL Setup

        /// <summary>
        /// Adds the GL setup row when the table has none yet, then writes every field of the setup
        /// into it as UpdateGLSetup does.
        /// </summary>
        public int WriteGLSetup(GLSetup glSetupTable)
        {
            try
            {
                db = new MyDatabaseContext(connectionString);
                // An empty GL_Setup row is inserted and submitted on every call, before any field
                // is set. Its Id, read back after SubmitChanges, is copied into glSetupTable.id,
                // which is then handed to UpdateGLSetup.
                GL_Setup glSetup = new GL_Setup();
                db.GL_Setup.InsertOnSubmit(glSetup);
                db.SubmitChanges();
                glSetupTable.id = glSetup.Id;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error!");
                // -1 marks a failed insert. In that case UpdateGLSetup is not called and
                // glSetupTable.id keeps its old value.
                return -1;
            }
            return UpdateGLSetup(glSetupTable);
        }

        #endregion

        #region Balances and Budget

        /// <summary>
        /// Opening balance of one account for a beginning year. A department id of 0 adds up every
        /// department, -1 takes the balance kept with no department.
        /// </summary>
        public decimal ReadOpeningBalances(int year, long idCOA, long idDept)
        {
            // Stays 0 when the query fails, so an error and an account with no opening rows give
            // the same result.
            decimal balance = 0;
            try
            {
                db = new MyDatabaseContext(connectionString);
                var masters = from m in db.GL_Master
                              where m.IdChartOfAccounts == idCOA && m.BeginningYear == year
                              select m;

                // Only -1 and positive ids filter. Any other value, 0 or anything below -1, adds
                // up every department. Example: rows of 100 (department 1), a null balance
                // (department 2) and 50 (no department) give 150 for 0, 50 for -1 and 100 for 1.
                if (idDept == -1)
                    masters = masters.Where(m => m.IdDepartment == null);
                else if (idDept > 0)
                    masters = masters.Where(m => m.IdDepartment == idDept);

                // ToList loads the matching rows and the sum is taken in memory, with a null
                // OpeningBalance counted as 0.
                balance = masters.ToList().Sum(m => m.OpeningBalance ?? 0);
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Read GL Master List");
            }
            return balance;
        }

        /// <summary>
        /// The G/L lines posted to one account between the two dates, each with its entry date.
        /// </summary>
        public List<EndOfMonthBalancesTable> ReadEndOfMonthBalances(DateTime startDate, DateTime endDate, long idCOA)
        {
            List<EndOfMonthBalancesTable> result = new List<EndOfMonthBalancesTable>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Both dates are inclusive and compared with their time of day, so when entry
                // dates carry a time, an endDate at midnight leaves out entries later that day.
                // There is no orderby, so rows come back in whatever order the database gives.
                result = (from d in db.GL_LedgerDetails
                          join l in db.GL_Ledger on d.IdLedger equals l.Id
                          where d.IdAccount == idCOA && l.EntryDate >= startDate && l.EntryDate <= endDate
                          select new EndOfMonthBalancesTable
                          {
                              // Only a Credit of true puts the amount in creditAmount; false or
                              // null makes it a debit, so Amount 25 with Credit null gives debit
                              // 25 and credit 0. A line with no department gets idDept 0.
                              entryDate = l.EntryDate,
                              creditAmount = d.Credit == true ? (d.Amount ?? 0) : 0,
                              debitAmount = d.Credit == true ? 0 : (d.Amount ?? 0),
                              idCOA = idCOA,
                              idDept = d.IdDepartment ?? 0
                          }).ToList();
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Ledger");
            }
            // A failed read returns the empty list created above, never a partial one, because
            // result is assigned only after ToList completes.
            return result;
        }

        /// <summary>
        /// The budget lines of one account and year. A department id of 0 reads every line, -1 the
        /// lines kept with no department.
        /// </summary>
        public List<BudgetTable> ReadBudget(int year, long idCOA, long idDept)
        {
            List<BudgetTable> result = new List<BudgetTable>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                var budgets = from b in db.GL_Budget
                              where b.IdChartOfAccounts == idCOA && b.Year == year
                              select b;

                // Same department filter as ReadOpeningBalances: 0 or any value below -1 reads
                // every department.
                if (idDept == -1)
                    budgets = budgets.Where(b => b.IdDepartment == null);
                else if (idDept > 0)
                    budgets = budgets.Where(b => b.IdDepartment == idDept);

                // Lines with no department come back with idDept 0, even when -1 was asked for. A
                // null Month or amount becomes 0.
                result = budgets.Select(b => new BudgetTable
                {
                    id = b.Id,
                    idCoa = idCOA,
                    idDept = b.IdDepartment ?? 0,
                    year = year,
                    month = b.Month ?? 0,
                    monthlyAmount = b.MonthlyAmount ?? 0,
                    yearlyAmount = b.YearlyAmount ?? 0
                }).ToList();
            }
            catch (Exception exp)
            {
                MessageBox.Show(exp.Message, "Budget");
            }
            return result;
        }

        #endregion

        #region AP Ledger

        /// <summary>
        /// The AP entries marked recurring (or not), each with the account number of its first
        /// distribution line.
        /// </summary>
        public List<APLedger> ReadAPLedgerByRecurringEntry(bool recurringEntry)
        {
            List<APLedger> result = new List<APLedger>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // A null Recurring counts as false, so asking for false also returns entries whose
                // flag was never set.
                result = (from x in db.AP_Ledger
                          where (x.Recurring ?? false) == recurringEntry
                          select new APLedger
                          {
                              // debitAccountNumber below takes the account number of whichever
                              // distribution line the database returns first, since that subquery
                              // has no orderby. An entry with no lines gets 0.
                              id = x.Id,
                              idVendor = x.IdVendor ?? 0,
                              vendorItemDesc = x.VendorItemDesc,
                              invoiceNum = x.InvoiceNum,
                              invoiceDate = x.InvoiceDate,
                              dueDate = x.DueDate,
                              originalAmount = x.OriginalAmount ?? 0,
                              balance = x.Balance ?? 0,
                              reccurring = x.Recurring ?? false,
                              debitAccountNumber = (float)(x.AP_LedgerDetails.Select(d => d.GL_ChartOfAccounts.AccountNumber).FirstOrDefault() ?? 0)
                          }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error - read AP Ledger");
            }
            return result;
        }

        #endregion

        #region AP Reports

        /// <summary>
        /// Builds the account column of the posted-to-G/L rows as the number, a space, then the
        /// name, so 1010 and Cash give "1010 Cash". A missing account gives an empty string, and a
        /// null AccountNumber prints as nothing, giving " Cash".
        /// </summary>
        private string AccountText(GL_ChartOfAccounts coa)
        {
            if (coa == null)
                return string.Empty;
            return coa.AccountNumber.ToString() + " " + coa.AccountName;
        }

        /// <summary>
        /// The G/L lines of the AP entries posted to G/L between the two dates (accrual basis).
        /// </summary>
        public List<PostedToGL> readPostedToGLFromAPLedger(PostedToGLReportOptions options)
        {
            List<PostedToGL> result = new List<PostedToGL>();
            // The shared vendors field is reloaded before any row is read, ahead of the
            // GetVendorName calls in the projection below.
            vendors = readMainVendors();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Each AP entry posted in the range gives one row per G/L detail line of its
                // ledger, matched on IdLedger. The group join with DefaultIfEmpty keeps a line
                // whose account row is missing, with a null account. Both dates are inclusive, and
                // entries whose PostedToGL is null or false are left out.
                var rows = (from a in db.AP_Ledger
                            join d in db.GL_LedgerDetails on a.IdLedger equals d.IdLedger
                            join c in db.GL_ChartOfAccounts on d.IdAccount equals (long?)c.Id into coa
                            from c in coa.DefaultIfEmpty()
                            where a.PostedToGL == true && a.DatePostedGL >= options.startDate && a.DatePostedGL <= options.endDate
                            select new { a.Id, a.IdLedger, a.IdVendor, a.VendorItemDesc, a.DatePostedGL, d.Credit, d.Amount, GL_ChartOfAccounts = c }).ToList();

                // The projection runs in memory on the loaded rows. A Credit of true fills
                // creditAmount and the credit account text; false or null fills the debit side.
                // The other side gets 0 and an empty string. Example: Amount 40 with Credit true
                // gives credit 40, debit 0 and an empty debitAccountStr.
                result = rows.Select(r => new PostedToGL
                {
                    idAPLedger = r.Id,
                    idLedger = r.IdLedger ?? 0,
                    description = GetVendorName(r.IdVendor, r.VendorItemDesc),
                    datePosted = r.DatePostedGL,
                    credit = r.Credit ?? false,
                    amount = r.Amount ?? 0,
                    debitAmount = r.Credit == true ? 0 : (r.Amount ?? 0),
                    creditAmount = r.Credit == true ? (r.Amount ?? 0) : 0,
                    debitAccountStr = r.Credit == true ? string.Empty : AccountText(r.GL_ChartOfAccounts),
                    creditAccountStr = r.Credit == true ? AccountText(r.GL_ChartOfAccounts) : string.Empty
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Posted To GL Entries");
            }
            return result;
        }

        /// <summary>
        /// The G/L lines of the AP payments posted to G/L between the two dates (cash basis).
        /// </summary>
        public List<PostedToGL> readPostedToGLFromAPPayments(PostedToGLReportOptions options)
        {
            List<PostedToGL> result = new List<PostedToGL>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Same shape as the accrual reader, but it starts from payments posted in the
                // range. It gives one row per G/L detail line of the payment's ledger.
                var rows = (from p in db.AP_Payments
                            join d in db.GL_LedgerDetails on p.IdLedger equals d.IdLedger
                            join c in db.GL_ChartOfAccounts on d.IdAccount equals (long?)c.Id into coa
                            from c in coa.DefaultIfEmpty()
                            where p.PostedGL == true && p.DatePostedGL >= options.startDate && p.DatePostedGL <= options.endDate
                            select new { p.Id, p.IdLedger, p.VendorName, p.CheckNumber, p.DatePostedGL, d.Credit, d.Amount, GL_ChartOfAccounts = c }).ToList();

                // No vendor lookup is made here; the description is the payment's own VendorName,
                // and the check number is carried along.
                result = rows.Select(r => new PostedToGL
                {
                    idAPPayments = r.Id,
                    idLedger = r.IdLedger ?? 0,
                    description = r.VendorName,
                    checkNo = r.CheckNumber,
                    datePosted = r.DatePostedGL,
                    credit = r.Credit ?? false,
                    amount = r.Amount ?? 0,
                    debitAmount = r.Credit == true ? 0 : (r.Amount ?? 0),
                    creditAmount = r.Credit == true ? (r.Amount ?? 0) : 0,
                    debitAccountStr = r.Credit == true ? string.Empty : AccountText(r.GL_ChartOfAccounts),
                    creditAccountStr = r.Credit == true ? AccountText(r.GL_ChartOfAccounts) : string.Empty
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Posted To GL Entries");
            }
            return result;
        }

        /// <summary>
        /// The payments made on the invoices dated within the report's dates.
        /// </summary>
        public List<BalanceRpt> ReadBalanceFromAPPaymentsByInvoiceDate(BalanceReportOptions options)
        {
            List<BalanceRpt> list = new List<BalanceRpt>();
            vendors = readMainVendors();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Rows are chosen by the invoice's date, not the check date, so a payment made
                // after endDate on an invoice dated in range is still listed. Each payment detail
                // gives one row, and an invoice with no payment gives none.
                var rows = (from d in db.AP_PaymentDetails
                            join a in db.AP_Ledger on d.IdAPLedger equals (long?)a.Id
                            where a.InvoiceDate >= options.startDate && a.InvoiceDate <= options.endDate
                            select new { d, a, d.AP_Payments }).ToList();

                // creditAmount is paid plus discount, so 90 paid with a 10 discount gives 100. The
                // linked payment is read with no null check, so each detail row needs one.
                // Otherwise the read fails and the empty list is returned.
                list = rows.Select(x => new BalanceRpt
                {
                    idAPLedger = x.a.Id,
                    idAPPayments = x.d.IdAPPayments ?? 0,
                    creditAmount = (x.d.AmtPaid ?? 0) + (x.d.AmtDiscount ?? 0),
                    checkNo = x.AP_Payments.CheckNumber,
                    invoiceNo = x.a.InvoiceNum,
                    invoiceDate = x.a.InvoiceDate,
                    entryDate = x.AP_Payments.CheckDate,
                    vendor = GetVendorName(x.a.IdVendor, x.a.VendorItemDesc)
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Balance Entries");
            }
            return list;
        }

        /// <summary>
        /// One row for each payment of each invoice dated within the report's dates (one row with
        /// no payment for an unpaid invoice), for all vendors or the one chosen.
        /// </summary>
        public List<HistoryRpt> ReadHistoryByInvoiceDate(HistoryReportOptions options)
        {
            List<HistoryRpt> list = new List<HistoryRpt>();
            vendors = readMainVendors();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // All invoices in the range are loaded first. The vendor filter then runs in
                // memory per invoice, and each kept invoice costs one more query for its payments.
                var invoices = (from a in db.AP_Ledger
                                where a.InvoiceDate >= options.startDate && a.InvoiceDate <= options.endDate
                                select a).ToList();

                foreach (AP_Ledger a in invoices)
                {
                    string vendorName = GetVendorName(a.IdVendor, a.VendorItemDesc);
                    string vendorId = GetVendorId(a.IdVendor);
                    // An empty or null selectedVendor keeps every invoice. Otherwise it must equal
                    // either the vendor id text or the vendor name shown for the invoice.
                    if (!string.IsNullOrEmpty(options.selectedVendor) && options.selectedVendor != vendorId && options.selectedVendor != vendorName)
                        continue;

                    // The placeholder added below uses the same property names, types and order as
                    // this projection, so C# gives it the same anonymous type and it can be added
                    // to the list. The nullable casts there are what make the types match.
                    var payments = (from d in db.AP_PaymentDetails
                                    where d.IdAPLedger == a.Id
                                    select new { d.AmtPaid, d.AmtDiscount, d.AP_Payments.CheckNumber, d.AP_Payments.CheckDate }).ToList();
                    // An invoice with no payment still gives one row.
                    if (payments.Count == 0)
                        payments.Add(new { AmtPaid = (decimal?)0, AmtDiscount = (decimal?)0, CheckNumber = (string)null, CheckDate = (DateTime?)null });

                    foreach (var p in payments)
                    {
                        // Invoice fields repeat on every payment row, and checkDate and datePaid
                        // both take the check's date. An unpaid invoice's row has 0 paid, 0
                        // discount and no check.
                        list.Add(new HistoryRpt
                        {
                            idAPLedger = a.Id,
                            invoiceNo = a.InvoiceNum,
                            invoiceDate = a.InvoiceDate,
                            originalAmount = a.OriginalAmount ?? 0,
                            balance = a.Balance ?? 0,
                            vendorName = vendorName,
                            vendorId = vendorId,
                            checkNumber = p.CheckNumber,
                            checkDate = p.CheckDate,
                            datePaid = p.CheckDate,
                            paidAmount = p.AmtPaid ?? 0,
                            discountAmount = p.AmtDiscount ?? 0
                        });
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading History");
            }
            // Rows are added as each invoice is read, so a failure part way returns the rows built
            // so far.
            return list;
        }

        /// <summary>
        /// The invoices paid by each check of the check register report.
        /// </summary>
        public List<CheckRegisterRpt> readCheckRegisterDetails(CheckRegisterReportOptions options)
        {
            List<CheckRegisterRpt> result = new List<CheckRegisterRpt>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Payment details are picked by their check's date, inclusive, and checking
                // account, giving one row per invoice paid. checkAmount is the amount paid on that
                // invoice without its discount, not the check total. A null IdAPPayments makes
                // both ids 0.
                result = (from d in db.AP_PaymentDetails
                          where d.AP_Payments.CheckDate >= options.startDate && d.AP_Payments.CheckDate <= options.endDate
                                && d.AP_Payments.CheckingAccount == options.idMainCheckRegister
                          select new CheckRegisterRpt
                          {
                              // The report makes one block for each id and puts under it the rows
                              // whose id is the block's idAPPayments: both are the check's id.
                              id = d.IdAPPayments ?? 0,
                              idAPPayments = d.IdAPPayments ?? 0,
                              checkNumber = d.AP_Payments.CheckNumber,
                              checkDate = d.AP_Payments.CheckDate,
                              payableTo = d.AP_Payments.VendorName,
                              invoiceNo = d.InvoiceNumber,
                              invoiceDate = d.InvoiceDate,
                              checkAmount = d.AmtPaid ?? 0
                          }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Check Register Launch Report Error");
            }
            return result;
        }

        /// <summary>
        /// The invoices of one vendor dated within the report's dates, one row for each
        /// distribution line.
        /// </summary>
        public List<VendorHistoryRpt> ReadVendorHistoryInvoicesByInvoiceDate(VendorHistoryReportOptions options)
        {
            List<VendorHistoryRpt> result = new List<VendorHistoryRpt>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Ordered by invoice date, then invoice id, then line id, so each invoice's lines
                // stay together in stored order. The inner join drops invoices with no
                // distribution lines. A line whose account row is missing still appears.
                var rows = (from d in db.AP_LedgerDetails
                            join a in db.AP_Ledger on d.IdAPLedger equals (long?)a.Id
                            where a.IdVendor == options.idVendor && a.InvoiceDate >= options.startDate && a.InvoiceDate <= options.endDate
                            orderby a.InvoiceDate, a.Id, d.Id
                            select new { a, d.Amount, d.GL_ChartOfAccounts }).ToList();

                // Invoice fields repeat on each line. A PostedToGL of true shows Const.YES, and
                // null or false shows an empty string. A missing account gives number 0 and an
                // empty name.
                result = rows.Select(r => new VendorHistoryRpt
                {
                    idAPLedger = r.a.Id,
                    invoiceDate = r.a.InvoiceDate,
                    invoiceNo = r.a.InvoiceNum,
                    invoiceBalance = r.a.Balance ?? 0,
                    originalAmount = r.a.OriginalAmount ?? 0,
                    apLedgerPostedToGL = r.a.PostedToGL == true ? Const.YES : string.Empty,
                    debitAcct = r.GL_ChartOfAccounts == null ? 0 : (float)(r.GL_ChartOfAccounts.AccountNumber ?? 0),
                    debitAcctName = r.GL_ChartOfAccounts == null ? string.Empty : r.GL_ChartOfAccounts.AccountName,
                    debitAmount = r.Amount ?? 0
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Vendor History");
            }
            return result;
        }

        /// <summary>
        /// The payments made on the invoices of one vendor dated within the report's dates.
        /// </summary>
        public List<VendorHistoryRpt> ReadVendorHistoryInvoicePaymentsByInvoiceDate(VendorHistoryReportOptions options)
        {
            List<VendorHistoryRpt> result = new List<VendorHistoryRpt>();
            try
            {
                db = new MyDatabaseContext(connectionString);
                // Payments are listed in check-date order, one per payment detail. idAPLedger
                // holds the invoice's Id, the same value the invoice rows of
                // ReadVendorHistoryInvoicesByInvoiceDate carry.
                var rows = (from d in db.AP_PaymentDetails
                            join a in db.AP_Ledger on d.IdAPLedger equals (long?)a.Id
                            where a.IdVendor == options.idVendor && a.InvoiceDate >= options.startDate && a.InvoiceDate <= options.endDate
                            orderby d.AP_Payments.CheckDate
                            select new { a.Id, d.IdAPPayments, d.AmtPaid, d.AP_Payments }).ToList();

                // amountPaid excludes any discount. A payment with PostedGL true shows Const.YES;
                // null or false shows an empty string.
                result = rows.Select(r => new VendorHistoryRpt
                {
                    idAPLedger = r.Id,
                    idAPPayments = r.IdAPPayments ?? 0,
                    checkDate = r.AP_Payments.CheckDate,
                    checkNo = r.AP_Payments.CheckNumber,
                    apPaymentPostedToGL = r.AP_Payments.PostedGL == true ? Const.YES : string.Empty,
                    amountPaid = r.AmtPaid ?? 0
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Error while reading Vendor History");
            }
            return result;
        }

        #endregion
    }
}
