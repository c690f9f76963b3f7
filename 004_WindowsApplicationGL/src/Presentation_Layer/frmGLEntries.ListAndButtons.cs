/*
 * Manages the ledger entry list on frmGLEntries: its add, update, delete and print buttons, the
 * grid double-click, and the setup of the search controls. All data access goes through the glc
 * object. Add and update do nothing while a form with the quick credit entry's name is open.
 * Update and delete decide what to do with each ledger row from its ledgerTypeEntries value. The
 * chosen month, year and retain checkbox are written back to the GL setup record after add, after
 * delete, and after update when a row is selected. Printing takes two clicks: btnPrint reveals
 * btnPrintNow, which collects grid rows into GLPrintTable records for the report form.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

using System.Security.Cryptography;
using Microsoft.Win32;


using C1.Win.C1Ribbon;
using C1.C1Preview;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;
using C1.Win.C1Input;

using System.Data.SqlClient;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmGLEntries : C1RibbonForm
    {

        private void frmGLEntries_Load(object sender, EventArgs e)
        {
            // Filling the grid for the chosen period happens in selectedDatesforGrdGLEntries;
            // nothing else runs on load here.
            selectedDatesforGrdGLEntries();
        }//end


        /// <summary>
        /// Saves the current period choice into the GL setup record so the same period can be
        /// offered later. It reloads the record first, so only these three fields are changed and
        /// the rest is written back as loaded.
        /// </summary>
        private void retainDiplayedTimePeriodDefault()
        {

            glSetupTable = glc.populateGLSetup();

            glSetupTable.retainedDisplayedPeriod = chkBoxRetainDisplay.Checked;
            // The month is stored as its combo index, not its text, so the same index must map to
            // the same month whenever the value is read back.
            glSetupTable.retainedMonth = cmbMonths.SelectedIndex.ToString();
            glSetupTable.retainedYear = cmbYears.Text;

            glc.updateGLSetup(glSetupTable);

        }


        public Int64 getMainCheckRegisterId(Int64 idLedger)
        {

            //This is how we retrieve the main check register number
            LedgerTable _ledgerTable = glc.populateLedger(idLedger);


            // Returns whatever idMainCheckRegister the loaded ledger record carries; no check is
            // made here that the ledger exists.
            return _ledgerTable.idMainCheckRegister;

        }




        private void btnQuickCredit_Click(object sender, EventArgs e)
        {


            // The quick credit entry form is looked up by its form name, and only one copy is
            // allowed at a time; the add and update handlers use the same name to refuse work
            // while it is open.
            if (winformOpen("貸方快速輸入") != null)
            {
                MessageBox.Show("請先關閉打開的表格，然後再開啟一個表格。",
                                "表格已開啟", MessageBoxButtons.OK, MessageBoxIcon.Error);

            }
            else
            {
                frmGlCreditQuickEntry winFrmGlEntries = new frmGlCreditQuickEntry();
                // Each child form takes the shared VeltaTec.visualStyle so all windows look the
                // same.
                winFrmGlEntries.VisualStyle = VeltaTec.visualStyle;
                winFrmGlEntries.Show();

            }

        }


        private Form winformOpen(string formName)
        {
            // Application.OpenForms is indexed by each form's Name property and gives null when no
            // open form has that name, which is the test the callers rely on.
            return Application.OpenForms[formName];
        }



        private void btnAdd_Click(object sender, EventArgs e)
        {

            // Adding is blocked while the quick credit entry form is open, and also while
            // glc.glRoaEmpty() reports that the prerequisite records are missing.
            if (winformOpen("貸方快速輸入") != null)
            {
                MessageBox.Show("在開啟新輸入項目之前，請先關閉已開啟的記錄簿快速輸入表格。",
                                "Credit Quick Entry Form Open", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else if (glc.glRoaEmpty())
            {
                MessageBox.Show("Ro AA's必須先建立，然後才能輸入任何帳簿項目。",
                                "需要建立的Ro AA", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {

                // The selected row and top visible row are stored in form fields before the child
                // form opens, so the current grid position is kept.
                Int32 rowSelected = grdGLEntries.RowSel;
                grdGLEntriesRowSelected = rowSelected;
                grdGLEntriesTopRow = grdGLEntries.TopRow;

                // 0 is passed where the update path passes a real ledger id.
                frmAddNewGLEntries winFrmAddNewGLEntries = new frmAddNewGLEntries(0);
                winFrmAddNewGLEntries.VisualStyle = VeltaTec.visualStyle;
                winFrmAddNewGLEntries.Show();

                // The period choice is saved as soon as the add form is shown, not when it closes.
                retainDiplayedTimePeriodDefault();
            }
        }//end btnAdd


        private void btnChange_Click(object sender, EventArgs e)
        {

        }//end


        /// <summary>
        /// Deletes a ledger row, handling the case where it was created together with a recurring
        /// entry. When a recurring entry is linked, it is deleted and saved again after the ledger
        /// is deleted, so the recurring template survives the loss of this one posting.
        /// </summary>
        private void DeleteRecurringEntriesHandler(Int64 idLedger) 
        {
            GLRecurringEntriesTable glRecurringEntry = glc.PopulateGLRecurringEntriesByIdLedger(idLedger);

            List<GLRecurringEntriesDetailsTable> glRecurringEntryDetails = null;
            
            // An id of 0 is taken to mean no recurring entry is linked to this ledger, so only the
            // ledger is deleted.
            if (glRecurringEntry.id != 0)
            {
                // The details are read before the delete, because deleting the recurring entry
                // also removes its details, and these in-memory copies are what get saved back.
                glRecurringEntryDetails = glc.populateGLRecurringEntriesDetails(glRecurringEntry.id);

                // First delete the GLRecurringEntries and its details
                glc.deleteGLRecurringEntries(glRecurringEntry.id);

                // Second delete the LedgerTable entry as this was inserted along with the GLRecurringEntries and its details
                glc.deleteLedger(idLedger);

                // Save the GLRecurringEntries and its details again
                glc.saveGLRecurringEntries(glRecurringEntry);

                // Each detail is pointed at whatever id glRecurringEntry carries after the save,
                // so the details stay attached to the saved header.
                foreach (var glRecurringEntryDetail in glRecurringEntryDetails)
                {
                    glRecurringEntryDetail.idRecurringEntries = glRecurringEntry.id;
                }

                glc.saveGLRecurringEntriesDetails(glRecurringEntryDetails);

                // Check if GLRecurring window is open - 
                // if open then refresh the grid - 
                // we are refreshing the GLRecurring forms because if a delete will occur when Recurring window is open
                // the easiest way and logical in my opinion is for the Recurring window to retrieve the latest data from the database
                if (Application.OpenForms["frmGLRecurringEntries"] != null)
                {
                    (Application.OpenForms["frmGLRecurringEntries"] as frmGLRecurringEntries).populateGrid();
                }

            }
            else
            {

                glc.deleteLedger(idLedger);

            }
        }


        private void btnDelete_Click(object sender, EventArgs e)
        {

            // A row count of 1 means only the header row is left, so there is no entry to delete.
            if (grdGLEntries.Rows.Count == 1)
            {
                MessageBox.Show("此列無法刪除。", "錯誤", MessageBoxButtons.OK,
                       MessageBoxIcon.Error);      
            }
            else
            {
              
              DialogResult dlgRes = MessageBox.Show("真的要刪除該條目嗎？", "永久刪除",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question);
              
                if (dlgRes == DialogResult.Yes)
                {
                   // Every selected row is handled on its own, so one delete can mix refused rows
                   // with deleted ones.
                   foreach (Row row1 in grdGLEntries.Rows.Selected)
                   {

                        // The ID column holds the ledger id; it is matched against the in-memory
                        // ledgers list to get the entry type, not reloaded from the database.
                        Int64 idLedger = Int64.Parse(grdGLEntries[row1.Index, "ID"].ToString());
                       
                        Business_Layer.LedgerTable _ledgerTable = null;
                       
                        _ledgerTable = ledgers.Find(delegate(LedgerTable _ledgers1)
                                       {
                                          return _ledgers1.id == idLedger;
                                       });

                        // Rows whose id is not in the ledgers list are skipped with no message.
                        if (_ledgerTable != null)
                        {

                            // Types 2 and 3 are refused here; the message sends the user to the
                            // check register record the entry came from.
                            if (_ledgerTable.ledgerTypeEntries == 2 || _ledgerTable.ledgerTypeEntries == 3)
                            {
                                MessageBox.Show("不能在WV Tegistry窗口中刪除\n銀行現金GL條目。轉到並刪除或\n在銀行現金(現有)記錄中刪除。",
                                                "必須從MainCheckregister中刪除！", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            }
                            else if (_ledgerTable.ledgerTypeEntries == 4)
                            {
                                 // For type 4 the message depends on whether the entry has a check
                                 // number: an empty one gets the plain payroll message, a
                                 // non-empty one the longer transfer explanation. Neither case
                                 // deletes anything.
                                 if (_ledgerTable.checkNumber == String.Empty)
                                    MessageBox.Show("請轉到工資登記簿並刪除與此相對應的\n記錄簿項與工資登記簿條目。", "必須從工資登記中刪除！", MessageBoxButtons.OK, MessageBoxIcon.Error);
                                else
                                    MessageBox.Show("無法在記錄中刪除此GL條目，因為這是對遣散費條目的遣散費或工資條目轉賬。\n請轉到工資登記簿並刪除與此相對應的Ledger和工資單登記簿條目。", "必須從工資登記中刪除！", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            
                            }
                            // Handler if entry to be deleted is an entry from the Recurring GL entries
                            else if (_ledgerTable.ledgerTypeEntries == 6)
                            {
                                // Type 6 entries come from recurring GL entries, so the handler
                                // keeps the recurring template while removing the ledger row.
                                DeleteRecurringEntriesHandler(_ledgerTable.id);

                                grdGLEntries.Rows.Remove(row1);
                            }                            
                            else
                            {

                                // Any other type deletes the ledger and then the main check
                                // register record it refers to, and removes the row from the grid.
                                glc.deleteLedger(idLedger);
                                glc.deleteMainCheckRegister(_ledgerTable.idMainCheckRegister);
                                
                                grdGLEntries.Rows.Remove(row1);
                            }//end01
                        }
                    }//end for
              
                }//end  if
            }//end

            //Reselect the current cell on flexgrid after the delete operation to 
            // avoid a index out of range error
            this.grdGLEntries.Select(this.grdGLEntries.Row, this.grdGLEntries.Col);
            // This runs even when the user cancels the delete or every row is refused, so the
            // period choice is saved after every delete click.
            retainDiplayedTimePeriodDefault();


        }//end


        /// <summary>
        /// Opens the right view for the selected ledger row; shared by double-click on the grid.
        /// Rows not found in the ledgers list open nothing, but the period choice is still saved.
        /// </summary>
        private void btnUpdateHandler()
        {

            if (winformOpen("貸方快速輸入") != null)
            {
                MessageBox.Show("在開啟新輸入項目之前，關閉Ledger輸入快速\n輸入表單打開之前。", "Credit Quick Entry Form Open", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            { 
                Int32 rowSelected = grdGLEntries.RowSel;
                grdGLEntriesRowSelected = rowSelected;
                grdGLEntriesTopRow = grdGLEntries.TopRow;

                // RowSel is negative when no row is selected, for example on an empty grid, so
                // there is no entry to open.
                if (rowSelected < 0) 
                {
                  MessageBox.Show("請先添加GL而不更新條目。", "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }else
                {
                    Int64 idLedger = Int64.Parse(grdGLEntries[rowSelected, "ID"].ToString());
                     
                    
                    Business_Layer.LedgerTable _ledgerTable = null;
                   
                    _ledgerTable = ledgers.Find(delegate(LedgerTable _ledgers1)
                                        {
                                            return _ledgers1.id == idLedger;
                                        });


                    if (_ledgerTable != null)
                    {

                        // Type 1 is a check entry: it opens frmAddNewGLCheck only if the user
                        // agrees, otherwise nothing opens.
                        if (_ledgerTable.ledgerTypeEntries == 1)
                        {
                            
                            DialogResult dlgResult = MessageBox.Show("這是支票條目。你想在\n" + "GL支票條目視圖？",
                                                    "調用GL支票入口視圖？", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
                            if (dlgResult == DialogResult.Yes)
                            {
                                frmAddNewGLCheck winFrmAddNewGLEntries = new frmAddNewGLCheck(idLedger);
                                winFrmAddNewGLEntries.VisualStyle = VeltaTec.visualStyle;
                                winFrmAddNewGLEntries.Show();
                            }
                        }

                        else if (_ledgerTable.ledgerTypeEntries == 2)
                        {
                            frmAddNewGLEntries winFrmAddNewGLEntries = new frmAddNewGLEntries(idLedger);
                            winFrmAddNewGLEntries.VisualStyle = VeltaTec.visualStyle;
                            winFrmAddNewGLEntries.Show();

                        }
                        else if (_ledgerTable.ledgerTypeEntries == 4)
                        {
                            // Type 4 entries open in a display-only form, matching the delete
                            // handler, which also leaves these rows alone.
                            frmAddNewGLEntryDisplayOnly winFrmAddNewGLEntries = new frmAddNewGLEntryDisplayOnly(idLedger, "工資條目");
                            winFrmAddNewGLEntries.VisualStyle = VeltaTec.visualStyle;
                            winFrmAddNewGLEntries.Show();
                        }

                        else
                        {

                            frmAddNewGLEntries winFrmAddNewGLEntries = new frmAddNewGLEntries(idLedger);
                            winFrmAddNewGLEntries.VisualStyle = VeltaTec.visualStyle;
                            winFrmAddNewGLEntries.Show();
                        }

                    }//end if

                    retainDiplayedTimePeriodDefault();
                
                }//end if

            }//end
        }


        private void grdGLEntries_DoubleClick(object sender, EventArgs e)
        {
            btnUpdateHandler();
        }


        private void btnPrint_Click(object sender, EventArgs e)
        {
            // Only one of the two print buttons is shown at a time: hiding btnPrint and raising
            // btnPrintNow turns the second click into the actual print, and unHideControls shows
            // the print options.
            btnPrint.Visible = false;  //not both buttons can be made visible

            btnPrintNow.BringToFront();
            btnPrintNow.Focus();

            this.unHideControls();
        }//end


        private void chkBoxAllEntries_Click(object sender, EventArgs e)
        {
            // These click handlers make each pair of checkboxes act like radio buttons: the
            // clicked box is forced on and its partner off, so clicking a checked box cannot clear
            // it.
            chkBoxAllEntries.Checked = true;
            chkBoxSelected.Checked = false;
        }


        private void chkBoxSelected_Click(object sender, EventArgs e)
        {
            chkBoxSelected.Checked = true;
            chkBoxAllEntries.Checked = false;
        }


        /// <summary>
        /// Date or check number picks the print sort order that btnPrintNow_Click reads.
        /// </summary>
        private void chkBoxDate_Click(object sender, EventArgs e)
        {
            chkBoxDate.Checked = true;
            chkBoxCheck.Checked = false;

        }


        private void chkBoxCheck_Click(object sender, EventArgs e)
        {
            chkBoxCheck.Checked = true;
            chkBoxDate.Checked = false;

        }


        /// <summary>
        /// Month index 0 means the whole year, so the start is January 1; any other index is used
        /// directly as the month number, for example index 3 gives the first of March.
        /// cmbYears.Text must hold a numeric year, or Int32.Parse throws.
        /// </summary>
        private DateTime getStartDate()
        {
            DateTime date1;

            int month = cmbMonths.SelectedIndex;
            int year = Int32.Parse(cmbYears.Text);

            if (month == 0)
                date1 = new DateTime(year, 1, 1);
            else
                date1 = new DateTime(year, month, 1);


            return date1;


        }


        /// <summary>
        /// Returns the earliest entry date. Sorting a new list and assigning it to the parameter
        /// leaves the caller's list in its own order, which may be by check number. The caller only
        /// calls this with at least one entry.
        /// </summary>
        private DateTime GetStartDateYearALLSelection(List<GLPrintTable> glPrintEntries)
        {
            
            //this is for All dates Year selection
            glPrintEntries = glPrintEntries.OrderBy(entryDate => entryDate.entryDate).ToList();

            DateTime date1;

            date1 = glPrintEntries[0].entryDate.Value;

            return date1;

        }


        private DateTime GetEndDateYearALLSelection(List<GLPrintTable> glPrintEntries)
        {
            //this is for All dates Year selection
            glPrintEntries = glPrintEntries.OrderBy(entryDate => entryDate.entryDate).ToList();

            DateTime date1;

            // After sorting ascending, the last element holds the latest entry date.
            date1 = glPrintEntries[glPrintEntries.Count - 1].entryDate.Value;


            return date1;

        }

        /// <summary>
        /// Mirrors getStartDate: index 0 ends on the last day of December, any other index ends on
        /// that month's last day. DateTime.DaysInMonth handles leap years, so index 2 gives 29 or
        /// 28.
        /// </summary>
        private DateTime getEndDate()
        {
            DateTime date1;

            int month = cmbMonths.SelectedIndex;
            int year = Int32.Parse(cmbYears.Text);

            if (month == 0)
                date1 = new DateTime(year, 12, DateTime.DaysInMonth(year, 12));
            else
                date1 = new DateTime(year, month, DateTime.DaysInMonth(year, month));


            return date1;


        }



        private void btnPrintNow_Click(object sender, EventArgs e)
        {

            List<GLPrintTable> glPrintEntries = new List<GLPrintTable>();
            GLPrintTable glPrintEntry = null;



            if (chkBoxAllEntries.Checked)
            {
                // Row 0 is the grid's header, so the loop starts at 1; the Date and ID cells are
                // cast directly, so they must hold DateTime and Int64 values.
                for (Int32 i = 1; i < grdGLEntries.Rows.Count; i++)
                {
                    glPrintEntry = new GLPrintTable();

                    glPrintEntry.entryDate = (DateTime)grdGLEntries.GetData(i, "Date");
                    glPrintEntry.checkNum = grdGLEntries.GetData(i, "Check").ToString();
                    glPrintEntry.description = grdGLEntries.GetData(i, "Vendor").ToString();
                    glPrintEntry.idLedger = (Int64)grdGLEntries.GetData(i, "ID");

                    glPrintEntries.Add(glPrintEntry);
                }
            }
            else if (chkBoxSelected.Checked)
            {
                foreach (Row rowi in grdGLEntries.Rows.Selected)
                {
                    Int32 i = rowi.Index;

                    glPrintEntry = new GLPrintTable();

                    glPrintEntry.entryDate = (DateTime)grdGLEntries.GetData(i, "Date");
                    glPrintEntry.checkNum = grdGLEntries.GetData(i, "Check").ToString();
                    glPrintEntry.description = grdGLEntries.GetData(i, "Vendor").ToString();
                    glPrintEntry.idLedger = (Int64)grdGLEntries.GetData(i, "ID");

                    glPrintEntries.Add(glPrintEntry);
                }
            }
            
            if (glPrintEntries.Count == 0)
            {
                MessageBox.Show("在要打印的網格上至少需要選擇一行。", "必須選擇要打印的記錄簿項目！", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            else
            {

                // Sorting by check number is a string sort, so "100" comes before "99"; when date
                // is chosen, the list keeps the grid or selection order.
                if (chkBoxCheck.Checked)
                    glPrintEntries = glPrintEntries.OrderBy(checkNum => checkNum.checkNum).ToList();


                // Only the first record carries the report period. With the year set to ALL, the
                // period is taken from the earliest and latest entry dates being printed, not from
                // the combos.
                if (cmbYears.Text == "ALL")
                {
                    glPrintEntries[0].fromDate = GetStartDateYearALLSelection(glPrintEntries);
                    glPrintEntries[0].toDate = GetEndDateYearALLSelection(glPrintEntries);
                }
                else
                {
                    glPrintEntries[0].fromDate = getStartDate();
                    glPrintEntries[0].toDate = getEndDate();
                }



                // The report form's constructor prints the entries and shows the preview itself.
                frmReportGLEntries winFrmReportGLEntries = new frmReportGLEntries(glPrintEntries);

            }

        }



        /* SEARCH CONTROLLERS */
        private void initGLListOptions()
        {
            // Data must be loaded before the controls, because the combo setup binds to the lists
            // that initGLListData fills.
            initGLListData();
            initGLListFormControllers();
        }


        private void initGLListData()
        {
            // Debit and credit lists are fetched by separate calls and kept in separate fields,
            // one for each combo.
            debitCOA = glc.populateChartOfAccounts();
            creditCOA = glc.populateChartOfAccounts();

            debitDepts = glc.populateMainDepartments();
            debitDepts = deptSpecialCase(debitDepts);

            creditDepts = glc.populateMainDepartments();
            creditDepts = deptSpecialCase(creditDepts);

            journals = glc.populateJournal();

            vendors = glc.populateMainVendors();

        }

        /// <summary>
        /// Removes the first department whose name equals the given string and returns the same
        /// list object. If no department matches, FindIndex gives -1 and the list is returned
        /// unchanged; if more than one matches, only the first is removed.
        /// </summary>
        private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
        {

            Int32 itemIndex = departments.FindIndex(delegate(MainDepartmentsTable deptx)
                              {
                                  return deptx.departmentName == "工资账户";
                              });

            if (itemIndex == -1)
            { }
            else
            {
                departments.RemoveAt(itemIndex);
            }



            return departments;

        }


        
        private void initGLListFormControllers()
        {
            // DBNull.Value is used to show the date inputs as empty rather than holding a default
            // date.
            dateStarting.Value = DBNull.Value;
            dateEnding.Value = DBNull.Value;
            initCmbDebitAcctNum();
            initCmbCreditAcctNum();
            initCmbVendorIDCode();
            initCmbDebitDept();
            initCmbCreditDept();
            initCmbJournalNum();
            txtCheckNum.Text = string.Empty;
            txtAmount.Text = string.Empty;
            // Focus goes to the start date last, after every control has been reset.
            initCmbCheckStatus();

            this.dateStarting.Focus();
        }



        /// <summary>
        /// Binds the multi-column department combo to debitDepts. The id, createDate and changeDate
        /// columns are hidden and departmentID is shown as the value. The column names must match
        /// the MainDepartmentsTable properties, or the Splits lookups fail.
        /// </summary>
        private void initCmbDebitDept()
        {
            cmbDebitDept.DataSource = debitDepts;
            cmbDebitDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDebitDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbDebitDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbDebitDept.Splits[0].DisplayColumns["departmentID"].AutoSize();//deptNumber
            cmbDebitDept.Splits[0].DisplayColumns["departmentName"].AutoSize(); //deptName
            cmbDebitDept.ValueMember = "id";
            cmbDebitDept.DisplayMember = "departmentID";
            cmbDebitDept.ColumnHeaders = false;
            cmbDebitDept.ExtendRightColumn = true;
            cmbDebitDept.DropDownWidth = 120;

            // Clearing Text after binding leaves no department preselected, so the search starts
            // with no filter.
            cmbDebitDept.Text = string.Empty;
        }//end


        /// <summary>
        /// Same setup as the debit department combo, but bound to the separately loaded creditDepts
        /// list.
        /// </summary>
        private void initCmbCreditDept()
        {
            cmbCreditDept.DataSource = creditDepts;
            cmbCreditDept.Splits[0].DisplayColumns["id"].Visible = false;
            cmbCreditDept.Splits[0].DisplayColumns["createDate"].Visible = false;
            cmbCreditDept.Splits[0].DisplayColumns["changeDate"].Visible = false;
            cmbCreditDept.Splits[0].DisplayColumns["departmentID"].AutoSize();//deptNumber
            cmbCreditDept.Splits[0].DisplayColumns["departmentName"].AutoSize(); //deptName
            cmbCreditDept.ValueMember = "id";
            cmbCreditDept.DisplayMember = "departmentID";
            cmbCreditDept.ColumnHeaders = false;
            cmbCreditDept.ExtendRightColumn = true;
            cmbCreditDept.DropDownWidth = 120;

            cmbCreditDept.Text = string.Empty;

        }//end


        /// <summary>
        /// Binds the debit account combo to the chart of accounts, hiding its internal columns and
        /// showing the account number. The id is the selected value, and the drop-down width comes
        /// from GetDropDownWidthAccount instead of the fixed 120 used for departments.
        /// </summary>
        private void initCmbDebitAcctNum()
        {
            cmbDebitAcctNum.DataSource = debitCOA;
            cmbDebitAcctNum.Splits[0].DisplayColumns["id"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["idGroup"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountActive"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountType"].Visible = false;
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountNumber"].AutoSize();//acctNumber
            cmbDebitAcctNum.Splits[0].DisplayColumns["accountName"].AutoSize(); //acctTitle
            cmbDebitAcctNum.ValueMember = "id";
            cmbDebitAcctNum.DisplayMember = "accountNumber";
            
            cmbDebitAcctNum.ColumnHeaders = false;
            cmbDebitAcctNum.ExtendRightColumn = true;
            cmbDebitAcctNum.DropDownWidth = GetDropDownWidthAccount(cmbDebitAcctNum);
           
           
            cmbDebitAcctNum.Text = string.Empty;
        }
        /* END SEARCH CONTROLLERS */

    }//end class
}//end namespace
