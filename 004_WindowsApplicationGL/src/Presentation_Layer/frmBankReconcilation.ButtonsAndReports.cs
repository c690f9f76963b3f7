/*
 * Drives the button and grid events of a tabbed bank reconciliation form. Select-all and clear-all
 * handlers set the cleared flag on every entry of the debit or credit list and rebind the matching
 * grid, while next, back and close handlers defer to goNextTab, gobBackTab and btnCloseHandler.
 * The report paths share one pattern: fetch custom report info, stamp the first entry of each list
 * with the saved account number and end date (or add a filler entry when a list is empty), then
 * construct the deposits, checks and final-page report forms with either an empty file name or a
 * PDF path under a per-account folder. Clicking the debit grid re-sorts its list by the clicked
 * column, alternating direction through the shared orderDebits flag.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1FlexGrid;
using System.IO;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilation : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Marks every deposit and credit entry as cleared; its body matches
        /// btnSelectAllTabDepositsAndCredits_Click. On an empty list the loop does nothing and the
        /// grid is simply rebound.
        /// </summary>
        private void btnSelectTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared= true; 
            }
            // The flags are changed on the list items directly, so the grid is rebound to the same
            // list and refreshed to show the new check states.
            this.grdBankReconcilationDebits.SetDataBinding(this.bankReconcilationDebitEntries, "", true);
            this.grdBankReconcilationDebits.Refresh();
        }

        /// <summary>
        /// Sets cleared to false on every deposit and credit entry, the same work as
        /// btnClearAllTabDepositsAndCredits_Click.
        /// </summary>
        private void btnClearTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = false;
            }
            this.grdBankReconcilationDebits.SetDataBinding(this.bankReconcilationDebitEntries, "", true);
            this.grdBankReconcilationDebits.Refresh();
        }

        /// <summary>
        /// Tab movement is left to goNextTab, which every Next button shares; the Back buttons use
        /// gobBackTab in the same way.
        /// </summary>
        private void btnNextTabDepositsAndCredit_Click(object sender, EventArgs e)
        {
            goNextTab();
        }

        /// <summary>
        /// Same as btnSelectTabDepositsAndCredits_Click: every debit entry becomes cleared, then
        /// the debit grid is rebound and repainted.
        /// </summary>
        private void btnSelectAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = true;
            }
            this.grdBankReconcilationDebits.SetDataBinding(this.bankReconcilationDebitEntries, "", true);
            this.grdBankReconcilationDebits.Refresh();
        }

        /// <summary>
        /// Unchecks every debit entry and rebinds the debit grid; only the in-memory list changes
        /// here, and nothing is sent to glController.
        /// </summary>
        private void btnClearAllTabDepositsAndCredits_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationDebitEntries.Count; i++)
            {
                bankReconcilationDebitEntries[i].cleared = false;
            }
            this.grdBankReconcilationDebits.SetDataBinding(this.bankReconcilationDebitEntries, "", true);
            this.grdBankReconcilationDebits.Refresh();
        }

        /// <summary>
        /// btnCloseHandler runs first, while the form is still open, and Close follows; the close
        /// buttons on the other tabs use the same two calls in the same order.
        /// </summary>
        private void btnCloseTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }

        /// <summary>
        /// Works on the credit list and its grid, the counterpart of the deposits select-all
        /// handler.
        /// </summary>
        private void btnSelectAllTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
            {
                bankReconcilationCreditEntries[i].cleared = true;
            }
            this.grdBankReconcilationCredits.SetDataBinding(this.bankReconcilationCreditEntries, "", true);
            this.grdBankReconcilationCredits.Refresh();
        }

        /// <summary>
        /// Clears the cleared flag on each credit entry and rebinds the credit grid so the
        /// unchecked boxes show.
        /// </summary>
        private void btnClearAllTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            for (int i = 0; i < bankReconcilationCreditEntries.Count; i++)
            {
                bankReconcilationCreditEntries[i].cleared = false;
            }
            this.grdBankReconcilationCredits.SetDataBinding(this.bankReconcilationCreditEntries, "", true);
            this.grdBankReconcilationCredits.Refresh();
        }

        private void btnNextTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            goNextTab();
        }

        private void btnBackTabChecksAndChargers_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        private void btnCloseTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }

        private void btnNextTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            goNextTab();
        }

        private void btnBackTabOtherChargersAndDeposits_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        private void btnCloseTabFinalPage_Click(object sender, EventArgs e)
        {
            btnCloseHandler();
            this.Close();
        }

        private void btnBackTabFinalPage_Click(object sender, EventArgs e)
        {
            gobBackTab();
        }

        /// <summary>
        /// Sends both lists to glController.updateLedgerDetails, debits first and credits second.
        /// Any filler entry that a report method appended to an empty list is still in that list
        /// when it is passed here.
        /// </summary>
        private void updateDB()
        {
            glController.updateLedgerDetails(bankReconcilationDebitEntries);
            glController.updateLedgerDetails(bankReconcilationCreditEntries);
        }

        /// <summary>
        /// Builds the list-of-deposits report from the debit entries with an empty file name, the
        /// same value the print paths pass, whereas the PDF paths pass a full file path.
        /// </summary>
        private void btnListDepositsTabFinalPage_Click(object sender, EventArgs e)
        {
            AlneRel dorvolioObj = new AlneRel();
            // The report info is looked up on each call with the argument 10; a null result
            // selects the constructor overload that takes no report info.
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);


            // An empty list gets one filler entry carrying only the account number and end date,
            // so the report still has a row holding them; the filler stays in the list afterwards,
            // so a second call sees a count of one and takes the else branch.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationDebitEntries.Add(filler);
            }
            else
            {
                // Otherwise the account number and end date overwrite the fields of whatever entry
                // is first in the list, which after a grid sort can be any entry.
                this.bankReconcilationDebitEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                this.bankReconcilationDebitEntries[0].timeStamp = this.savedOptions.endDate;//to print report
            }

            // The form object is created and is not shown or used again in this method.
            Form frmReportBankRecListOfDepositsObj;
            if (glInfo == null)
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "");
            else
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "", glInfo);
        }

        /// <summary>
        /// Mirror of the deposits list handler for the credit entries and the list-of-checks
        /// report, with the same filler and first-entry stamping.
        /// </summary>
        private void btnListChecksTabFinalPage_Click(object sender, EventArgs e)
        {
            AlneRel dorvolioObj = new AlneRel();
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);

            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationCreditEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationCreditEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                this.bankReconcilationCreditEntries[0].timeStamp = this.savedOptions.endDate;//to print report
            }

            Form frmReportBankRecListOfChecksObj;
            if (glInfo == null)
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "");
            else
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "", glInfo);
        }

        /// <summary>
        /// Builds a folder named from the end date's four-digit year and the account number
        /// directly under bankRecPath, e.g. account "1000" gives bankRecPath\&lt;year&gt;-1000.
        /// Directory.CreateDirectory also creates missing parents and does nothing if the folder
        /// exists; exceptions reach the caller because nothing is caught here.
        /// </summary>
        private string createADirectory()
        {
            string pathString = VeltaTec.bankRecPath;
            string newPathString = String.Empty;
            // endDate is read through .Value, so a null end date throws InvalidOperationException
            // at this point.
            newPathString = VeltaTec.bankRecPath + "\\" + this.savedOptions.endDate.Value.ToString("yyyy") + '-' + this.savedOptions.accountNumbers;
            Directory.CreateDirectory(newPathString);
            return newPathString;
        }

        /// <summary>
        /// Creates a two-level folder, bankRecPath\&lt;year&gt;\&lt;full month
        /// name&gt;-&lt;account&gt;, where MMMM formats the month name in the current culture. On
        /// failure it shows a message box and returns String.Empty, which saveReportsAsPdf checks
        /// before writing anything.
        /// </summary>
        private string CreateADirectory()
        {
            string pathString = VeltaTec.bankRecPath;
            string yearDirStr = pathString + "\\" + this.savedOptions.endDate.Value.ToString("yyyy") + "\\";
            string newPathString = String.Empty;
            // yearDirStr already ends in a backslash, so a second one is appended here, e.g.
            // bankRecPath\2023\\March-1000; Windows path handling collapses the doubled separator.
            newPathString = yearDirStr + "\\" + this.savedOptions.endDate.Value.ToString("MMMM") + '-' + this.savedOptions.accountNumbers;

            // The branch mainly decides which message a failure shows: when the year folder
            // already exists only the account folder is created, otherwise the year folder is
            // created first and then the account folder.
            if (System.IO.Directory.Exists(yearDirStr))
            {
                try
                {
                    System.IO.Directory.CreateDirectory(newPathString);
                }
                catch (Exception)
                {
                    // Returning String.Empty instead of throwing lets the caller stop after the
                    // user has already seen the message.
                    MessageBox.Show("Create account directory failed", "Application Note", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return String.Empty;
                }
            }
            else
            {
                try
                {
                    System.IO.Directory.CreateDirectory(yearDirStr);
                    System.IO.Directory.CreateDirectory(newPathString);
                }
                catch (Exception)
                {
                    // Reached when creating either the year folder or the account folder beneath
                    // it fails; the method then returns String.Empty like the other failure case.
                    MessageBox.Show("Create main directory failed\n(You probably don't have permission to make changes to your C: drive", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return String.Empty;
                }
            }

            // Success returns the full account folder path, with the doubled separator still in
            // the string.
            return newPathString;
        }

        /// <summary>
        /// Writes the three reports as PDFs into a folder the caller supplies, without creating it;
        /// saveReportsAsPdf follows the same steps after creating the folder itself.
        /// </summary>
        private void SaveReportsAsPdf(string dirName)
        {
            // bankRecFolderName is set before any report is built, so it already holds dirName
            // even if a report constructor later throws.
            bankRecFolderName = dirName;
            string pdfFileName = String.Empty;
            // Each report's file name comes from VeltaTec and is joined to dirName with a
            // backslash.
            pdfFileName = dirName + "\\" + VeltaTec.bankRecDepositsFileName;
            AlneRel dorvolioObj = new AlneRel();
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);
            // Same filler-or-stamp step as the list and print paths: an empty debit list gains a
            // filler entry, otherwise the first entry is restamped.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationDebitEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationDebitEntries[0].acctNumber = this.savedOptions.accountNumbers;//to save report
                this.bankReconcilationDebitEntries[0].timeStamp = this.savedOptions.endDate;//to save report
            }
            Form frmReportBankRecListOfDepositsObj;
            if (glInfo == null)
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, pdfFileName);
            else
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, pdfFileName, glInfo);

            // The same pdfFileName variable is reused for the checks report and then the final
            // page, so each constructor receives only its own path.
            pdfFileName = String.Empty;
            pdfFileName = dirName + "\\" + VeltaTec.bankRecChecksFileName;
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationCreditEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationCreditEntries[0].acctNumber = this.savedOptions.accountNumbers;//to save report
                this.bankReconcilationCreditEntries[0].timeStamp = this.savedOptions.endDate;//to save report
            }
            Form frmReportBankRecListOfChecksObj;
            if (glInfo == null)
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, pdfFileName);
            else
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, pdfFileName, glInfo);


            pdfFileName = String.Empty;
            pdfFileName = dirName + "\\" + VeltaTec.bankRecFinalPageFileName;
            // setBankRecFinalPage is called only after both lists have been stamped or given a
            // filler above, so it runs on the lists in that state.
            List<ReportBankRecTable> reportList = this.setBankRecFinalPage();
            Form frmReportBankRecFinalPageObj;
            if (glInfo == null)
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, pdfFileName);
            else
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, pdfFileName, glInfo);

        }

        /// <summary>
        /// Creates the dated account folder with CreateADirectory and, when that returns a path,
        /// writes the deposits, checks and final-page reports there with the same steps as
        /// SaveReportsAsPdf.
        /// </summary>
        private void saveReportsAsPdf()
        {

            String dirNameCreated = CreateADirectory();
            // An empty result means the folder could not be made and the user has already been
            // told, so no report is built and bankRecFolderName keeps its previous value.
            if (dirNameCreated == String.Empty)
                return;
            bankRecFolderName = dirNameCreated;
            string pdfFileName = String.Empty;
            pdfFileName = dirNameCreated + "\\" + VeltaTec.bankRecDepositsFileName;
            AlneRel dorvolioObj = new AlneRel();
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationDebitEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationDebitEntries[0].acctNumber = this.savedOptions.accountNumbers;//to save report
                this.bankReconcilationDebitEntries[0].timeStamp = this.savedOptions.endDate;//to save report
            }
            Form frmReportBankRecListOfDepositsObj;
            if (glInfo == null)
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, pdfFileName);
            else
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, pdfFileName, glInfo);


            pdfFileName = String.Empty;
            pdfFileName = dirNameCreated + "\\" + VeltaTec.bankRecChecksFileName;
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationCreditEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationCreditEntries[0].acctNumber = this.savedOptions.accountNumbers;//to save report
                this.bankReconcilationCreditEntries[0].timeStamp = this.savedOptions.endDate;//to save report
            }
            Form frmReportBankRecListOfChecksObj;
            if (glInfo == null)
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, pdfFileName);
            else
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, pdfFileName, glInfo);


            pdfFileName = String.Empty;
            pdfFileName = dirNameCreated + "\\" + VeltaTec.bankRecFinalPageFileName;
            List<ReportBankRecTable> reportList = this.setBankRecFinalPage();
            Form frmReportBankRecFinalPageObj;
            if (glInfo == null)
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, pdfFileName);
            else
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, pdfFileName, glInfo);
        }

        /// <summary>
        /// Builds the deposits, checks and final-page reports with empty file names in that order,
        /// the same steps the print button takes once its dialog returns OK.
        /// </summary>
        private void PrintBankReconcilation()
        {
            PrintDialog dialog = new PrintDialog();
            dialog.AllowSomePages = true;
            dialog.AllowSelection = true;
            dialog.UseEXDialog = true;
            AlneRel dorvolioObj = new AlneRel();
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);
            // Because this step changes the shared list, running it after a list button leaves the
            // single filler in place and restamps it rather than adding a second one.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationDebitEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationDebitEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                this.bankReconcilationDebitEntries[0].timeStamp = this.savedOptions.endDate;//to print report
            }
            Form frmReportBankRecListOfDepositsObj;
            if (glInfo == null)
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "");
            else
                frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "", glInfo);


            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable filler = new BankRecTable();
                filler.acctNumber = this.savedOptions.accountNumbers;
                filler.timeStamp = this.savedOptions.endDate;
                bankReconcilationCreditEntries.Add(filler);
            }
            else
            {
                this.bankReconcilationCreditEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                this.bankReconcilationCreditEntries[0].timeStamp = this.savedOptions.endDate;//to print report
            }
            Form frmReportBankRecListOfChecksObj;
            if (glInfo == null)
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "");
            else
                frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "", glInfo);


            // The final page is built last, after both lists hold a stamped or filler first entry.
            List<ReportBankRecTable> reportList = this.setBankRecFinalPage();
            Form frmReportBankRecFinalPageObj;
            if (glInfo == null)
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, "");
            else
                frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, "", glInfo);
        }
        /// <summary>
        /// Shows a print dialog owned by this form and builds the three reports only when the user
        /// confirms; Cancel or closing the dialog leaves both lists untouched.
        /// </summary>
        private void btnPrintReportsTabFinalPage_Click(object sender, EventArgs e)
        {
            PrintDialog dialog = new PrintDialog();
            dialog.AllowSomePages = true;
            dialog.AllowSelection = true;
            dialog.UseEXDialog = true;
            AlneRel dorvolioObj = new AlneRel();
            GLCustomReportInfo glInfo = dorvolioObj.GetGLCustomReportXmlInfo(10);
            DialogResult result = dialog.ShowDialog(this);  // Show the dialog.
            // Inside this branch the steps match PrintBankReconcilation: deposits first, then
            // checks, then the final page, each with an empty file name.
            if (result == DialogResult.OK)
            {
                if (bankReconcilationDebitEntries.Count == 0)
                {
                    BankRecTable filler = new BankRecTable();
                    filler.acctNumber = this.savedOptions.accountNumbers;
                    filler.timeStamp = this.savedOptions.endDate;
                    bankReconcilationDebitEntries.Add(filler);
                }
                else
                {
                    this.bankReconcilationDebitEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                    this.bankReconcilationDebitEntries[0].timeStamp = this.savedOptions.endDate;//to print report
                }
                Form frmReportBankRecListOfDepositsObj;
                if (glInfo == null)
                    frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "");
                else
                    frmReportBankRecListOfDepositsObj = new frmReportBankRecListOfDeposits(this.bankReconcilationDebitEntries, "", glInfo);


                if (bankReconcilationCreditEntries.Count == 0)
                {
                    BankRecTable filler = new BankRecTable();
                    filler.acctNumber = this.savedOptions.accountNumbers;
                    filler.timeStamp = this.savedOptions.endDate;
                    bankReconcilationCreditEntries.Add(filler);
                }
                else
                {
                    this.bankReconcilationCreditEntries[0].acctNumber = this.savedOptions.accountNumbers;//to print report
                    this.bankReconcilationCreditEntries[0].timeStamp = this.savedOptions.endDate;//to print report
                }
                Form frmReportBankRecListOfChecksObj;
                if (glInfo == null)
                    frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "");
                else
                    frmReportBankRecListOfChecksObj = new frmReportBankRecListOfChecks(this.bankReconcilationCreditEntries, "", glInfo);


                List<ReportBankRecTable> reportList = this.setBankRecFinalPage();
                Form frmReportBankRecFinalPageObj;
                if (glInfo == null)
                    frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, "");
                else
                    frmReportBankRecFinalPageObj = new frmReportBankRecFinalPage(reportList, "", glInfo);

            }
        }

        //event triggered when the user clicks the header colume
        private void grdBankReconcilationDebits_MouseClick(object sender, MouseEventArgs e)
        {
            HitTestInfo ht = grdBankReconcilationDebits.HitTest(e.X, e.Y);
            // The hit test is taken before anything else so a click anywhere on the grid yields
            // the column under the cursor; ht.Column can be -1 outside any column, and then the
            // column sort flag below is left unset.
            if (orderDebits.ToString() == "Ascending")
            {
                if (ht.Column == 0)
                {
                    orderDebits = SortFlags.Ascending;
                }
            }

            // set sort flag in the column
            if (ht.Column >= 0)
                grdBankReconcilationDebits.Cols[ht.Column].Sort = orderDebits;
            // Sorting happens only when the hit type's name is None; the column's Sort flag, just
            // set from orderDebits, records the direction used last, and each branch below reads
            // it to pick the opposite one.
            HitTestTypeEnum x = ht.Type;

            if (x.ToString() == "None")
            {
                // Trace for any column: if orderDebits is Descending, that column's Sort becomes
                // Descending, the list is sorted ascending and orderDebits becomes Ascending; the
                // next such click sets the flag to Ascending and sorts descending. Because
                // orderDebits is shared, a click on another column right after an ascending sort
                // starts that column descending.
                if (ht.Column == 0)
                {
                    if (grdBankReconcilationDebits.Cols[0].Sort.ToString() != "Ascending")
                    {
                        // Ascending order on cleared puts false before true; List.Sort is not
                        // stable, so entries with the same flag can change places between clicks.
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return x1.cleared.CompareTo(y1.cleared); });

                        orderDebits = SortFlags.Ascending;
                    }
                    else if (grdBankReconcilationDebits.Cols[0].Sort.ToString() == "Ascending")
                    {
                        // Swapping the comparison's arguments gives descending order, true before
                        // false.
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return y1.cleared.CompareTo(x1.cleared); });

                        orderDebits = SortFlags.Descending;
                    }
                    // The list is reordered in place and not rebound; Refresh repaints the grid
                    // from it.
                    this.grdBankReconcilationDebits.Refresh();
                }
                else if (ht.Column == 1)
                {
                    if (grdBankReconcilationDebits.Cols[1].Sort.ToString() != "Ascending")
                    {
                        // Nullable.Compare puts entries without an entryDate before every dated
                        // entry in ascending order, and after them in the descending branch.
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return Nullable.Compare(x1.entryDate, y1.entryDate); });

                        orderDebits = SortFlags.Ascending;
                    }
                    else if (grdBankReconcilationDebits.Cols[1].Sort.ToString() == "Ascending")
                    {
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return Nullable.Compare(y1.entryDate, x1.entryDate); });

                        orderDebits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationDebits.Refresh();
                }
                else if (ht.Column == 2)
                {
                    if (grdBankReconcilationDebits.Cols[2].Sort.ToString() != "Ascending")
                    {
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return x1.vendorDescription.CompareTo(y1.vendorDescription); });

                        // Only this column's ascending branch asks the grid to draw a sort glyph
                        // through ShowSortAt; the other columns and this column's descending
                        // branch do not.
                        this.grdBankReconcilationDebits.ShowSortAt(SortFlags.Ascending, ht.Column);

                        orderDebits = SortFlags.Ascending;
                    }
                    else if (grdBankReconcilationDebits.Cols[2].Sort.ToString() == "Ascending")
                    {
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return y1.vendorDescription.CompareTo(x1.vendorDescription); });

                        orderDebits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationDebits.Refresh();
                }
                else if (ht.Column == 3)
                {
                    if (grdBankReconcilationDebits.Cols[3].Sort.ToString() != "Ascending")
                    {
                        // Amounts sort smallest first here and largest first in the else branch
                        // below.
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return x1.amount.CompareTo(y1.amount); });

                        orderDebits = SortFlags.Ascending;
                    }
                    else if (grdBankReconcilationDebits.Cols[3].Sort.ToString() == "Ascending")
                    {
                        this.bankReconcilationDebitEntries.Sort(delegate(BankRecTable x1, BankRecTable y1) { return y1.amount.CompareTo(x1.amount); });

                        orderDebits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationDebits.Refresh();
                }

            }
        }
    }
}
