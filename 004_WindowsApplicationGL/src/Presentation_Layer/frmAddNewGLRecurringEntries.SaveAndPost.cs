/*
 * Turns the debit and credit grids and header fields of the recurring GL entry form into
 * recurring-entry records and ledger records, and saves them through glc. Each save path writes
 * the header first, then reads its id and uses it to build and save the detail rows from both
 * grids. "Save and post" first writes a new ledger entry, which the user may cancel at a year-end
 * warning, and then saves the recurring entry linked to that ledger id. The field idRecurringEntry
 * holds the state shared by all paths: zero means a new entry and nonzero means an existing one
 * being edited. Grid helpers detach the cell-colour handlers while rows change, and clearing
 * resets the form for the next entry.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using C1.Win.C1FlexGrid;
using C1.Win.C1List;
using C1.Win.C1Input;
using eus4fsUra60Dryv9b2;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmAddNewGLRecurringEntries : C1RibbonForm
	{
        /// <summary>
        /// Reads rows 1 to Rows.Count - 2, skipping the header row and the last row. For example,
        /// with 5 rows it reads rows 1 to 3. Each row is kept only if it has a nonzero account. A
        /// row with an account whose two checked cells both compare equal to string.Empty is not
        /// returned. If that row already has a stored id, its stored detail is deleted right away,
        /// so the method has a side effect while reading.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private List<GLRecurringEntriesDetailsTable> getDataFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd, long idRecurEntry)
        {
            List<GLRecurringEntriesDetailsTable> lst_ = new List<GLRecurringEntriesDetailsTable>();
            GLRecurringEntriesDetailsTable temp_ = null;
            string tempValue = string.Empty;

            // The grid keeps its last row out of the read, and clearGrid leaves it as the only
            // body row. In that state Rows.Count is 2 and this loop reads nothing.
            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                temp_ = new GLRecurringEntriesDetailsTable();

                if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374436)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374464)].ToString() != "")
					{
						temp_.idAccount = long.Parse(grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374492)].ToString());
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374520)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374542)].ToString() != "")
					{
						tempValue = grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374564)].ToString();
						// When the text contains the marker, it is rebuilt as a fixed prefix plus
						// the text inside the first parentheses. For example, "(12.50)" splits
						// into "", "12.50" and "", so index 1 gives "12.50".
						if (tempValue.Contains(eSTtrkpk2xnMmkLUTv.eHJNYN113(374586))) tempValue = eSTtrkpk2xnMmkLUTv.eHJNYN113(374592) + tempValue.Split('(', ')')[1];
						temp_.amount = decimal.Parse(tempValue);
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374598)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374620)].ToString() != "")
					{
						temp_.idDepartment = long.Parse(grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374642)].ToString());
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374664)] != null)
				{
					// The id cell is unboxed straight to long, so it must hold a long. An empty id
					// leaves id at 0, which marks the row as new.
					temp_.id = (long)grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374678)];
				}

				temp_.idRecurringEntries = idRecurEntry;
				// The credit flag comes from which grid is passed in. A grid whose name matches
				// neither value leaves credit at its default.
				if (grd.Name == eSTtrkpk2xnMmkLUTv.eHJNYN113(374692)) temp_.credit = false;
				else if (grd.Name == eSTtrkpk2xnMmkLUTv.eHJNYN113(374712)) temp_.credit = true;

				// Rows with no account are dropped silently, with no delete, even if they carry an
				// id.
				if (temp_.idAccount != 0)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374734)] != (object)string.Empty || grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374758)] != (object)string.Empty)
					{
						lst_.Add(temp_);
					}
					else
					{
						if (temp_.id != 0) glc.deleteGLRecurringEntriesDetailsById(temp_.id);
					}
				}
			}
			// Return List
			return lst_;
		}

		/// <summary>
		/// Builds ledger detail rows from a grid. It uses the same row range, parsing, keep rules
		/// and immediate delete as getDataFromGrid, but stamps idLedger on each row and deletes
		/// through deleteGLLedgerDetailsById.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private List<LedgerDetailsTable> getGLDataFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd, long idLedger)
        {
            List<LedgerDetailsTable> lst_ = new List<LedgerDetailsTable>();
            LedgerDetailsTable temp_ = null;
            string tempValue = string.Empty;

            for (int i = 1; i < grd.Rows.Count - 1; i++)
            {
                temp_ = new LedgerDetailsTable();

                if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374790)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374818)].ToString() != "")
					{
						temp_.idAccount = long.Parse(grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374846)].ToString());
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374874)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374896)].ToString() != "")
					{
						tempValue = grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374918)].ToString();
						if (tempValue.Contains(eSTtrkpk2xnMmkLUTv.eHJNYN113(374940))) tempValue = eSTtrkpk2xnMmkLUTv.eHJNYN113(374946) + tempValue.Split('(', ')')[1];
						temp_.amount = decimal.Parse(tempValue);
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374952)] != null)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374974)].ToString() != "")
					{
						temp_.idDepartment = long.Parse(grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(374996)].ToString());
					}
				}

				if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(375018)] != null)
				{
					temp_.id = (long)grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(375032)];
				}

				temp_.idLedger = idLedger;
				if (grd.Name == eSTtrkpk2xnMmkLUTv.eHJNYN113(375046)) temp_.credit = false;
				else if (grd.Name == eSTtrkpk2xnMmkLUTv.eHJNYN113(375066)) temp_.credit = true;

				if (temp_.idAccount != 0)
				{
					if (grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(375088)] != (object)string.Empty || grd[i, eSTtrkpk2xnMmkLUTv.eHJNYN113(375112)] != (object)string.Empty)
					{
						lst_.Add(temp_);
					}
					else
					{
						if (temp_.id != 0) glc.deleteGLLedgerDetailsById(temp_.id);
					}
				}
			}
			// Return List
			return lst_;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
        private List<GLRecurringEntriesDetailsTable> createRecurringDetailsEntry(long idLedger)
        {
            // Debit rows come first, then credit rows. The same id goes to both grids, so every
            // detail points at one parent record.
            List<GLRecurringEntriesDetailsTable> lst = getDataFromGrid(grdDebit, idLedger);
            lst.AddRange(getDataFromGrid(grdCredit, idLedger));
            return lst;
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private List<LedgerDetailsTable> createLedgerDetailsEntry(long idLedger)
        {
            List<LedgerDetailsTable> lst = getGLDataFromGrid(grdDebit, idLedger);
            lst.AddRange(getGLDataFromGrid(grdCredit, idLedger));
            return lst;
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveNewRecurringEntryForm()
        {
            // The header is saved before the details because recurringEntry.id is read after
            // saveGLRecurringEntries and passed as the details' parent id.
            GLRecurringEntriesTable recurringEntry = createRecurringEntry();
            glc.saveGLRecurringEntries(recurringEntry);
            // Storing the new id here moves the form into edit mode for later saves, until
            // clearFormForNextEntry sets it back to 0.
            idRecurringEntry = recurringEntry.id;
            List<GLRecurringEntriesDetailsTable> lstRecurringDetails = createRecurringDetailsEntry(recurringEntry.id);
            glc.saveGLRecurringEntriesDetails(lstRecurringDetails);
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveAndPostNewRecurringEntryForm(long idLedger)
        {
            GLRecurringEntriesTable recurringEntry = createRecurringEntry();
            // Links the recurring entry to the ledger entry that was just posted. Apart from this,
            // it matches saveNewRecurringEntryForm.
            recurringEntry.idLedger = idLedger;
            glc.saveGLRecurringEntries(recurringEntry);
            idRecurringEntry = recurringEntry.id;
            List<GLRecurringEntriesDetailsTable> lstRecurringDetails = createRecurringDetailsEntry(recurringEntry.id);
            glc.saveGLRecurringEntriesDetails(lstRecurringDetails);
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveNewLedgerEntryForm()
        {
            // Ledger detail rows take ledger.id as read after saveLedger, so the header must be
            // saved first.
            LedgerTable ledger = createLedgerEntry();
            glc.saveLedger(ledger);
            List<LedgerDetailsTable> lstDetails = createLedgerDetailsEntry(ledger.id);
            glc.saveLedgerDetails(lstDetails);
        }

		/// <summary>
		/// Returns the new ledger id, or 0 if the user answers No to a year-end warning. A return
		/// of 0 tells callers that nothing was saved. The warning branch depends on whether
		/// businessYearEnd equals the fixed value.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private long saveAndPostNewLedgerEntryForm()
        {
            LedgerTable ledger = createLedgerEntry();

            if (glSetup.businessYearEnd.Equals(eSTtrkpk2xnMmkLUTv.eHJNYN113(375144)))
            {
                // Only the years are compared, so any entry date in an earlier calendar year than
                // the close date triggers the prompt.
                if (ledger.entryDate.Value.Year < glYearEndClose.date.Value.Year)
                {
                    DialogResult dr = MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(375152) + ledger.entryDate.Value.Year.ToString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(375290), eSTtrkpk2xnMmkLUTv.eHJNYN113(375608), MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                    if (dr == DialogResult.No) return 0;
                }
            }
            else
            {
                // For a close date in June of year Y: month_ is 7, ye is 1 July of Y-1, ys is 1
                // July of Y-2, and the third date is the June close day in Y-1. A December close
                // wraps month_ to 1, and the +1 keeps ye in year Y.
                int month_ = glYearEndClose.date.Value.Month + 1;
                if (month_ == 13) month_ = 1;

                DateTime? ye = new DateTime?(new DateTime(glYearEndClose.date.Value.Year - 1 + (month_ == 1 ? 1 : 0), month_, 1));
                DateTime? ys = new DateTime?(new DateTime(ye.Value.Year - 1, ye.Value.Month, 1));
                // The day is clamped to the length of that month in the prior year. For example, a
                // close on 29 February becomes the 28th when the prior year is not a leap year.
                DateTime? yankipare = new DateTime?(new DateTime(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month, Math.Min(glYearEndClose.date.Value.Day, DateTime.DaysInMonth(glYearEndClose.date.Value.Year - 1, glYearEndClose.date.Value.Month))));
                // Only entries dated before ye prompt. Dates on or after ye save without a
                // warning.
                if (ledger.entryDate.Value < ye.Value)
                {
                    DialogResult dr = MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(375624) + ys.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(375778) + yankipare.Value.ToShortDateString() + eSTtrkpk2xnMmkLUTv.eHJNYN113(375790), eSTtrkpk2xnMmkLUTv.eHJNYN113(376108), MessageBoxButtons.YesNo, MessageBoxIcon.Warning);

                    if (dr == DialogResult.No) return 0;
                }
            }

            // The ledger type is set only on this posting path. saveNewLedgerEntryForm leaves it
            // as createLedgerEntry built it.
            ledger.ledgerTypeEntries = 6;
            glc.saveLedger(ledger);
            List<LedgerDetailsTable> lstDetails = createLedgerDetailsEntry(ledger.id);
            glc.saveLedgerDetails(lstDetails);
            return ledger.id;
        }

		/// <summary>
		/// The ledger id comes from idRecurringEntry. The vendor is matched by name without regard
		/// to case, then by code. The code lookup runs second, so when both are present the vendor
		/// it finds replaces the one from the name match.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private LedgerTable getGLDataFromForm()
        {
            LedgerTable gl = new LedgerTable();
            gl.id = idRecurringEntry;
            gl.entryDate = new DateTime?((DateTime)dateEditDate.Value);
            gl.createDate = new DateTime?(DateTime.Today);
            gl.checkNumber = txtCheckNumber.Text;
            MainVendorTable vendor = null;

            if (cmbVendorName.Text != string.Empty)
            {
                vendor = vendors.Find(x => x.vendorName.ToLower() == cmbVendorName.Text.ToLower());
                if (vendor != null)
                {
                    cmbVendorCode.Text = vendor.vendorID;
                    gl.idVendor = vendor.id;
                }
                else gl.vendorItemDesc = cmbVendorName.Text;
            }

            if (cmbVendorCode.Text != string.Empty)
            {
                vendor = vendors.Find(x => x.vendorID == cmbVendorCode.Text);
                if (vendor != null)
                {
                    // Writing the found vendor's name back keeps the name and code combos in sync
                    // with each other.
                    cmbVendorName.Text = vendor.vendorName;
                    gl.idVendor = vendor.id;
                }
            }
            if (cmbJournal.Text != string.Empty) gl.idJournal = journals.Find(x => x.journalID == cmbJournal.Text).id;
            // The total comes from the debit total box, and decimal.Parse throws if that box is
            // not numeric.
            gl.totalAmount = decimal.Parse(txtDebitTotalAmount.Text);
            gl.additionalEntryDesc = txtEntryDescription.Text;
            return gl;
        }

		/// <summary>
		/// Syncs the stored details with the grid. Rows with a nonzero id are updated, rows with id
		/// 0 are inserted, and stored rows whose ids no longer appear in the grid are deleted.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveUpdatedRecurringEntryForm()
        {
            GLRecurringEntriesTable recurringEntry = createRecurringEntry();
            glc.updateGLRecurringEntries(recurringEntry);
            List<GLRecurringEntriesDetailsTable> lstRecurringDetails = createRecurringDetailsEntry(recurringEntry.id);
            // The stored details are loaded after createRecurringDetailsEntry has run. Rows that
            // the grid read deleted on the spot are therefore already gone from this list.
            List<GLRecurringEntriesDetailsTable> lstExistingDetailsFromDb = glc.populateGLRecurringEntriesDetails(recurringEntry.id);
            List<GLRecurringEntriesDetailsTable> lstEditedDetails = lstRecurringDetails.FindAll(x => x.id != 0);
            List<GLRecurringEntriesDetailsTable> lstNewlyAddedDetails = lstRecurringDetails.FindAll(x => x.id == 0);

            if (lstEditedDetails.Count > 0 || lstExistingDetailsFromDb.Count > 0)
            {
                // Stored rows whose id is no longer in the grid are removed. This pass runs when
                // an edited row or a stored row exists.
                List<GLRecurringEntriesDetailsTable> lstDeletedDetails = lstExistingDetailsFromDb.Where(x => !lstRecurringDetails.Select(y => y.id).Contains(x.id)).ToList();

                if (lstDeletedDetails.Count > 0)
                {
                    foreach (GLRecurringEntriesDetailsTable g in lstDeletedDetails)
                    {
                        glc.deleteGLRecurringEntriesDetails(g.id);
                    }
                }

                if (lstEditedDetails.Count > 0) glc.updateGLRecurringEntriesDetails(lstEditedDetails);
            }

            if (lstNewlyAddedDetails.Count > 0) glc.saveGLRecurringEntriesDetails(lstNewlyAddedDetails);
        }

		/// <summary>
		/// Matches saveUpdatedRecurringEntryForm, except that it first links the recurring entry to
		/// the newly posted ledger id.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveAndPostUpdatedRecurringEntryForm(long idLedger)
        {
            GLRecurringEntriesTable recurringEntry = createRecurringEntry();
            recurringEntry.idLedger = idLedger;
            glc.updateGLRecurringEntries(recurringEntry);
            List<GLRecurringEntriesDetailsTable> lstRecurringDetails = createRecurringDetailsEntry(recurringEntry.id);
            List<GLRecurringEntriesDetailsTable> lstExistingDetailsFromDb = glc.populateGLRecurringEntriesDetails(recurringEntry.id);
            List<GLRecurringEntriesDetailsTable> lstEditedDetails = lstRecurringDetails.FindAll(x => x.id != 0);
            List<GLRecurringEntriesDetailsTable> lstNewlyAddedDetails = lstRecurringDetails.FindAll(x => x.id == 0);

            if (lstEditedDetails.Count > 0 || lstExistingDetailsFromDb.Count > 0)
            {
                List<GLRecurringEntriesDetailsTable> lstDeletedDetails = lstExistingDetailsFromDb.Where(x => !lstRecurringDetails.Select(y => y.id).Contains(x.id)).ToList();

                if (lstDeletedDetails.Count > 0)
                {
                    foreach (GLRecurringEntriesDetailsTable g in lstDeletedDetails)
                    {
                        glc.deleteGLRecurringEntriesDetails(g.id);
                    }
                }

                if (lstEditedDetails.Count > 0) glc.updateGLRecurringEntriesDetails(lstEditedDetails);
            }

            if (lstNewlyAddedDetails.Count > 0) glc.saveGLRecurringEntriesDetails(lstNewlyAddedDetails);
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void addRows(C1.Win.C1FlexGrid.C1FlexGrid grd, int count)
        {
            // The colour handlers are detached during Rows.Add so that adding rows does not fire
            // them. They are then attached again.
            grd.EnterCell -= gridCellColorBackground_EnterCell;
            grd.LeaveCell -= gridCellColorBackground_LeaveCell;
            grd.Rows.Add(count);
            grd.EnterCell += gridCellColorBackground_EnterCell;
            grd.LeaveCell += gridCellColorBackground_LeaveCell;
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void deleteAllRowsFromGrid(C1.Win.C1FlexGrid.C1FlexGrid grd)
        {
            grd.EnterCell -= gridCellColorBackground_EnterCell;
            grd.LeaveCell -= gridCellColorBackground_LeaveCell;
            // Removes every row except row 0, the header. A grid holding only the header is left
            // as it is.
            if (grd.Rows.Count > 1) grd.Rows.RemoveRange(1, grd.Rows.Count - 1);
            grd.EnterCell += gridCellColorBackground_EnterCell;
            grd.LeaveCell += gridCellColorBackground_LeaveCell;
        }

		[MethodImpl(MethodImplOptions.NoInlining)]
        private void clearGrid()
        {
            deleteAllRowsFromGrid(grdDebit);
            addRows(grdDebit, 1);
            txtDebitTotalAmount.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(376124);
            deleteAllRowsFromGrid(grdCredit);
            addRows(grdCredit, 1);
            txtCreditTotalAmount.Text = eSTtrkpk2xnMmkLUTv.eHJNYN113(376136);
        }

		/// <summary>
		/// Clears the inputs for another new entry. Setting idRecurringEntry to 0 makes the next
		/// save insert rather than update.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void clearFormForNextEntry()
        {
            displayLastCheckAmount();
            dateEditDate.BackColor = System.Drawing.Color.BlanchedAlmond;
            dateEditDate.Focus();
            txtCheckNumber.Text = string.Empty;
            txtEntryDescription.Text = string.Empty;
            cmbVendorCode.Text = string.Empty;
            cmbVendorName.Text = string.Empty;
            cmbJournal.Text = string.Empty;
            idRecurringEntry = 0;
            clearGrid();
        }

		/// <summary>
		/// In new mode a successful post clears the form. In edit mode it closes the form. If the
		/// user cancels at the year-end prompt, it returns with the form left open in both modes.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void SaveAndPostForm()
        {
            long idLedger = 0;

            if (idRecurringEntry == 0)
            {
                // A new ledger entry is posted in both modes. The recurring entry is then either
                // inserted or updated against that ledger id.
                idLedger = saveAndPostNewLedgerEntryForm();
                if (idLedger == 0) return;
                saveAndPostNewRecurringEntryForm(idLedger);
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(376148), eSTtrkpk2xnMmkLUTv.eHJNYN113(376248), MessageBoxButtons.OK, MessageBoxIcon.Information);
                clearFormForNextEntry();
            }
            else
            {
                idLedger = saveAndPostNewLedgerEntryForm();
                if (idLedger == 0) return;
                saveAndPostUpdatedRecurringEntryForm(idLedger);
                MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(376264), eSTtrkpk2xnMmkLUTv.eHJNYN113(376368), MessageBoxButtons.OK, MessageBoxIcon.Information);
                this.Close();
            }
        }

		/// <summary>
		/// Works like SaveAndPostForm, except that in edit mode the form closes even when the user
		/// cancels at the year-end prompt and nothing is saved.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveAndPostForm()
        {
            long idLedger = 0;

            if (idRecurringEntry == 0)
            {
                idLedger = saveAndPostNewLedgerEntryForm();
                if (idLedger != 0)
                {
                    saveAndPostNewRecurringEntryForm(idLedger);
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(376384), eSTtrkpk2xnMmkLUTv.eHJNYN113(376484), MessageBoxButtons.OK, MessageBoxIcon.Information);
                    clearFormForNextEntry();
                }
            }
            else
            {
                idLedger = saveAndPostNewLedgerEntryForm();
                if (idLedger != 0)
                {
                    saveAndPostUpdatedRecurringEntryForm(idLedger);
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(376500), eSTtrkpk2xnMmkLUTv.eHJNYN113(376604), MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                this.Close();
            }
        }

		/// <summary>
		/// Saves the recurring entry without posting a ledger. New entries clear the form for the
		/// next one, and edited entries close the form.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private void saveForm()
        {
            if (idRecurringEntry == 0)
            {
                saveNewRecurringEntryForm();
                clearFormForNextEntry();
            }
            else
            {
                saveUpdatedRecurringEntryForm();
                this.Close();
            }
        }

		/// <summary>
		/// Returns true only when a vendor code is entered and matches no vendor by exact ID. In
		/// that case it shows an error and moves focus back to the code box. An empty code returns
		/// false.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
        private bool isCmbVendorInvalid()
        {
            bool status = false;

            if (cmbVendorCode.Text != "")
            {
                MainVendorTable vendor = vendors.Find(x => x.vendorID == cmbVendorCode.Text);

                if (vendor == null)
                {
                    MessageBox.Show(eSTtrkpk2xnMmkLUTv.eHJNYN113(376620), eSTtrkpk2xnMmkLUTv.eHJNYN113(376768), MessageBoxButtons.OK, MessageBoxIcon.Error);
                    status = true;
                    cmbVendorCode.Focus();
                }
            }

            return status;
        }
    }
}
