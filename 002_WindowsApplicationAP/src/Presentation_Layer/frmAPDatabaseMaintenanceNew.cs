/*
 * Checks the accounts-payable ledger entries from a fixed start date through today on a background
 * worker and logs each entry that has no matching detail row to a per-company file. The Start
 * button launches the worker, whose DoWork runs DatabaseMaintenanceHandler. That method sends
 * progress through ReportProgress, and the ProgressChanged handler reads the shared maximun field
 * to set the bar's range before setting its value. Vendors are loaded once at construction so each
 * report line can end with the vendor name.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Windows.Forms;

using WindowsApplication_AP.Business_Layer;
using C1.Win.C1Command;
using System.IO;
using MoneyGuide_AP_DAL.GlobalConst;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAPDatabaseMaintenanceNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Supplies vendors, ledger entries and ledger details; every query in this form goes
        /// through it.
        /// </summary>
        private APController apc = new APController();
        private List<MainVendor> vendors = null;

        /// <summary>
        /// Upper bound of the progress bar, shared by the worker thread and the UI handler; it
        /// grows by the ledger and detail counts, then jumps to 1000000 so the final report fills
        /// the bar.
        /// </summary>
        int maximun = 100;

        public frmAPDatabaseMaintenanceNew()
        {
            InitializeComponent();
            InitData();
        }
        private void InitData()
        {
            // GetVendorIDandName relies on this list being loaded before any run starts.
            vendors = apc.populateMainVendors();
        }
        public void LogError(List<string> errors, string fileName)
        {
            // When the data directory is missing, nothing is written and no error is raised.
            if (Directory.Exists(APGlobalVariables.dataPath))
            {
                StreamWriter writer = new StreamWriter(fileName);
                foreach (string s in errors)
                {
                    writer.WriteLine(s);
                }
                writer.Close();
            }
        }
        private string GetVendorIDandName(long idVendor)
        {
            // Only the vendor name is returned; an unknown id yields an empty string, so the
            // report line ends blank.
            MainVendor vendor = vendors.Find(i => i.id == idVendor);
            if (vendor != null)
                return vendor.vendorName;
            else
                return string.Empty;
        }
        private void DatabaseMaintenanceHandler()
        {
            // The path combines the data path, the company id and a fixed suffix, so each run
            // overwrites that company's single log file.
            string logResultFile = APGlobalVariables.dataPath + APGlobalVariables.companyId + _global.Language.eHJNYN113(87746);
            List<string> errors = new List<string>();

            DateTime fromDate = new DateTime(2020, 1, 1);
            DateTime toDate = DateTime.Today;
            int count = 1;

            // Reporting 1 before the ledger query moves the bar off zero while the query runs.
            backgroundWorker1.ReportProgress(1);
            List<APLedger> apLedgers = apc.populateAPLedger(fromDate, toDate);
            apLedgers = apLedgers.OrderBy(i => i.id).ToList();

            // After sorting by id ascending, the first element holds the smallest id and the last
            // the largest, so the names are reversed relative to the values. An empty ledger list
            // skips the detail query and yields no detail rows.
            long maxIdAPLedger = apLedgers.Count > 0 ? apLedgers[0].id : 0;
            long minIdAPLedger = apLedgers.Count > 0 ? apLedgers[apLedgers.Count() - 1].id : 0;
            List<APLedgerDetails> apLedgerDetails = apLedgers.Count > 0 ? apc.PopulateAPLedgerDetails(maxIdAPLedger, minIdAPLedger) : new List<APLedgerDetails>();
            apLedgerDetails = apLedgerDetails.OrderBy(i => i.idAPLedger).ToList();

            // Example: 40 ledgers and 35 details give a maximum of 175, while the loop reports at
            // most 40, so the bar stops partway until the final report.
            maximun += apLedgers.Count;
            maximun += apLedgerDetails.Count;

            foreach (APLedger apLedger in apLedgers)
            {
                backgroundWorker1.ReportProgress(count++);

                // A ledger counts as complete when at least one detail row carries its id.
                APLedgerDetails result = apLedgerDetails.Find(i => i.idAPLedger == apLedger.id);
                if (result == null)
                {
                    // invoiceDate.Value throws on a null date, and that exception reaches the
                    // completed handler as e.Error.
                    string error = _global.Language.eHJNYN113(87816) + apLedger.invoiceDate.Value.ToShortDateString() + _global.Language.eHJNYN113(87840) + apLedger.invoiceNum + _global.Language.eHJNYN113(87868)
                        + apLedger.originalAmount.ToString() + _global.Language.eHJNYN113(87892) + GetVendorIDandName(apLedger.idVendor);;
                    errors.Add(error);
                }
            }

            string msg1 = _global.Language.eHJNYN113(87916);
            string msg2 = _global.Language.eHJNYN113(88062);

            if (errors.Count > 0)
            {
                // The four header lines are placed at indexes 0 to 3, ahead of the report rows,
                // and only when something was found.
                errors.Insert(0, _global.Language.eHJNYN113(88296) + DateTime.Now.ToString() + _global.Language.eHJNYN113(88358) + APGlobalVariables.companyId + _global.Language.eHJNYN113(88390));
                errors.Insert(1, _global.Language.eHJNYN113(88402));
                errors.Insert(2, _global.Language.eHJNYN113(88620));
                errors.Insert(3, _global.Language.eHJNYN113(88898));

                LogError(errors, logResultFile);

                DialogResult answer = MessageBox.Show(msg1 + logResultFile + _global.Language.eHJNYN113(88978) + msg2, _global.Language.eHJNYN113(88986), MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                if (answer == DialogResult.Yes)
                {
                    System.Diagnostics.Process.Start(logResultFile);
                }
            }
            else
            {
                // A clean run removes the previous log; File.Delete does not throw when the file
                // is absent.
                File.Delete(logResultFile);
                MessageBox.Show(_global.Language.eHJNYN113(89002), _global.Language.eHJNYN113(89110), MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }

            maximun = 1000000;
            backgroundWorker1.ReportProgress(maximun);
        }

        private void btnStart_Click(object sender, EventArgs e)
        {
            // RunWorkerAsync throws while the worker is busy, so a second click during a run is
            // ignored.
            if (!backgroundWorker1.IsBusy)
                backgroundWorker1.RunWorkerAsync();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            DatabaseMaintenanceHandler();
        }

        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            progressBar1.Maximum = maximun;
            // ProgressBar.Value throws for values above Maximum, so such reports are dropped.
            if (e.ProgressPercentage > maximun)
            {
            }
            else
                progressBar1.Value = e.ProgressPercentage;
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Exceptions thrown in DatabaseMaintenanceHandler arrive here, and the completion
            // label is then left unset.
            if (e.Error != null)
            {
                MessageBox.Show(this, e.Error.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                btnClose.Focus();
                return;
            }
            lblCompleted.Text = _global.Language.eHJNYN113(89126);
            btnClose.Focus();
        }
    }
}
