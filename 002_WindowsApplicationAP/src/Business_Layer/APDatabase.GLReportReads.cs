/*
 * Reads general-ledger data from the database into in-memory objects for reporting. ReadGLReport
 * takes ledgers for a date range from APController.PopulateLedger, loads vendor and department
 * lists into the shared vendors and depts fields, and joins the ledgers with ledger detail lines
 * and chart-of-accounts rows. The private helpers then format dates and look up vendor and
 * department names in those lists. ReadGLMaster and ReadGLLedger copy table rows into plain
 * objects, turning nulls into defaults. Each read method puts a new context into the shared db
 * field and shows a message box on an exception instead of rethrowing.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using WELSANOR;
using System.Data;
using System.Data.Linq;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
        public List<GLMasterTable> ReadGLMaster()
        {
            List<GLMasterTable> glMaster = new List<GLMasterTable>();

            try
            {
                db = new MyDatabaseContext(this.connectionString);
                // Rows come back ordered by Id, and a null chart-of-accounts or department id
                // becomes 0.
                glMaster = db.GL_Master.OrderBy(si => si.Id).Select(si => new GLMasterTable
                { 
                    id = si.Id,
                  idChartOfAccounts = si.IdChartOfAccounts == null ? 0 : (long)si.IdChartOfAccounts,
                  idDepartment = si.IdDepartment == null?0:(long)si.IdDepartment,
                  openingBalance = (decimal)si.OpeningBalance,
                  beginningYear = (int)si.BeginningYear
                }).ToList();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message,"Data Access Error");
            }
            // If the query throws, the assignment never completes, so the caller gets the empty
            // list created above.
            return glMaster;
        }

        public List<ReportData> ReadGLReport(ReportOptions options)
        {
            List<ReportData> list = null;
            APController maincls = new APController();
            // These calls run before the try block, so a failure here goes to the caller instead
            // of the message box below.
            List<Ledger> ledgers = maincls.PopulateLedger((DateTime)options.startDate, (DateTime)options.endDate);
            vendors = readMainVendors();
            // Both lists must be loaded before the query runs, because GetDescription and GetDept
            // search them once for each report row.
            depts = readMainDepartments();
            try
            {
                this.db = new MyDatabaseContext(this.connectionString);
                // The join runs in memory over the ledger list, so each ledger row pairs with
                // every detail line sharing its LedgerId; a ledger with three detail lines yields
                // three report rows, one per line.
                list= (from l in ledgers
                         join gl in db.GL_LedgerDetails on l.id equals gl.IdLedger 
                         join coa in db.GL_ChartOfAccounts on gl.IdAccount equals coa.Id
                         orderby gl.IdDepartment
                         select new ReportData
                         {
                             // The ledger's invoice number fills checkNumber. Each detail line's
                             // Amount goes to debit or credit depending on its Credit flag. For
                             // example, Amount 150 with Credit true gives debit 0 and credit -150,
                             // while Credit false or null gives debit 150 and credit 0. A null
                             // Amount gives 0 on both sides.
                             checkNumber = l.invoiceNumber,
                             entryDate = GetDate(l.entryDate),
                             description = GetDescription(l.idVendor, l.additionalEntryDesc),
                             dept = GetDept(gl.IdDepartment),
                             idLedger = l.id,
                             idDept = gl.IdDepartment == null ? 0 : (long)gl.IdDepartment,
                             accountNumber = coa.AccountNumber == null ? 0 : (float)coa.AccountNumber,
                             idVendor = l.idVendor == null ? 0 : l.idVendor,
                             debit = gl.Credit == true || gl.Amount == null ? 0 : (decimal)gl.Amount,
                             credit = gl.Credit == true && gl.Amount != null ? -(decimal)gl.Amount : 0
                         }).ToList();
                return list;
               
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ReadMainLedger");
                // On failure this returns null, not an empty list, so callers must check for null.
                return null;
            }
        }
        /// <summary>
        /// Formats as two-digit month, two-digit day and four-digit year, separated by dashes. A
        /// null date gives an empty string.
        /// </summary>
        private string GetDate(DateTime? holdDate)
        {
            DateTime dt = new DateTime();
            if(holdDate != null) {
                dt = holdDate.Value;
                return dt.ToString("MM-dd-yyyy");}
            else return string.Empty;
            
        }
        /// <summary>
        /// A vendor id of null or 0 marks an entry with no vendor. It uses the ledger's extra
        /// description, or "Journal" when that is null. Otherwise it looks up the vendor name, and
        /// an unknown id gives an empty string.
        /// </summary>
        private string GetDescription(long? idVendor,string description)
        {
            if(idVendor == 0 || idVendor == null)
            {
                if(description != null) return description; else return "Journal";
            }
            else
            {
                MainVendor mv = vendors.Find(x =>  x.id == idVendor);
                if(mv != null) return mv.vendorName;
                else return string.Empty;
            }
        }
        /// <summary>
        /// Returns the matched department's departmentID code. A null id or an id with no match
        /// both give an empty string.
        /// </summary>
        private string GetDept(long? id)
        {
            if(id != null)
            {
                MainDepartments mp = depts.Find(x => x.id == id);
                if (mp != null) return mp.departmentID;
            }
            
            return string.Empty;
        }
        /// <summary>
        /// Both date bounds are inclusive.
        /// </summary>
        public List<Ledger> ReadGLLedger(DateTime startDate, DateTime endDate)
        {
            Ledger ledger = null;
            List<Ledger> result = new List<Ledger>();
            try
            {
                db = new MyDatabaseContext(this.connectionString);
                // The query is deferred and runs when the foreach below enumerates it, so database
                // errors are raised inside the loop and caught there.
                var ml= from l in db.GL_Ledger
                         where l.EntryDate >=startDate && l.EntryDate <= endDate
                         select new
                         {
                             l.AdditionalEntryDesc,
                             l.CheckNumber,
                             l.EntryDate,
                             l.Id,
                             l.IdMainCheckRegister,
                             l.IdJournal,
                             l.IdVendor,
                             l.InvoiceDate,
                             l.InvoiceNumber,
                             l.LedgerTypeEntries,
                             l.TotalAmount,
                             l.VendorItemDesc,
                             l.PostID,
                             l.ChangedDate,
                             l.CreateDate,
                             l.UserID
                         };

                foreach (var item in ml)
                {
                    // Nullable columns below are copied only when they have a value, and the
                    // Ledger defaults stay otherwise.
                    ledger = new Ledger();
                    ledger.checkNumber = item.CheckNumber;
                    ledger.totalAmount = (decimal)item.TotalAmount;
                    ledger.vendorItemDesc = item.VendorItemDesc;
                    ledger.additionalEntryDesc = item.AdditionalEntryDesc;
                    ledger.id = item.Id;
                    if (item.EntryDate != null) ledger.entryDate = (DateTime)item.EntryDate;
                    if (item.IdVendor != null) ledger.idVendor = (long)item.IdVendor;
                    if (item.IdJournal != null) ledger.idJournal = (long)item.IdJournal;
                    ledger.invoiceNumber = item.InvoiceNumber; 
                    if (item.InvoiceDate != null) ledger.invoiceDate = (DateTime)item.InvoiceDate;
                    if (item.IdMainCheckRegister != null) ledger.idMainCheckRegister = (long)item.IdMainCheckRegister;
                    if(item.LedgerTypeEntries != null) 
                    {
                        ledger.ledgerTypeEntries = (short)item.LedgerTypeEntries;
                        // fromModule comes from the type code through GetModuleName and stays
                        // unset when LedgerTypeEntries is null.
                        ledger.fromModule = GetModuleName(ledger.ledgerTypeEntries);
                    }
                    if (item.PostID != null) ledger.postID = (int)item.PostID;
                    if (item.CreateDate != null) ledger.createDate = item.CreateDate;
                    if (item.ChangedDate != null) ledger.changedDate = item.ChangedDate;
                    if (item.UserID != null) ledger.userID = (short)item.UserID;

                    result.Add(ledger);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "ReadGLLedger");
            }

            // After an exception this returns the ledgers added before the failure, so the list
            // may be partial.
            return result;

        }
    }
}
