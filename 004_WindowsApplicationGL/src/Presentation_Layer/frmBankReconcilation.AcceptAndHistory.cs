/*
 * Handles the bank reconciliation form's credit grid sorting, the final accept step and disposal.
 * Header clicks on the credit grid sort the bankReconcilationCreditEntries list in place, one
 * column at a time, with orderCredits carrying the last sort direction between clicks and across
 * columns. Accepting creates a directory, removes any in-progress file, updates the database,
 * writes the report PDFs there, records a history row named after the folder, shows a message and
 * closes the form. The history builders fill a MainDeleteHistoryTable with module 1 and the
 * current time.
 */
#region

using System;
using System.Data.SqlServerCe;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Report;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;
using Application = System.Windows.Forms.Application;
using Cursors = System.Windows.Forms.Cursors;
using Screen = System.Windows.Forms.Screen;
using Timer = System.Windows.Forms.Timer;

#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilation : C1RibbonForm
    {
        private void grdBankReconcilationCredits_MouseClick(object sender, MouseEventArgs e)
        {
            // HitTest turns the mouse position into a row, column and hit type for the click.
            C1.Win.C1FlexGrid.HitTestInfo hi = this.grdBankReconcilationCredits.HitTest(e.X, e.Y);
            // orderCredits only reads None before any sort has been chosen. On that first click,
            // column 0 starts from Ascending; other columns stay None.
            if (orderCredits.ToString() == "None")  //first click
            {
                if (hi.Column == 0)
                    orderCredits = SortFlags.Ascending;

            }
            // A negative column means the click hit no column, so Cols is never indexed with it.
            // Any click on a column, even on a cell, stamps the shared orderCredits onto that
            // column's Sort flag.
            if (hi.Column >= 0)
                grdBankReconcilationCredits.Cols[hi.Column].Sort = orderCredits;
            // Only header clicks reorder the list. Because Sort was just set from orderCredits,
            // each branch reads the previous click's direction. For example, column 1 clicked
            // three times sorts ascending, then descending, then ascending again.
            if (hi.Type.ToString() == "ColumnHeader")
            {
                // On the very first click, the flag set above is already Ascending, so column 0
                // sorts descending at once.
                if (hi.Column == 0)  //ID
                {
                    // Any flag other than Ascending takes this branch; an ascending column falls
                    // through to the else-if below.
                    if (grdBankReconcilationCredits.Cols[0].Sort.ToString() != "Ascending") //first click
                    {
                        // List.Sort reorders the entries in place, ascending by ID.
                        this.bankReconcilationCreditEntries.Sort((p, q) => p.ID.CompareTo(q.ID));
                        orderCredits = SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[0].Sort.ToString() == "Ascending") //second click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => q.ID.CompareTo(p.ID));
                        orderCredits = SortFlags.Descending;
                    }
                    // Refresh repaints the grid after the in-place sort.
                    this.grdBankReconcilationCredits.Refresh();

                }
                else if (hi.Column == 1)  //Bank Trns Serial Number
                {
                    // orderCredits is shared, so a column clicked right after another column was
                    // sorted ascending starts with a descending sort.
                    if (grdBankReconcilationCredits.Cols[1].Sort.ToString() != "Ascending") //first click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => p.BankTrnsSerialNumber.CompareTo(q.BankTrnsSerialNumber));
                        orderCredits = SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[1].Sort.ToString() == "Ascending") //second click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => q.BankTrnsSerialNumber.CompareTo(p.BankTrnsSerialNumber));
                        orderCredits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationCredits.Refresh();

                }
                else if (hi.Column == 2)  //Statement Date
                {
                    if (grdBankReconcilationCredits.Cols[2].Sort.ToString() != "Ascending") //first click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => p.StatementDate.CompareTo(q.StatementDate));
                        this.grdBankReconcilationDebits.ShowSortAt(SortFlags.Ascending, hi.Column);
                        orderCredits = SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[2].Sort.ToString() == "Ascending") //second click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => q.StatementDate.CompareTo(p.StatementDate));
                        orderCredits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationCredits.Refresh();
                }
                else if (hi.Column == 3)  //Statement Balamce
                {
                    if (grdBankReconcilationCredits.Cols[3].Sort.ToString() != "Ascending") //first click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => p.StatementBalance.CompareTo(q.StatementBalance));
                        orderCredits = SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[3].Sort.ToString() == "Ascending") //second click
                    {
                        this.bankReconcilationCreditEntries.Sort((p, q) => q.StatementBalance.CompareTo(p.StatementBalance));
                        orderCredits = SortFlags.Descending;
                    }
                    this.grdBankReconcilationCredits.Refresh();
                }
            }
        }
        /// <summary>
        /// Builds a history record for module 1 from bankRecFolderName with the current time and
        /// returns it. It is not saved here.
        /// </summary>
        private MainDeleteHistoryTable BankReconcilationInfoSaved(string fileName)
        {
            MainDeleteHistoryTable history = null;
            {
                {
                    history = new MainDeleteHistoryTable();
                    history.moduleID = 1;
                    history.description = "ظرف الترحިLŠ (" + bankRecFolderName;
                    history.tableName = "لīŠظ";
                    history.deleteDate = DateTime.Now;
                }
            }
            return history;
        }
        /// <summary>
        /// Unlike the builder above, this saves the record through glController. The description
        /// ends with the given directory name.
        /// </summary>
        private void CreateHistoryInDatabaseForBankRec(string dirName)
        {
            MainDeleteHistoryTable history = new MainDeleteHistoryTable();
            history.description = "طÖÖ Šصظ (" + dirName;
            history.tableName = "لīŠظ";
            history.moduleID = 1; //bank
            history.deleteDate = DateTime.Now;
            glController.SaveMainDeleteHistory(history);
        }

        /// <summary>
        /// Splits the given text on underscores and puts the third part before the second in the
        /// message. The text must contain at least two underscores, or the index 2 access throws.
        /// The whole path is split, so underscores in parent folders also count. For "x_a_b", part
        /// 2 is "b" and part 1 is "a".
        /// </summary>
        private string DisplayAcceptedInfo(string dateInfo)
        {
            string[] dateName = dateInfo.Split('_');
            string res = "LʘMīݖ ݜۙۍ َحףܯ Íځڙןݿჱܮ مݘ أڀ៸ܺ " + dateName[2] + " ݟٻŊ " + dateName[1] + "؟";

            return res;
        }

        private void btnAcceptTabFinalPage_Click(object sender, EventArgs e)
        {
            // An empty path stops the accept before any file is deleted or anything is written.
            string directoryPath = CreateADirectory();
            if (directoryPath == string.Empty)
                return;
            string folderName = new DirectoryInfo(directoryPath).Name;

            // The in-progress file is removed only when one is recorded, then the database is
            // updated. After that the PDFs go into the new directory and history is saved with its
            // folder name.
            if (savedOptions.fileInProgress != string.Empty)
                File.Delete(savedOptions.fileInProgress);

            updateDB();
            SaveReportsAsPdf(directoryPath);
            CreateHistoryInDatabaseForBankRec(folderName);

            // DisplayAcceptedInfo receives the full directory path, not just the folder name.
            DialogResult result = MessageBox.Show(DisplayAcceptedInfo(directoryPath) + "\nBank reconciliation saved.", "Bank Reconciliation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            if (result == DialogResult.Yes)
            {
                PrintBankReconcilation();
            }
            // The form closes after the message whatever the user clicked.
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            // Container components are released only on an explicit Dispose, not from the
            // finalizer path.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
