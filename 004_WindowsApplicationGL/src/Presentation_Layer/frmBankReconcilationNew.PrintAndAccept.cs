/*
 * Handles printing, column sorting and acceptance for the bank reconciliation form. Both print
 * paths stamp the shared debit and credit entry lists with the saved account numbers and end date,
 * then build the deposit, check and final-page report forms, switching to the custom-report
 * constructors when custom report info exists. The grid click handlers keep the last sort order in
 * orderDebits and orderCredits and re-sort the backing lists to match the clicked column.
 * Accepting writes the opening-balance XML, then creates the output folder, updates the database,
 * saves PDFs, records a history row and closes the form, in that order.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using System.Xml.Serialization;
using C1.Win.C1Command;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationNew : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Builds the three report forms without asking the user first. The debit and credit lists
        /// are changed in place, so any placeholder row added here stays in the form's lists after
        /// the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void PrintBankReconcilation()
        {
            PrintDialog printDialog = new PrintDialog();
            printDialog.AllowSomePages = true;
            printDialog.AllowSelection = true;
            printDialog.UseEXDialog = true;

            AlneRel utilities = new AlneRel();
            // A null result means no custom report info was found, so the plain constructors are
            // used below. Otherwise the same info is passed to every report form.
            GLCustomReportInfo CReport = utilities.GetGLCustomReportXmlInfo(10);

            // An empty list still needs one row so the deposit report has an account number and
            // end date to show. The placeholder row has only those two fields set.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable bankReconcilationEntry = new BankRecTable();
                bankReconcilationEntry.acctNumber = savedOptions.accountNumbers;
                bankReconcilationEntry.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(bankReconcilationEntry);
            }

            else
            {
                // When rows exist, only the first row carries the header values, and its earlier
                // values are overwritten.
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;
            }

            frmReportBankRecListOfDeposits frmBankReconcilationListOfDeposits = null;
            // Only the second argument and the extra CReport argument differ between the two
            // constructors.
            if (CReport == null)
                frmBankReconcilationListOfDeposits = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(189998));
            else
                frmBankReconcilationListOfDeposits = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190018), CReport);

            // Same placeholder-or-stamp rule as for debits, applied to the check list.
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable bankReconcilationEntry = new BankRecTable();
                bankReconcilationEntry.acctNumber = savedOptions.accountNumbers;
                bankReconcilationEntry.timeStamp = savedOptions.endDate;
                bankReconcilationCreditEntries.Add(bankReconcilationEntry);
            }

            else
            {
                bankReconcilationCreditEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationCreditEntries[0].timeStamp = savedOptions.endDate;
            }

            frmReportBankRecListOfChecks frmBankReconcilationListOfChecks = null;
            if (CReport == null)
                frmBankReconcilationListOfChecks = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190038));
            else
                frmBankReconcilationListOfChecks = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190058), CReport);

            
            // The final-page rows come from setBankRecFinalPage and are built fresh on each call,
            // unlike the debit and credit lists.
            List<ReportBankRecTable> reportsBankRecFinalPageEntries = setBankRecFinalPage();

            frmReportBankRecFinalPage frmBankReconcilationFinalPageYPos = null;
            if (CReport == null)
                frmBankReconcilationFinalPageYPos = new frmReportBankRecFinalPage(reportsBankRecFinalPageEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190078));
            else
                frmBankReconcilationFinalPageYPos = new frmReportBankRecFinalPage(reportsBankRecFinalPageEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190098), CReport);
        }

        /// <summary>
        /// Does the same work as PrintBankReconcilation but shows the print dialog first. The
        /// dialog's choices are not passed to the report forms here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void btnPrintReportsTabFinalPage_Click(object sender, EventArgs e)
        {

            PrintDialog printDialog = new PrintDialog();
            printDialog.AllowSomePages = true;
            printDialog.AllowSelection = true;
            printDialog.UseEXDialog = true;
            AlneRel utilities = new AlneRel();
            GLCustomReportInfo CReport = utilities.GetGLCustomReportXmlInfo(10);

            // A cancelled dialog returns before any list is touched, so no placeholder rows get
            // added.
            if (printDialog.ShowDialog(this) != DialogResult.OK)
                return;

            // An empty debit list gets a header-only placeholder; otherwise the first row is
            // stamped with the current account numbers and end date.
            if (bankReconcilationDebitEntries.Count == 0)
            {
                BankRecTable bankReconcilationEntry = new BankRecTable();
                bankReconcilationEntry.acctNumber = savedOptions.accountNumbers;
                bankReconcilationEntry.timeStamp = savedOptions.endDate;
                bankReconcilationDebitEntries.Add(bankReconcilationEntry);
            }

            else
            {
                bankReconcilationDebitEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationDebitEntries[0].timeStamp = savedOptions.endDate;
            }

            frmReportBankRecListOfDeposits frmBankReconcilationListOfDeposits = null;
            if (CReport == null)
                frmBankReconcilationListOfDeposits = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190118));
            else
                frmBankReconcilationListOfDeposits = new frmReportBankRecListOfDeposits(bankReconcilationDebitEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190138), CReport);


            // The credit list follows the same rule as the debit list above.
            if (bankReconcilationCreditEntries.Count == 0)
            {
                BankRecTable bankReconcilationEntry = new BankRecTable();
                bankReconcilationEntry.acctNumber = savedOptions.accountNumbers;
                bankReconcilationEntry.timeStamp = savedOptions.endDate;
                bankReconcilationCreditEntries.Add(bankReconcilationEntry);
            }

            else
            {
                bankReconcilationCreditEntries[0].acctNumber = savedOptions.accountNumbers;
                bankReconcilationCreditEntries[0].timeStamp = savedOptions.endDate;
            }

            frmReportBankRecListOfChecks frmBankReconcilationListOfChecks = null;
            if (CReport == null)
                frmBankReconcilationListOfChecks = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190158));
            else
                frmBankReconcilationListOfChecks = new frmReportBankRecListOfChecks(bankReconcilationCreditEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190178), CReport);

            

            // The final-page rows are rebuilt on every print, so they reflect the current state of
            // the form.
            List<ReportBankRecTable> reportsBankRecFinalPageEntries = setBankRecFinalPage();

            frmReportBankRecFinalPage frmBankReconcilationFinalPageYPos = null;
            if (CReport == null)
                frmBankReconcilationFinalPageYPos = new frmReportBankRecFinalPage(reportsBankRecFinalPageEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190198));
            else
                frmBankReconcilationFinalPageYPos = new frmReportBankRecFinalPage(reportsBankRecFinalPageEntries, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190218), CReport);
        }

        /// <summary>
        /// Sorts the debit grid's backing list when a column is clicked. orderDebits persists
        /// between clicks, so each click's direction depends on the order stored by the previous
        /// one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdBankReconcilationDebits_MouseClick(object sender, MouseEventArgs e)
        {
            // Turns the click point into a grid cell position and hit type, which drive every
            // branch below.
            C1.Win.C1FlexGrid.HitTestInfo hti = grdBankReconcilationDebits.HitTest(e.X, e.Y);

            // Column 0 is forced to Ascending only when the stored order matches this literal,
            // which lets a first click on that column start in a known direction.
            if (orderDebits.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190238))
            {
                if (hti.Column == 0)
                    orderDebits = C1.Win.C1FlexGrid.SortFlags.Ascending;
            }

            // A negative column index, such as a click outside any column, would fail when
            // indexing Cols, so the stored order is applied only to real columns.
            if (hti.Column >= 0)
                grdBankReconcilationDebits.Cols[hti.Column].Sort = orderDebits;

            // Sorting happens only for this one hit type. Other clicks stop after the column's
            // Sort is set.
            if (hti.Type.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190250))
            {


                if (hti.Column == 0)
                {
                    // Cols[0].Sort was just set from orderDebits, so the choice between the two
                    // branches comes from the stored order. Each branch sorts the list and stores
                    // the order it produced, for use on the next click.
                    if (grdBankReconcilationDebits.Cols[0].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190278))
                    {
                        // List.Sort is not stable, so rows with equal check numbers may swap
                        // places between clicks.
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                return x.checkNumber.CompareTo(y.checkNumber);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationDebits.Cols[0].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190300))
                    {
                        // The lambda names its parameters (y, x), so x is bound to the second
                        // item. Comparing x to y therefore reverses the order. For example, with 5
                        // and 9, x is 9, 9.CompareTo(5) is positive, and 9 sorts ahead of 5,
                        // giving descending order.
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return x.checkNumber.CompareTo(y.checkNumber);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    // Repaints the grid after its backing list has been reordered.
                    grdBankReconcilationDebits.Refresh();
                }

                else if (hti.Column == 1)
                {
                    if (grdBankReconcilationDebits.Cols[1].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190322))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // Sorts by debit amount ascending. The descending branch uses the
                                // same parameter swap as column 0.
                                return x.debitAmount.CompareTo(y.debitAmount);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationDebits.Cols[1].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190344))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return x.debitAmount.CompareTo(y.debitAmount);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationDebits.Refresh();
                }

                else if (hti.Column == 2)
                {
                    if (grdBankReconcilationDebits.Cols[2].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190366))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // The left operand's vendorDescription must not be null, because
                                // CompareTo is called on it. Ordering follows the current
                                // culture's string comparison.
                                return x.vendorDescription.CompareTo(y.vendorDescription);
                            }
                        );
                        // Only this ascending branch also sets the sort glyph on the header
                        // explicitly.
                        grdBankReconcilationDebits.ShowSortAt(C1.Win.C1FlexGrid.SortFlags.Ascending, hti.Column);
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationDebits.Cols[2].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190388))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return x.vendorDescription.CompareTo(y.vendorDescription);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationDebits.Refresh();
                }

                else if (hti.Column == 3)
                {
                    if (grdBankReconcilationDebits.Cols[3].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190410))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // Nullable.Compare places rows with a null timeStamp before every
                                // dated row.
                                return Nullable.Compare(x.timeStamp, y.timeStamp);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationDebits.Cols[3].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190432))
                    {
                        bankReconcilationDebitEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                // With the swapped parameters, rows with a null timeStamp end up
                                // last.
                                return Nullable.Compare(x.timeStamp, y.timeStamp);
                            }
                        );
                        orderDebits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationDebits.Refresh();
                }
            }
        }

        /// <summary>
        /// Mirrors the debit handler for the credit grid. It uses orderCredits as its stored order
        /// and sorts column 1 by creditAmount instead of debitAmount.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void grdBankReconcilationCredits_MouseClick(object sender, MouseEventArgs e)
        {
            C1.Win.C1FlexGrid.HitTestInfo hti = grdBankReconcilationCredits.HitTest(e.X, e.Y);

            if (orderCredits.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190454))
            {
                if (hti.Column == 0)
                    orderCredits = C1.Win.C1FlexGrid.SortFlags.Ascending;
            }

            if (hti.Column >= 0)
                grdBankReconcilationCredits.Cols[hti.Column].Sort = orderCredits;

            if (hti.Type.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190466))
            {
                if (hti.Column == 0)
                {
                    if (grdBankReconcilationCredits.Cols[0].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190494))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                return x.checkNumber.CompareTo(y.checkNumber);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[0].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190516))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                // The (y, x) parameter order gives descending check numbers, as on
                                // the debit side.
                                return x.checkNumber.CompareTo(y.checkNumber);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationCredits.Refresh();
                }

                else if (hti.Column == 1)
                {
                    if (grdBankReconcilationCredits.Cols[1].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190538))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // Sorts by credit amount ascending. The descending branch below
                                // reverses it through the swapped parameters.
                                return x.creditAmount.CompareTo(y.creditAmount);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[1].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190560))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return x.creditAmount.CompareTo(y.creditAmount);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationCredits.Refresh();
                }

                else if (hti.Column == 2)
                {
                    if (grdBankReconcilationCredits.Cols[2].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190582))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // A null vendorDescription on the left operand would throw, as on
                                // the debit side.
                                return x.vendorDescription.CompareTo(y.vendorDescription);
                            }
                        );
                        grdBankReconcilationCredits.ShowSortAt(C1.Win.C1FlexGrid.SortFlags.Ascending, hti.Column);
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[2].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190604))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return x.vendorDescription.CompareTo(y.vendorDescription);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationCredits.Refresh();
                }

                else if (hti.Column == 3)
                {
                    if (grdBankReconcilationCredits.Cols[3].Sort.ToString() != eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190626))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable x, BankRecTable y) =>
                            {
                                // A null timeStamp sorts first here and last in the descending
                                // branch.
                                return Nullable.Compare(x.timeStamp, y.timeStamp);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Ascending;
                    }

                    else if (grdBankReconcilationCredits.Cols[3].Sort.ToString() == eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190648))
                    {
                        bankReconcilationCreditEntries.Sort(
                            (BankRecTable y, BankRecTable x) =>
                            {
                                return Nullable.Compare(x.timeStamp, y.timeStamp);
                            }
                        );
                        orderCredits = C1.Win.C1FlexGrid.SortFlags.Descending;
                    }
                    grdBankReconcilationCredits.Refresh();
                }
            }
        }

        /// <summary>
        /// Returns a new history record built from bankRecFolderName and the current time. It does
        /// not save the record.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private MainDeleteHistoryTable BankReconcilationInfoSaved(string fileName)
        {
            MainDeleteHistoryTable dh = null;
            
                dh = new MainDeleteHistoryTable();
                // The same module ID and field pattern is used by
                // CreateHistoryInDatabaseForBankRec.
                dh.moduleID = 1;
                dh.description = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190670) + bankRecFolderName;
                dh.tableName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190694);
                dh.deleteDate = DateTime.Now;
            
            return dh;
        }

        /// <summary>
        /// Builds a history row whose description is a fixed prefix followed by the folder name,
        /// then saves it through glController.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void CreateHistoryInDatabaseForBankRec(string dirName)
        {
            MainDeleteHistoryTable mainDeleteHistoryEntry = new MainDeleteHistoryTable();

            mainDeleteHistoryEntry.description = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190736) + dirName;
            mainDeleteHistoryEntry.tableName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190786);
            mainDeleteHistoryEntry.moduleID = 1;
            mainDeleteHistoryEntry.deleteDate = DateTime.Now;
            // Whatever the controller does on failure reaches the caller, which has already
            // written the PDFs by then.
            glController.SaveMainDeleteHistory(mainDeleteHistoryEntry);
        }

        /// <summary>
        /// Builds the confirmation text from the underscore-separated parts of dateInfo, placing
        /// part 2 before part 1.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private string DisplayAcceptedInfo(string dateInfo)
        {
            // For "Rec_X_Y", newStr[1] is "X" and newStr[2] is "Y", so the text shows Y, then X.
            // An input with fewer than two underscores throws IndexOutOfRangeException.
            string[] newStr = dateInfo.Split('_');
            return eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190822) + newStr[2] +
                eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190888) + newStr[1] + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190918);
        }

        /// <summary>
        /// Writes the whole opening-balance list as XML to one file per company.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void SaveGLBankRecBegBalanceXml(List<BankRecBegBalancesTable> bankRecBegBalanceEntries)
        {
                // The path is the data folder, then the company ID, then a fixed suffix, joined
                // with no separator added.
                string bankRecBegBalanceXmlFilePath = VeltaTec.dataPath + VeltaTec.companyId + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(190966);

                XmlSerializer s = new XmlSerializer(typeof(List<BankRecBegBalancesTable>));
                // This StreamWriter constructor creates or overwrites the file. If it throws, for
                // example because the folder is missing, the exception reaches the caller.
                TextWriter w = new StreamWriter(bankRecBegBalanceXmlFilePath);

                try
                {
                    s.Serialize(w, bankRecBegBalanceEntries);

                }
                catch (Exception ex)
                {
                    // A serialization error is shown to the user and swallowed, so the caller
                    // carries on as if the save succeeded.
                    MessageBox.Show(ex.ToString());
                }

                // Runs after both the success and the caught-error paths, so the file handle is
                // released in either case.
                w.Close();
        }

        /// <summary>
        /// Builds an opening-balance record from the saved options and the adjusted bank balance
        /// text box.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private BankRecBegBalancesTable CreateBankRecBegBalances()
        {
                BankRecBegBalancesTable bankRecBegBalancesEntry = new BankRecBegBalancesTable();
                bankRecBegBalancesEntry.dateCreated = DateTime.Today;
                bankRecBegBalancesEntry.asOfDate = savedOptions.endDate;
                // endDate must have a value. Otherwise .Value throws InvalidOperationException
                // before the record is returned. For example, an end date in month 3 gives month =
                // 3 and the matching year.
                bankRecBegBalancesEntry.year = savedOptions.endDate.Value.Year;
                bankRecBegBalancesEntry.month = savedOptions.endDate.Value.Month;
                bankRecBegBalancesEntry.accountNumbers = savedOptions.accountNumbers;
                // decimal.Parse uses the current culture and throws FormatException on empty or
                // non-numeric text.
                bankRecBegBalancesEntry.openingBalances = decimal.Parse(txtAdjustedBankBalances.Text);
           
            return bankRecBegBalancesEntry;

        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private decimal ReadBankRecBegBalances(int year)
        {
            decimal openingBal = 0;
            return openingBal;
                    
        }

        /// <summary>
        /// Accepts the reconciliation. The balance XML is saved first, then folder, database, PDF
        /// and history work follows, and the form closes at the end.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void btnAcceptTabFinalPage_Click(object sender, EventArgs e)
        {
           // Any parse or missing-date exception is thrown here, before anything is saved.
           BankRecBegBalancesTable bankRecBegBalanceEntry = CreateBankRecBegBalances();
            
                // In update mode the entry at indexBankRecBegBalances is changed in place, which
                // needs a non-null list and a valid index.
                if (updateBankRecBegBalances)
                {
                    bankRecBegBalances[indexBankRecBegBalances].accountNumbers = bankRecBegBalanceEntry.accountNumbers;
                    bankRecBegBalances[indexBankRecBegBalances].asOfDate = bankRecBegBalanceEntry.asOfDate;
                    // dateCreated is not copied, so the existing entry keeps its original creation
                    // date, and only dateChanged gets today's date.
                    bankRecBegBalances[indexBankRecBegBalances].dateChanged = DateTime.Today;
                    bankRecBegBalances[indexBankRecBegBalances].month = bankRecBegBalanceEntry.month;
                    bankRecBegBalances[indexBankRecBegBalances].openingBalances = bankRecBegBalanceEntry.openingBalances;
                    bankRecBegBalances[indexBankRecBegBalances].year = bankRecBegBalanceEntry.year;


                    SaveGLBankRecBegBalanceXml(bankRecBegBalances);

                }
                else
                {
                    // Otherwise the new entry is appended, and the list is created first if none
                    // exists yet. Both paths then write the full list.
                    if (bankRecBegBalances != null)
                    {
                        bankRecBegBalances.Add(bankRecBegBalanceEntry);

                        SaveGLBankRecBegBalanceXml(bankRecBegBalances);

                    }

                    else
                    {
                        bankRecBegBalances = new List<BankRecBegBalancesTable>();

                        bankRecBegBalances.Add(bankRecBegBalanceEntry);

                        SaveGLBankRecBegBalanceXml(bankRecBegBalances);
                    }

                }
                
                // An empty string stops the rest of the accept. The balance XML has already been
                // written by this point, so it stays saved.
                string dirName = CreateADirectory();

                if (dirName == string.Empty)
                    return;

                // Only the folder's own name, without its parent path, goes into the history
                // description.
                string dirInfo = new System.IO.DirectoryInfo(dirName).Name;

                // The in-progress file is deleted only when a path is set. File.Delete does not
                // throw if that file no longer exists.
                if (savedOptions.fileInProgress != string.Empty)
                    File.Delete(savedOptions.fileInProgress);

                // The database is updated before the PDFs are written into the new folder, and the
                // history row is saved after both.
                updateDB();
                SaveReportsAsPdf(dirName);

                CreateHistoryInDatabaseForBankRec(dirInfo);

                // The message is built from the full directory path, so DisplayAcceptedInfo needs
                // at least two underscores in it.
                DialogResult createdBankRec = MessageBox.Show(DisplayAcceptedInfo(dirName) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(191020),
                   eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(191336), MessageBoxButtons.OK, MessageBoxIcon.Information);

                // The form closes once the user dismisses the message.
                this.Close();

        }

    }
}
