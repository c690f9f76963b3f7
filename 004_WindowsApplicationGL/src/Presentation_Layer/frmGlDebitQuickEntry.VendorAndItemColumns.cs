/*
 * Handles edits on the debit quick-entry form. Each lookup handler searches an in-memory list
 * (coasCash or vendors) with Find, fills the matching sibling fields or grid cells, and moves
 * focus or the grid selection to the next field. A vendor match also calls accountsFromVendor with
 * the vendor's id. The checkNo handler treats "PP" and "SS" as commands: "PP" copies the row above
 * and "SS" saves the whole entry and resets it. For any other value it fills the row from an
 * earlier row with the same item or numbers invNo automatically.
 */
using System;
using System.Linq;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGlDebitQuickEntry : C1.Win.C1Ribbon.C1RibbonForm
    {
        #region Private Methods

        /// <summary>
        /// Finds the cash account whose number equals the combo text. The text is parsed once for
        /// each element compared, so text int.Parse cannot read throws from inside Find unless
        /// coasCash is empty, in which case the miss branch runs.
        /// </summary>
        private void cmbCashAccountNumberHandler()
        {
            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable coas = null;

            coas = coasCash.Find(
                delegate (WindowsApplication_GL.Business_Layer.ChartOfAccountsTable obj)
                {
                    return (obj.accountNumber == int.Parse(cmbCashAccountNumber.Text));
                }
            );

            // A match syncs the name combo and moves on to the date. A miss clears the name so it
            // keeps no value from an earlier account, and sends focus to cmbAccountNumber rather
            // than back to the cash number combo.
            if (coas != null)
            {
                cmbCashAccountName.Text = coas.accountName;
                dateEditDate.Focus();
            }
            else
            {
                global::System.Windows.Forms.MessageBox.Show(
                    "Table cash contains no such \naccount number",
                    "Message",
                    global::System.Windows.Forms.MessageBoxButtons.OK,
                    global::System.Windows.Forms.MessageBoxIcon.Hand);
                cmbCashAccountName.Text = string.Empty;
                cmbAccountNumber.Focus();
            }
        }

        /// <summary>
        /// Mirror of the number handler, matched on exact, case-sensitive name equality; a miss
        /// clears the number combo instead of the name.
        /// </summary>
        private void cmbCashAccountNameHandler()
        {
            WindowsApplication_GL.Business_Layer.ChartOfAccountsTable coas = null;

            coas = coasCash.Find(
                delegate (WindowsApplication_GL.Business_Layer.ChartOfAccountsTable obj)
                {
                    return (
                            obj.accountName == cmbCashAccountName.Text
                           );
                }
            );

            if (coas != null)
            {
                cmbCashAccountNumber.Text = coas.accountNumber.ToString();
                dateEditDate.Focus();
            }
            else
            {
                global::System.Windows.Forms.MessageBox.Show(
                    "Table cash contains no such \naccount name", "Message",
                    global::System.Windows.Forms.MessageBoxButtons.OK,
                    global::System.Windows.Forms.MessageBoxIcon.Hand);
                cmbCashAccountNumber.Text = string.Empty;
                cmbAccountNumber.Focus();
            }
        }


        /// <summary>
        /// Resolves a vendor code typed in the debit grid's VendorId cell and fills vendorID,
        /// vendorDescription and VendorPK on the current row. keyPress only matters when the cell
        /// is empty: true moves ahead to the description cell, false keeps the selection on the
        /// code cell.
        /// </summary>
        private void VendorIdColHandler(
            C1.Win.C1FlexGrid.C1FlexGrid grd,
            string vendorId,
            bool keyPress)
        {
            // initCmbVendorId is called before every search of vendors here, including the repeat
            // search after a new vendor is added.
            initCmbVendorId();

            if (vendorId == string.Empty)
            {
                if (keyPress)
                    grd.Select(grd.Row, grd.Cols["vendorDescription"].Index);
                else
                    grd.Select(grd.Row, grd.Cols["VendorId"].Index);
                return;
            }

            WindowsApplication_GL.Business_Layer.MainVendorTable mvt =
                vendors.Find(
                    delegate (WindowsApplication_GL.Business_Layer.MainVendorTable obj)
                    {
                        // The typed text is the vendor's code, as the vendor combo shows it.
                        return (obj.vendorID == vendorId);
                    }
                );

            // VendorPK receives the vendor's id, the same value then passed to accountsFromVendor,
            // and the selection jumps past the description to invNo.
            if (mvt != null)
            {
                grd[grd.Row, "vendorID"] = mvt.vendorID;
                grd[grd.Row, "vendorDescription"] = mvt.vendorName;
                grd[grd.Row, "VendorPK"] = mvt.id;
                grd.Select(grd.Row, grd.Cols["invNo"].Index);

                accountsFromVendor(
                    mvt.id // Remove old accounts and show new accounts.
                );
            }
            else
            {
                // On a miss the user may add the vendor at once; the add form is seeded with
                // cmbVendorId.Text, not with the vendorId argument.
                global::System.Windows.Forms.DialogResult res =
                    global::System.Windows.Forms.MessageBox.Show(
                    "Table vendor contains no such \n" +
                    "vendor number. Do you want to\n" +
                    "add a new vendor to the database\n" +
                    "right now", "Message",
                    global::System.Windows.Forms.MessageBoxButtons.YesNo,
                    global::System.Windows.Forms.MessageBoxIcon.Question);

                if (res == global::System.Windows.Forms.DialogResult.Yes)
                {
                    frmAddNewMainVendor frmMainVdr =
                        new frmAddNewMainVendor(
                            cmbVendorId.Text
                            );
                    frmMainVdr.VisualStyle =
                        WindowsApplication_GL.Business_Layer.VeltaTec.visualStyle;

                    global::System.Windows.Forms.DialogResult dRes =
                        frmMainVdr.ShowDialog();

                    if (dRes == global::System.Windows.Forms.DialogResult.OK)
                    {
                        initCmbVendorId();

                        mvt =
                            vendors.Find(
                                delegate (WindowsApplication_GL.Business_Layer.MainVendorTable obj)
                                {
                                    // As the first lookup, the typed value must equal the new
                                    // vendor's vendorID for the row to be filled; otherwise the row
                                    // is left as it was.
                                    return (obj.vendorID == vendorId);
                                }
                            );
                        if (mvt != null)
                        {
                            grd[grd.Row, "vendorID"] =
                                mvt.vendorID;
                            grd[grd.Row, "vendorDescription"] =
                                mvt.vendorName;
                            grd[grd.Row, "VendorPK"] =
                                mvt.id;
                            grd.Select(grd.Row, grd.Cols["invNo"].Index);

                            accountsFromVendor(
                                 mvt.id // Remove old accounts and show new accounts.
                            );
                        }
                    }
                    else
                    {
                        // Cancelling the add form clears the row's vendor cells, resets VendorPK
                        // to 0 and returns the selection to the code cell for another try;
                        // answering No below does the same.
                        grd[grd.Row, "vendorID"] = string.Empty;
                        grd[grd.Row, "vendorDescription"] = string.Empty;
                        grd[grd.Row, "VendorPK"] = 0;
                        grd.Select(grd.Row, grd.Cols["VendorId"].Index);
                    }
                }
                else
                {
                    grd[grd.Row, "vendorID"] = string.Empty;
                    grd[grd.Row, "vendorDescription"] = string.Empty;
                    grd[grd.Row, "VendorPK"] = 0;
                    grd.Select(grd.Row, grd.Cols["VendorId"].Index);
                }
            }
        }

        /// <summary>
        /// Variant for a grid with VendorNumber, VendorName and DocumentNumber columns, where the
        /// input is the vendor's numeric id rather than its code. For example "12" matches the
        /// vendor whose id is 12 and writes that vendor's vendorID code into VendorNumber.
        /// Non-numeric input throws inside Find unless vendors is empty.
        /// </summary>
        private void vendorIdColHandler(
            C1.Win.C1FlexGrid.C1FlexGrid grd,
            string vendorId)
        {
            initCmbVendorId();

            if (vendorId == string.Empty)
            {
                grd.Select(grd.Row, grd.Cols["VendorNumber"].Index);
                return;
            }

            WindowsApplication_GL.Business_Layer.MainVendorTable mvt =
                vendors.Find(
                    delegate (WindowsApplication_GL.Business_Layer.MainVendorTable obj)
                    {
                        return (obj.id == int.Parse(vendorId));
                    }
                );

            if (mvt != null)
            {
                grd[grd.Row, "VendorNumber"] = mvt.vendorID;
                grd[grd.Row, "VendorName"] = mvt.vendorName;
                grd[grd.Row, "VendorPK"] = mvt.id;
                grd.Select(grd.Row, grd.Cols["DocumentNumber"].Index);

                accountsFromVendor(
                     mvt.id // Remove old accounts and show new accounts.
                );
            }
            else
            {
                // A miss only reports and clears VendorNumber; VendorName and VendorPK keep
                // whatever they held.
                global::System.Windows.Forms.MessageBox.Show(
                    "Table vendor contains no such \nvendor number", "Message",
                    global::System.Windows.Forms.MessageBoxButtons.OK,
                    global::System.Windows.Forms.MessageBoxIcon.Hand);
                grd[grd.Row, "VendorNumber"] = string.Empty;
                grd.Select(grd.Row, grd.Cols["VendorNumber"].Index);
            }
        }

        /// <summary>
        /// Looks the vendor up by exact name. Unlike the code handlers, it does not call
        /// initCmbVendorId first and offers no add dialog.
        /// </summary>
        private void vendorDescriptionColHandler(
            C1.Win.C1FlexGrid.C1FlexGrid grd,
            string vendorDescription)
        {
            WindowsApplication_GL.Business_Layer.MainVendorTable mvt =
                vendors.Find(
                    delegate (WindowsApplication_GL.Business_Layer.MainVendorTable obj)
                    {
                        return (obj.vendorName == vendorDescription);
                    }
                );

            if (mvt != null)
            {
                grd[grd.Row, "vendorID"] = mvt.vendorID;
                grd[grd.Row, "vendorDescription"] = mvt.vendorName;
                grd[grd.Row, "VendorPK"] = mvt.id;
                grd.Select(grd.Row, grd.Cols["invNo"].Index);

                accountsFromVendor(
                     mvt.id // Remove old accounts and show new accounts.
                );
            }
            else
            {
                // On a miss vendorDescription becomes null rather than an empty string, VendorPK
                // is left unchanged, and the selection returns to the code cell.
                grd[grd.Row, "vendorID"] = string.Empty;
                grd[grd.Row, "vendorDescription"] = null;
                grd.Select(grd.Row, grd.Cols["vendorID"].Index);
            }
        }


        /// <summary>
        /// Returns the largest invNo on the debit grid, scanning from row 1, or 0 when no row holds
        /// one. For example "105", empty and "98" give 105. Values at or below 0 never lift the
        /// result above its start of 0.
        /// </summary>
        private int FindLargestCheckNumber()
        {
            int num = 0;
            string checkStr = string.Empty;

            for (int k = 1; k < grdDebit.Rows.Count; k++)
            {
                checkStr = (string)grdDebit.GetData(k, "invNo");
                if (checkStr != string.Empty && checkStr != null)
                {
                    if (num < int.Parse(checkStr))
                        num = int.Parse(checkStr);
                }
            }

            return num;
        }


        /// <summary>
        /// Same scan as FindLargestCheckNumber, but over the checkNo column.
        /// </summary>
        private int FindLargestItemNumber()
        {
            string itemStr = string.Empty;
            int num = 0;

            for (int k = 1; k < grdDebit.Rows.Count; k++)
            {
                itemStr = (string)grdDebit.GetData(k, "checkNo");
                if (itemStr != string.Empty && itemStr != null)
                {
                    if (num < int.Parse(itemStr))
                        num = int.Parse(itemStr);
                }
            }

            return num;
        }

        /// <summary>
        /// Copies Document, CheckNoColumn, CheckNumber and Description from the row above, then
        /// selects Amount. A row above must exist; ItemNumberColHandler only calls this when
        /// grd.Row is greater than 1.
        /// </summary>
        private void CopyPreviousGrdRow(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            grd[grd.Row, "Document"] = (System.String)grd.GetData(grd.Row - 1, "Document");
            grd[grd.Row, "CheckNoColumn"] = (System.String)grd.GetData(grd.Row - 1, "CheckNoColumn");
            grd[grd.Row, "CheckNumber"] = (System.String)grd.GetData(grd.Row - 1, "CheckNumber");
            grd[grd.Row, "Description"] = (System.String)grd.GetData(grd.Row - 1, "Description");
            // Amount is copied only when the previous row holds a value there; an empty Amount
            // on the previous row leaves the current cell as it is. The cell holds the amount's
            // text, which is copied as it is.
            if (grd[grd.Row - 1, "Amount"] != null)
                grd[grd.Row, "Amount"] = grd.GetData(grd.Row - 1, "Amount");
            grd.Select(grd.Row, grd.Cols["Amount"].Index);
        }

        /// <summary>
        /// Runs after a value is entered in the checkNo cell. "PP" repeats the previous row and
        /// "SS" saves the whole entry; any other text is treated as an item number.
        /// </summary>
        private void ItemNumberColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            string itemNumber = string.Empty;
            int rowIdx = 0;

            itemNumber = (System.String)grd.GetData(grd.Row, "checkNo");
            if (itemNumber == "PP")
            {
                // When grd.Row is 1 or less, no copy is made: the command text is cleared and the
                // cell reselected.
                if (grd.Row > 1)
                {
                    CopyPreviousGrdRow(grd);
                }
                else
                {
                    grd[grd.Row, "checkNo"] = String.Empty;
                    grd.Select(grd.Row, grd.Cols["checkNo"].Index);
                }
                return;
            }

            if (itemNumber == "SS")
            {
                // A true result from verifyFrmGLEntries stops here and leaves the grid untouched;
                // only false lets the entries be saved and the form reset.
                if (verifyFrmGLEntries()) return;

                CreateAndSaveLedgerEntries();

                // After saving, the grid is emptied and given one blank row, and the total is
                // reset to "0". The date ends as DBNull because the second assignment overwrites
                // the first, leaving the date empty with focus on it for the next entry.
                deleteAllRowsFromGrid(grd);
                addRows(grd, 1);
                this.txtDebitTotalAmount.Text = "0";
                this.dateEditDate.Value = DateTime.Today.ToShortDateString();
                this.dateEditDate.Value = DBNull.Value;
                this.dateEditDate.Focus();
                return;
            }

            // ItemNumberExist is given the current row and returns a row index to copy from, with
            // 0 meaning none. A hit copies invNo, vendorDescription and, when present, Amount,
            // then recomputes the total because Amount may have changed.
            rowIdx = ItemNumberExist(itemNumber, grd.Row);

            if (rowIdx != 0)
            {
                grd[grd.Row, "invNo"] = (System.String)grd.GetData(rowIdx, "invNo");
                grd[grd.Row, "vendorDescription"] = (System.String)grd.GetData(rowIdx, "vendorDescription");
                if (grd[rowIdx, "Amount"] != null)
                    grd[grd.Row, "Amount"] = grd.GetData(rowIdx, "Amount");
                setTotalAmount(grd);

                grd.Select(grd.Row, grd.Cols["Amount"].Index);
                return;
            }

            // With auto-increment on and the row past row 1, invNo becomes the grid's largest
            // invNo plus one, so "105" gives "106", and the selection skips to vendorDescription.
            // When no row holds an invNo yet, the number is left to the user.
            if (chkAutoIncrement.Checked)
            {
                if (grd.Row > 1)
                {
                    int num = FindLargestCheckNumber();
                    if (num == 0)
                    {
                        grd.Select(grd.Row, grd.Cols["invNo"].Index);
                        return;
                    }
                    num++;
                    grd[grd.Row, "invNo"] = num.ToString();
                    grd.Select(grd.Row, grd.Cols["vendorDescription"].Index);
                    return;
                }
            }

            // Reached when auto-increment is off or the row is row 1, so the user types invNo.
            grd.Select(grd.Row, grd.Cols["invNo"].Index);
        }

        /// <summary>
        /// After checkNo is edited, only moves the selection to vendorDescription on the same row.
        /// </summary>
        private void checkNoColHandler(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            grd.Select(grd.Row, grd.Cols["vendorDescription"].Index);
        }
        #endregion // Private Methods
    }
}
