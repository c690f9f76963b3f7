/*
 * Checks general-ledger data on a background worker, repairs department links on ledger details in
 * the database, and writes a log of what it found. A Start click runs DatabaseMaintenanceHandler
 * through the worker. That method loads accounts, departments, vendors and ledger entries from a
 * fixed start date through today, then runs three checks in a fixed order: fixed-asset
 * depreciation entries, ledger balances with department references, and a department summary. Each
 * check appends its section to databaseLogEntries and sets error flags, and those flags decide
 * whether the log is written and which prompt appears, or whether the log file is deleted.
 * Progress goes through counter n against maximun to ProgressChanged on the UI thread, and
 * RunWorkerCompleted shows success or the exception's message.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Properties;
using WindowsApplication_GL.Business_Layer;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmDatabaseMaintenance : C1RibbonForm
    {
        /// <summary>
        /// Holds every section's lines in order (fixed assets, ledger entries, departments) and is
        /// written to the log file only when errorsFound is set.
        /// </summary>
        List<string> databaseLogEntries;
        List<string> fixedAssetsLogEntries;
        List<string> glLedgerLogEntries;
        /// <summary>
        /// Filled by FixDepartment while GLEntriesHandler runs; DepartmentsHandler then puts a
        /// blank line and the header in front.
        /// </summary>
        List<string> departmentLogEntries;
        List<ChartOfAccountsTable> coas;
        /// <summary>
        /// Lookup lists loaded once per run; the Get* helpers search them linearly and return an
        /// empty string when an id is not found.
        /// </summary>
        List<MainDepartmentsTable> depts;
        List<MainVendorTable> vendors;
        List<LedgerTable> glLedgerEntries;
        /// <summary>
        /// Details covering the id range of glLedgerEntries; its Count adds to maximun to size the
        /// progress bar.
        /// </summary>
        List<LedgerDetailsTable> glLedgerDetailsEntries;
        LogFile log;
        GLController glc;
        /// <summary>
        /// Set by any finding in any section; it chooses between writing the log and deleting it.
        /// </summary>
        bool errorsFound;
        /// <summary>
        /// Set only by FixDepartment, when a detail points to an unknown department.
        /// </summary>
        bool errorsFoundDept;
        /// <summary>
        /// Set only by the balance checks in GLEntriesHandler; it selects the stronger of the two
        /// prompts.
        /// </summary>
        bool errorsFoundCrucial;

        /// <summary>
        /// Progress-bar maximum: it starts at 10, grows by the ledger and detail counts after
        /// loading, and is set to 1000000 for the final report.
        /// </summary>
        int maximun;
        /// <summary>
        /// Running progress value, advanced once per fixed asset, once per ledger entry and once
        /// per repaired detail.
        /// </summary>
        int n;

        public frmDatabaseMaintenance()
        {
            databaseLogEntries = new List<string>();
            fixedAssetsLogEntries = new List<string>();
            glLedgerLogEntries = new List<string>();
            departmentLogEntries = new List<string>();
            coas = null;
            depts = null;
            vendors = null;
            glLedgerEntries = null;
            glLedgerDetailsEntries = null;
            log = null;
            glc = null;
            errorsFound = false;
            errorsFoundDept = false;
            errorsFoundCrucial = false;
            maximun = 10;
            n = 1;
            InitializeComponent();
        }

        private void btnStart_Click(object sender, EventArgs e)
        {
            // A click while a run is in progress is ignored, because RunWorkerAsync throws
            // InvalidOperationException on a busy worker.
            if (!backgroundWorker1.IsBusy)
                backgroundWorker1.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the worker thread; any exception thrown here ends the run and reaches
        /// RunWorkerCompleted as e.Error.
        /// </summary>
        private void DatabaseMaintenanceHandler()
        {
            log = new LogFile(VeltaTec.companyId);

            glc = new GLController();
            coas = glc.populateChartOfAccounts();
            depts = glc.populateMainDepartments();
            // With "0000-0000" removed from depts, FixDepartment treats any detail pointing at
            // that department as unknown.
            depts = DeptSpecialCase(depts);
            vendors = glc.populateMainVendors();
            DateTime from = new DateTime(2023, 1, 1);
            DateTime to = DateTime.Today;
            backgroundWorker1.ReportProgress(1);
            glLedgerEntries = glc.populateLedger(from, to);
            // Sorting by id makes the first and last entries the smallest and largest ids, which
            // bound the details query below.
            glLedgerEntries = glLedgerEntries.OrderBy(t => t.id).ToList();
            long from_id_glLedgerEntries = (glLedgerEntries.Count == 0) ? 1 : glLedgerEntries[0].id;
            long to_id_glLedgerEntries = (glLedgerEntries.Count == 0) ? 10 : glLedgerEntries[glLedgerEntries.Count - 1].id;
            glLedgerDetailsEntries = glc.PopulateGLLedgerDetailsByIdRange(from_id_glLedgerEntries, to_id_glLedgerEntries);

            // Example: 5 ledger entries and 20 details give maximun = 10 + 5 + 20 = 35.
            maximun += glLedgerEntries.Count;
            maximun += glLedgerDetailsEntries.Count;
            // Order matters: GLEntriesHandler clears departmentLogEntries and resets
            // errorsFoundCrucial before refilling them, and DepartmentsHandler only frames what
            // FixDepartment collected during GLEntriesHandler.
            FixedAssetsMaintenaceHandler();
            GLEntriesHandler();
            DepartmentsHandler();
            // Reporting the same value as the new maximum fills the bar, since ProgressChanged
            // sets Maximum before Value.
            maximun = 1000000;
            backgroundWorker1.ReportProgress(maximun);
            string dbMessage = Resources.DatabaseErrorMessage;
            // This variable holds the OK-message resource and is used only in the warning prompt;
            // the crucial prompt uses the apply-fix text instead.
            string dbErrorMessage = Resources.DatabaseOKMessage;
            string dbApplyMessage = Resources.DatabaseApplyFix;
            // The data folder, company id and log file name are joined here with no separator
            // added.
            string path = VeltaTec.dataPath + VeltaTec.companyId + Resources.DatabaseLog;
            if (errorsFound)
            {
                // Writes all collected sections through LogFile.Entry, then empties the list.
                log.Entry(databaseLogEntries, true);
                databaseLogEntries.Clear();
                DialogResult result;
                // Crucial means a ledger entry was out of balance or its total disagreed with its
                // details; department-only or fixed-asset findings get the warning prompt.
                if (errorsFoundCrucial != false)
                {
                    result = MessageBox.Show(dbMessage + path + Resources.DatabaseErrorQuestionStr + dbApplyMessage, Resources.DatabaseErrorQuestionTtl, MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }
                else
                {
                    result = MessageBox.Show(dbMessage + path + Resources.DatabaseWarningQuestionStr + dbErrorMessage, Resources.DatabaseWarningQuestionTtl, MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                }
                if (result == DialogResult.Yes)
                {
                    // Answering Yes opens the log file with the program the shell associates with
                    // it.
                    Process.Start(path);
                }
            }
            else
            {
                // With no findings the previous log is removed; File.Delete does not throw when
                // the file is absent.
                File.Delete(path);
                MessageBox.Show(Resources.DatabaseCleanMessage, Resources.DatabaseCleanTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }

            // Resetting the flags keeps a later Start click from inheriting this run's findings.
            errorsFound = false;
            errorsFoundCrucial = false;
            errorsFoundDept = false;
        }

        /// <summary>
        /// For each fixed asset, finds its depreciation ledger entries and lets
        /// FindLedgerDetailEntries repair and log their details under a fixed-assets header.
        /// </summary>
        private void FixedAssetsMaintenaceHandler()
        {
            this.fixedAssetsLogEntries.Clear();

            List<GLAssetsTable> assets = glc.PopulateGLAssetsWithDepts();
            // Assets are handled in lastPosted order, so their log lines follow that order.
            assets = assets.OrderBy(t => t.lastPosted).ToList();
            if (assets.Count > 0)
            {
                // Only entries with ledgerTypeEntries 7 are candidates; one matches an asset when
                // its description equals the asset name and its total equals the asset's monthly
                // depreciation.
                List<LedgerTable> tempLedgers = this.glLedgerEntries.FindAll(i => (i.ledgerTypeEntries == 7));
                fixedAssetsLogEntries.Add(DatabaseLogMessages.FixAssetsHeaderMessage);
                foreach (GLAssetsTable fixedAssetEntry in assets)
                {
                    List<LedgerTable> tempLedgerEntries = tempLedgers.FindAll(i => (i.vendorItemDesc == fixedAssetEntry.assetName && i.totalAmount == fixedAssetEntry.monthlyDepreciation));
                    backgroundWorker1.ReportProgress(n++);
                    FindLedgerDetailEntries(tempLedgerEntries, fixedAssetEntry, fixedAssetEntry.departmentID);
                }
            }

            // A count of 1 means only the header was added and no asset produced a finding; with
            // no assets at all the header is never added and this section contributes nothing.
            if (fixedAssetsLogEntries.Count == 1)
                fixedAssetsLogEntries.Add(DatabaseLogMessages.FixAssetsCleanMessage);

            this.databaseLogEntries.AddRange(fixedAssetsLogEntries);
        }

        /// <summary>
        /// Gives the vendor name and vendor number for a ledger entry with no description of its
        /// own, or an empty string when idVendor is not in vendors.
        /// </summary>
        private string GetVendorInfo(long idVendor)
        {
            MainVendorTable vendor;
            vendor = (this.vendors.Find(i => (i.id == idVendor)));
            if (vendor != null)
                return vendor.vendorName + " Vendor ID : " + vendor.vendorID;
            else
                return String.Empty;
        }

        /// <summary>
        /// For each ledger entry, compares its details' debit and credit sums with each other and
        /// with the entry total, then checks the details' departments through FixDepartment.
        /// </summary>
        private void GLEntriesHandler()
        {
            this.glLedgerLogEntries.Clear();
            this.departmentLogEntries.Clear();
            // Reset here, so only findings from this method can make the prompt crucial.
            errorsFoundCrucial = false;
            // Blank line plus header, so a count of 2 afterwards means no findings.
            glLedgerLogEntries.Add(String.Empty);
            glLedgerLogEntries.Add(DatabaseLogMessages.GLEntriesHeaderMessage);
            foreach (LedgerTable ledgerEntry in glLedgerEntries)
            {
                backgroundWorker1.ReportProgress(n++);
                string vendorInfo = String.Empty;
                if (ledgerEntry.vendorItemDesc != String.Empty)
                    vendorInfo = ledgerEntry.vendorItemDesc;
                else
                    vendorInfo = GetVendorInfo(ledgerEntry.idVendor);
                // entryDate must have a value; a null date throws InvalidOperationException and
                // the run ends as failed.
                string ledgerInfo = "ID :" + ledgerEntry.entryDate.Value.ToShortDateString() + @" // Check# = " + ledgerEntry.checkNumber + @" //V./I. : " + vendorInfo + @" //Original Total Amount : " + ledgerEntry.totalAmount.ToString();
                string ledgerDebit = ledgerInfo + @" //Debit Amount : ";
                List<LedgerDetailsTable> ledgerDetailsEntries = glc.populateLedgerDetailsByIdLedger(ledgerEntry.id);
                decimal sumDebit = ledgerDetailsEntries.Where(t => t.credit == false).Sum(i => i.amount);
                decimal sumCredit = ledgerDetailsEntries.Where(t => t.credit == true).Sum(i => i.amount);
                // Example: debits 100 and credits 90 are out of balance; debits 80 and credits 80
                // with a total of 100 reach the mismatch branch instead.
                if (sumDebit != sumCredit)
                {
                    string ledgerOutOfBalance = "Out Of Balance : /Debit = " + sumDebit.ToString() + " - Credit = " + sumCredit.ToString();
                    glLedgerLogEntries.Add(ledgerDebit);
                    glLedgerLogEntries.Add(ledgerOutOfBalance);
                    errorsFound = true;
                    errorsFoundCrucial = true;
                }
                else
                {
                    // Both sums are equal here, so this holds exactly when they differ from
                    // totalAmount.
                    if ((sumDebit != ledgerEntry.totalAmount) || (sumCredit != ledgerEntry.totalAmount))
                    {
                        string ledgerDontMatch = @"Amounts in Table/Debit/Credit don't Match : " + ledgerEntry.totalAmount.ToString() + @" // " + sumDebit.ToString() + @" // " + sumCredit.ToString();
                        glLedgerLogEntries.Add(ledgerDebit);
                        glLedgerLogEntries.Add(ledgerDontMatch);
                        errorsFound = true;
                        errorsFoundCrucial = true;
                    }
                }
                // Runs for every entry, balanced or not, and may save department changes to the
                // database.
                FixDepartment(ledgerDetailsEntries, ledgerInfo);
            }
            if (glLedgerLogEntries.Count == 2)
                glLedgerLogEntries.Add(DatabaseLogMessages.GLEntriesCleanMessage);

            this.databaseLogEntries.AddRange(glLedgerLogEntries);
        }

        /// <summary>
        /// Puts the blank line and header at the front of the lines FixDepartment collected, then
        /// appends the section.
        /// </summary>
        private void DepartmentsHandler()
        {
            string departmentHeaderMessage = DatabaseLogMessages.DepartmentsHeaderMessage;
            this.departmentLogEntries.Insert(0, String.Empty);
            this.departmentLogEntries.Insert(1, departmentHeaderMessage);

            // FixDepartment sets errorsFoundDept whenever it adds lines, so without the flag the
            // list is rebuilt to just the two header lines.
            if (!errorsFoundDept)
            {
                departmentLogEntries.Clear();
                departmentLogEntries.Add(String.Empty);
                departmentLogEntries.Add(departmentHeaderMessage);
            }

            if (this.departmentLogEntries.Count == 2)
                this.departmentLogEntries.Add(DatabaseLogMessages.DepartmentsCleanMessage);

            this.databaseLogEntries.AddRange(departmentLogEntries);
        }

        /// <summary>
        /// Removes the first department whose departmentID is "0000-0000" from the given list
        /// itself and returns that same list.
        /// </summary>
        private List<MainDepartmentsTable> DeptSpecialCase(List<MainDepartmentsTable> departments)
        {
            int index = departments.FindIndex(i => (i.departmentID == "0000-0000"));
            if (index != -1)
                departments.RemoveAt(index);
            return departments;
        }

        /// <summary>
        /// Returns the account number as text, or an empty string when idCoa is not in coas.
        /// </summary>
        private string GetAccountId(long idCoa)
        {
            ChartOfAccountsTable coa;
            coa = (this.coas.Find(i => (i.id == idCoa)));
            if (coa != null)
                return coa.accountNumber.ToString();
            else
                return String.Empty;
        }

        /// <summary>
        /// Returns the department number, or an empty string when idDept is not in depts.
        /// </summary>
        private string GetDeptId(long idDept)
        {
            MainDepartmentsTable dept;
            dept = (depts.Find(i => (i.id == idDept)));
            if (dept != null)
                return dept.departmentID;
            else
                return String.Empty;
        }

        /// <summary>
        /// Resets any nonzero department id that is not in depts to 0 and saves the detail through
        /// updateLedgerDetails. Ids other than pendingItemsDeptId are also logged with their
        /// account and amount and set errorsFound and errorsFoundDept.
        /// </summary>
        private void FixDepartment(List<LedgerDetailsTable> ledgerDetails, string ledgerInfo)
        {
            string tempDebit = String.Empty;
            List<String> deptEntry = new List<string>();
            foreach (LedgerDetailsTable ledgerDetail in ledgerDetails)
            {
                // Zero means no department, so such details are left as they are.
                if (ledgerDetail.idDepartment != 0)
                {
                    MainDepartmentsTable dept;
                    dept = (depts.Find(i => (i.id == ledgerDetail.idDepartment)));
                    if (dept == null)
                    {
                        // Example: a detail with idDepartment 1 that is absent from depts is set
                        // to 0 with no log line; with idDepartment 9 absent it is logged and then
                        // set to 0.
                        const long pendingItemsDeptId = 1;
                        if (ledgerDetail.idDepartment != pendingItemsDeptId)
                        {
                            if (ledgerDetail.credit == false)
                            {
                                tempDebit = @"//Did not Find : Account# " + GetAccountId(ledgerDetail.idAccount) + @" // Debit Amount : " + ledgerDetail.amount.ToString() + @" // ";
                                deptEntry.Add(tempDebit);
                                errorsFound = true;
                                errorsFoundDept = true;
                            }
                            else
                            {
                                tempDebit = @"//Did not Find : Account# " + GetAccountId(ledgerDetail.idAccount) + @" // Credit Amount : " + ledgerDetail.amount.ToString() + @" // ";
                                deptEntry.Add(tempDebit);
                                errorsFound = true;
                                errorsFoundDept = true;
                            }
                        }
                        ledgerDetail.idDepartment = 0;
                        glc.updateLedgerDetails(ledgerDetail);
                    }
                }
            }
            // A ledger's lines go to the log when at least one detail was flagged for it.
            if (deptEntry.Count > 0)
            {
                departmentLogEntries.Add(ledgerInfo);
                departmentLogEntries.AddRange(deptEntry);
                deptEntry.Clear();
            }
        }

        /// <summary>
        /// For each matched depreciation entry, gives every detail with department 0 the asset's
        /// department idDept and saves it. When idDept is 0 nothing is changed or logged. A summary
        /// line is logged for each ledger entry where something was repaired.
        /// </summary>
        private void FindLedgerDetailEntries(List<LedgerTable> tempLedgers, GLAssetsTable fixedAssetEntry, long idDept)
        {
            List<LedgerDetailsTable> ledgerDetailsEntries;
            string tmpDebit = string.Empty;
            string tmpCredit = string.Empty;
            bool entryFound = false;

            foreach (LedgerTable ledgerEntry in tempLedgers)
            {
                string tempInfo = @"Date : " + ledgerEntry.entryDate.Value.ToShortDateString() + " | Asset# " + fixedAssetEntry.assetID + @" | Description : " + fixedAssetEntry.assetName + @" | Amount : " + ledgerEntry.totalAmount.ToString();
                ledgerDetailsEntries = glc.populateLedgerDetailsByIdLedger(ledgerEntry.id);
                if (idDept != 0)
                {
                    foreach (LedgerDetailsTable ledgerDetail in ledgerDetailsEntries)
                    {
                        if (ledgerDetail.idDepartment == 0)
                        {
                            if (ledgerDetail.credit == false)
                            {
                                tmpDebit = @" //A/R - Debit - A/C : " + GetAccountId(ledgerDetail.idAccount) + @" should be Debit with Department " + GetDeptId(idDept) + @".";
                                entryFound = true;
                                errorsFound = true;
                            }
                            else
                            {
                                tmpCredit = @" //A/R - Credit - A/C : " + GetAccountId(ledgerDetail.idAccount) + @" should be Credit with Department " + GetDeptId(idDept) + @".";
                                entryFound = true;
                                errorsFound = true;
                            }
                            ledgerDetail.idDepartment = idDept;
                            glc.updateLedgerDetails(ledgerDetail);
                            // Progress advances once per repaired detail, on top of the
                            // once-per-asset step.
                            backgroundWorker1.ReportProgress(n++);
                        }
                    }
                }
                if (entryFound == true)
                {
                    this.fixedAssetsLogEntries.Add(tempInfo);
                    // At most one debit line and one credit line per ledger entry; if several
                    // details on one side were repaired, the line describes the last one.
                    if (tmpDebit != string.Empty)
                        this.fixedAssetsLogEntries.Add(tmpDebit);
                    if (tmpCredit != string.Empty)
                        this.fixedAssetsLogEntries.Add(tmpCredit);
                }
                // entryFound, tmpDebit and tmpCredit are reset for each ledger entry.
                entryFound = false;
                tmpDebit = string.Empty;
                tmpCredit = string.Empty;
            }
        }

        /// <summary>
        /// Returns the department number and name joined by " // ", or an empty string when idDept
        /// is not in depts.
        /// </summary>
        private string GetDeptIdAndName(long idDept)
        {
            MainDepartmentsTable dept;
            dept = (depts.Find(i => (i.id == idDept)));
            if (dept != null)
                return dept.departmentID + @" // " + dept.departmentName;
            else
                return String.Empty;
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// DoWork runs off the UI thread, so the whole maintenance run happens there.
        /// </summary>
        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            DatabaseMaintenanceHandler();
        }

        /// <summary>
        /// Runs on the UI thread; Maximum is set on every report because maximun grows after the
        /// data loads.
        /// </summary>
        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            progressBar1.Maximum = maximun;
            // Reports above the maximum are skipped because ProgressBar.Value throws when set
            // above Maximum; with maximun 35, a report of 36 leaves the bar unchanged.
            if (e.ProgressPercentage > maximun)
            {

            }
            else
                progressBar1.Value = e.ProgressPercentage;
        }

        /// <summary>
        /// e.Error holds any exception from DatabaseMaintenanceHandler; the label shows "Failed"
        /// with the message box, or "Completed", and focus then moves to Close.
        /// </summary>
        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                lblCompleted.Text = "Failed";
                MessageBox.Show(e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
                lblCompleted.Text = "Completed";
            btnClose.Focus();
        }
    }
}
