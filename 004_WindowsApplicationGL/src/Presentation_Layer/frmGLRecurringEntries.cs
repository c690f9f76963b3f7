/*
 * Shows general ledger recurring entries in a flex grid and lets the user add, edit, delete and
 * print them. The constructor runs initGrid, initForm and populateGrid in that order, and they
 * share the vendors list. The fill step reads that list to show a vendor name in place of the
 * entry's own description. Add and Update open frmAddNewGLRecurringEntries, but only while no form
 * of that name is already open. Print first reveals a pair of checkboxes, and then builds
 * GLPrintTable rows from either every grid row or only the selected rows.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using C1.Win.C1Ribbon;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
	public class frmGLRecurringEntries : C1RibbonForm
	{
		/// <summary>
		/// Vendor lookup list from GLController. It stays null until initGrid runs, and
		/// populateGrid reloads it so that the fill step matches idVendor against current data.
		/// </summary>
		private List<MainVendorTable> vendors=null;
		private GLController glc=new GLController();

		private IContainer components=null;
		private C1.Win.C1Input.C1Button btnUpdate;
		private C1.Win.C1Input.C1Button btnDelete;
		private C1.Win.C1Input.C1Button btnClose;
		private C1.Win.C1Input.C1Button btnAdd;
		private C1.Win.C1FlexGrid.C1FlexGrid grdGLRecurringEntries;
		private C1.Win.C1Input.C1CheckBox chkBoxSelected;
		private C1.Win.C1Input.C1CheckBox chkBoxAllEntries;
		private Label lblPrintSelection;
		private C1.Win.C1InputPanel.C1InputPanel inputPanelPrintSelection;
		private C1.Win.C1Input.C1Button btnPrint;
		private C1.Win.C1Input.C1Button btnPrintNow;

		#region Constructors

		public frmGLRecurringEntries()
		{
			//
			// Required for Windows Form Designer support
			//

			InitializeComponent();

			// InitializeComponent must run first because it creates the controls these calls use.
			// initGrid loads vendors before populateGrid fills the grid, and initForm hides the
			// print-selection controls until Print is pressed.
			initGrid();
			initForm();
			populateGrid();
		}

		#endregion

		private void initGrid()
		{
			grdGLRecurringEntries.Renderer = new C1.Win.C1FlexGrid.GridRendererOffice2007Blue { Highlight = System.Drawing.Color.BlanchedAlmond };
			// ListBox mode replaces the designer's Row mode so that several rows can be selected;
			// delete and selected-only printing walk Rows.Selected.
			grdGLRecurringEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox;
			grdGLRecurringEntries.ShowCursor = true;

			vendors = glc.populateMainVendors();
		}

		public void initForm()
		{
			hideControls();
		}

		private void hideControls()
		{
			btnPrintNow.Visible = false;
			inputPanelPrintSelection.Visible = false;
			lblPrintSelection.Visible = false;
			chkBoxAllEntries.Visible = false;
			chkBoxSelected.Visible = false;
		}

		/// <summary>
		/// The label and checkboxes sit inside the input panel's bounds, so BringToFront keeps them
		/// drawn above it once all are visible.
		/// </summary>
		private void unHideControls()
		{
			btnPrintNow.Visible = true;
			inputPanelPrintSelection.Visible = true;
			lblPrintSelection.Visible = true;
			lblPrintSelection.BringToFront();
			chkBoxAllEntries.Visible = true;
			chkBoxAllEntries.BringToFront();
			chkBoxSelected.Visible = true;
			chkBoxSelected.BringToFront();
		}

		/// <summary>
		/// When no entries come back, the grid is left untouched.
		/// </summary>
		public void populateGrid()
		{
			vendors=glc.populateMainVendors();

			List<GLRecurringEntriesTable> glRecurringEntries=glc.populateGLRecurringEntries();

			if(glRecurringEntries.Count>0)
				fillGrdGLRecurringEntries(glRecurringEntries);
		}

		/// <summary>
		/// Row 0 is the fixed header (the designer sets Rows.Count to 1), so data starts at row 1.
		/// </summary>
		private void fillGrdGLRecurringEntries(List<GLRecurringEntriesTable> glRecurringEntries)
		{
			int row=1;
			MainVendorTable vendorTable;
			foreach(GLRecurringEntriesTable glRecurringEntry in glRecurringEntries)
			{
				// A row is added while the entry count is at least the grid row count. For
				// example, 3 entries on a fresh 1-row grid add rows at counts 1, 2 and 3, which
				// leaves a header plus 3 data rows; a grid that already has enough rows is
				// overwritten in place.
				if(glRecurringEntries.Count>=grdGLRecurringEntries.Rows.Count)
					grdGLRecurringEntries.Rows.Add();

				grdGLRecurringEntries[row,"entryDate"]=glRecurringEntry.entryDate;
				grdGLRecurringEntries[row,"checkNumber"]=glRecurringEntry.checkNumber;
				grdGLRecurringEntries[row,"totalAmount"]=glRecurringEntry.totalAmount;
				// If no vendor has the entry's idVendor, the entry's own vendorItemDesc is shown
				// instead.
				vendorTable=vendors.Find(i => i.id==glRecurringEntry.idVendor);
				if(vendorTable==null)
				{
					grdGLRecurringEntries[row,"vendorItemDesc"]=glRecurringEntry.vendorItemDesc;
				}
				else
				{
					grdGLRecurringEntries[row,"vendorItemDesc"]=vendorTable.vendorName;
				}
				// The id cell is the record key that update, delete and print read back from the
				// row.
				grdGLRecurringEntries[row,"id"]=glRecurringEntry.id;

				row=row+1;
			}

			grdGLRecurringEntries.Select(grdGLRecurringEntries.Row,grdGLRecurringEntries.Col);
		}

		/// <summary>
		/// Looks a form up by its Name in Application.OpenForms and returns null when none is open;
		/// Add and Update use this to allow only one edit form at a time.
		/// </summary>
		private Form winformOpen(string formName)
		{
			Form winformIsOpen;

			winformIsOpen=Application.OpenForms[formName];

			return winformIsOpen;
		}


		private void btnCancel_Click(object sender,EventArgs e)
		{
			Close();
		}

		private void btnAdd_Click(object sender,EventArgs e)
		{
			if(winformOpen("frmAddNewGLRecurringEntries")==null)
			{
				// The add form opens only when glRoaEmpty is false; add passes 0 where update
				// passes the selected row's id.
				if(glc.glRoaEmpty())
				{
					MessageBox.Show("Add General Ledger Items to ROA first.","Add General Ledger Recurring Entry",MessageBoxButtons.OK,MessageBoxIcon.Error);
				}
				else
				{
					frmAddNewGLRecurringEntries frmagre=new frmAddNewGLRecurringEntries(0);
					frmagre.VisualStyle=VeltaTec.visualStyle;
					frmagre.Show();
				}
			}
			else
			{
				MessageBox.Show("Add new recurring entry is already open."+Environment.NewLine+
								"Complete the entry and close add window then proceed."+Environment.NewLine,
								"New General Ledger Recurring Entry",MessageBoxButtons.OK,MessageBoxIcon.Error);
			}
		}

		private void btnUpdateHandler()
		{
			if(winformOpen("frmAddNewGLRecurringEntries")==null)
			{
				int selectedRow=grdGLRecurringEntries.RowSel;

				// RowSel is -1 when no row is selected.
				if(selectedRow==-1)
				{
					MessageBox.Show("You must have a line item selected to edit."+Environment.NewLine+
									"Double click the line item you wish to edit.","Edit General Ledger Item",MessageBoxButtons.OK,
						MessageBoxIcon.Error);
				}
				else
				{
					// A count of 1 means only the header row exists, so there is no entry to edit.
					if(grdGLRecurringEntries.Rows.Count==1)
					{
						MessageBox.Show("There are no recurring items to edit.","General Ledger Recurring Files",MessageBoxButtons.OK,
							MessageBoxIcon.Warning);
					}
					else
					{
						// The id is read through ToString and parsed, so the cell must hold a
						// value that parses as a long.
						long tableId=long.Parse(grdGLRecurringEntries[selectedRow,"id"].ToString());

						frmAddNewGLRecurringEntries fagre=new frmAddNewGLRecurringEntries(tableId);
						fagre.VisualStyle=VeltaTec.visualStyle;
						fagre.Show();
					}
				}
			}
			else
			{
				MessageBox.Show("Add new inventory item is already open."+Environment.NewLine+
								"Complete the add new item and close add window then proceed with update.","Update General Ledger Items",
					MessageBoxButtons.OK,MessageBoxIcon.Error);
			}
		}

		private void btnDelete_Click(object sender,EventArgs e)
		{
			// A grid holding only the header row shows guidance instead of deleting.
			if(grdGLRecurringEntries.Rows.Count==1)
			{
				MessageBox.Show("All recurring entries are automatically created for"+Environment.NewLine+
								"each general ledger account as they are added to the ledger."+Environment.NewLine+
								"Attempt to delete an entry on the Chart of Accounts.","Delete Recurring Entry",MessageBoxButtons.OK,
					MessageBoxIcon.Error);
			}
			else
			{
				DialogResult result=MessageBox.Show("This will permanently delete selected recurring entry(s)."+Environment.NewLine+
													"Are you sure?","Delete Recurring Entry",MessageBoxButtons.YesNo,
					MessageBoxIcon.Question);

				if(result==DialogResult.Yes)
				{
					// Each selected row is deleted from storage by its id before it is removed
					// from the grid.
					foreach(C1.Win.C1FlexGrid.Row r in grdGLRecurringEntries.Rows.Selected)
					{
						int index=r.Index;

						long tableId=long.Parse(grdGLRecurringEntries[index,"id"].ToString());

						glc.deleteGLRecurringEntries(tableId);

						grdGLRecurringEntries.Rows.Remove(r);
					}
				}

				grdGLRecurringEntries.Select(grdGLRecurringEntries.Row,grdGLRecurringEntries.Col);
			}
		}

		/// <summary>
		/// These two handlers make the checkboxes act as a pair: clicking one checks it and clears
		/// the other, and clicking an already checked box leaves it checked.
		/// </summary>
		private void chkBoxAllEntries_Click(object sender,EventArgs e)
		{
			chkBoxAllEntries.Checked=true;
			chkBoxSelected.Checked=false;
		}

		private void chkBoxSelected_Click(object sender,EventArgs e)
		{
			chkBoxSelected.Checked=true;
			chkBoxAllEntries.Checked=false;
		}

		private void btnPrint_Click(object sender,EventArgs e)
		{
			// btnPrintNow has the same location as btnPrint, so hiding one and raising the other
			// swaps the button in place.
			btnPrint.Visible=false;
			btnPrintNow.BringToFront();
			btnPrintNow.Focus();

			unHideControls();
		}

		private void btnPrintNow_Click(object sender,EventArgs e)
		{
			List<GLPrintTable> glPrints=new List<GLPrintTable>();
			GLPrintTable glPrint=null;

			//determines which data to print out and send to report
			if(chkBoxAllEntries.Checked)
			{
				// Starts at 1 to skip the header row. The casts assume the cells hold the DateTime
				// and long values written by the fill step.
				for(int i=1; i<grdGLRecurringEntries.Rows.Count; i++)
				{
					glPrint=new GLPrintTable();

					glPrint.entryDate=(DateTime?)grdGLRecurringEntries.GetData(i,"entryDate");
					glPrint.checkNum=grdGLRecurringEntries.GetData(i,"checkNumber").ToString();
					glPrint.description=grdGLRecurringEntries.GetData(i,"vendorItemDesc").ToString();
					glPrint.idLedger=(long)grdGLRecurringEntries.GetData(i,"id");

					glPrints.Add(glPrint);
				}
			}
			else if(chkBoxSelected.Checked)
			{
				foreach(C1.Win.C1FlexGrid.Row r in grdGLRecurringEntries.Rows.Selected)
				{
					int index=r.Index;

					glPrint=new GLPrintTable();

					glPrint.entryDate=(DateTime?)grdGLRecurringEntries.GetData(index,"entryDate");
					glPrint.checkNum=grdGLRecurringEntries.GetData(index,"checkNumber").ToString();
					glPrint.description=grdGLRecurringEntries.GetData(index,"vendorItemDesc").ToString();
					glPrint.idLedger=(long)grdGLRecurringEntries.GetData(index,"id");

					glPrints.Add(glPrint);
				}
			}

			// The list is empty when the grid has no data rows, or when Selected is chosen with
			// nothing selected.
			if(glPrints.Count==0)
			{
				MessageBox.Show("The grid is empty no information to report on."+Environment.NewLine+
								"Please close the form and fill the grid.","Generate Report",MessageBoxButtons.OK,
					MessageBoxIcon.Exclamation);
			}
			else
			{
				// The collected rows go to the frmReportGLRecurringEntries constructor.
				Form form=new frmReportGLRecurringEntries(glPrints);
			}
		}

		private void btnUpdate_Click(object sender,EventArgs e)
		{
			// The Update button and a double-click on the grid share one handler.
			btnUpdateHandler();
		}

		private void grdGLRecurringEntries_DoubleClick(object sender,EventArgs e)
		{
			btnUpdateHandler();
		}

		/// <summary>
		/// Finds an open form named frmGLRecurringEntries and calls Close on it; this runs from the
		/// FormClosing handler.
		/// </summary>
		private void formClosed()
		{
			Form frmGLRecurringEntriesIsOpen;

			frmGLRecurringEntriesIsOpen=Application.OpenForms["frmGLRecurringEntries"];
			if(frmGLRecurringEntriesIsOpen!=null)
				frmGLRecurringEntriesIsOpen.Close();
		}

		private void frmGLRecurringEntries_FormClosing(object sender,FormClosingEventArgs e)
		{
			formClosed();
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(disposing&&(components!=null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(WindowsApplication_GL.Presentation_Layer.frmGLRecurringEntries));
			this.btnUpdate = new C1.Win.C1Input.C1Button();
			this.btnDelete = new C1.Win.C1Input.C1Button();
			this.btnClose = new C1.Win.C1Input.C1Button();
			this.btnAdd = new C1.Win.C1Input.C1Button();
			this.grdGLRecurringEntries = new C1.Win.C1FlexGrid.C1FlexGrid();
			this.chkBoxSelected = new C1.Win.C1Input.C1CheckBox();
			this.chkBoxAllEntries = new C1.Win.C1Input.C1CheckBox();
			this.lblPrintSelection = new System.Windows.Forms.Label();
			this.inputPanelPrintSelection = new C1.Win.C1InputPanel.C1InputPanel();
			this.btnPrint = new C1.Win.C1Input.C1Button();
			this.btnPrintNow = new C1.Win.C1Input.C1Button();
			((System.ComponentModel.ISupportInitialize)(this.grdGLRecurringEntries)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).BeginInit();
			this.SuspendLayout();
			// 
			// btnUpdate
			// 
			this.btnUpdate.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnUpdate.Location = new System.Drawing.Point(656, 61);
			this.btnUpdate.Name = "btnUpdate";
			this.btnUpdate.Size = new System.Drawing.Size(110, 35);
			this.btnUpdate.TabIndex = 39;
			this.btnUpdate.Text = "&Update";
			this.btnUpdate.UseVisualStyleBackColor = true;
			this.btnUpdate.Click += new System.EventHandler(this.btnUpdate_Click);
			// 
			// btnDelete
			// 
			this.btnDelete.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnDelete.Location = new System.Drawing.Point(656, 102);
			this.btnDelete.Name = "btnDelete";
			this.btnDelete.Size = new System.Drawing.Size(110, 35);
			this.btnDelete.TabIndex = 40;
			this.btnDelete.Text = "Delete";
			this.btnDelete.UseVisualStyleBackColor = true;
			this.btnDelete.Click += new System.EventHandler(this.btnDelete_Click);
			// 
			// btnClose
			// 
			this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnClose.Location = new System.Drawing.Point(656, 141);
			this.btnClose.Name = "btnClose";
			this.btnClose.Size = new System.Drawing.Size(110, 35);
			this.btnClose.TabIndex = 41;
			this.btnClose.Text = "Close";
			this.btnClose.UseVisualStyleBackColor = true;
			this.btnClose.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnAdd
			// 
			this.btnAdd.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnAdd.Location = new System.Drawing.Point(656, 20);
			this.btnAdd.Margin = new System.Windows.Forms.Padding(2);
			this.btnAdd.Name = "btnAdd";
			this.btnAdd.Size = new System.Drawing.Size(110, 35);
			this.btnAdd.TabIndex = 38;
			this.btnAdd.Text = "Add";
			this.btnAdd.UseVisualStyleBackColor = true;
			this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
			// 
			// grdGLRecurringEntries
			// 
			this.grdGLRecurringEntries.AllowDelete = true;
			this.grdGLRecurringEntries.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None;
			this.grdGLRecurringEntries.AllowEditing = false;
			this.grdGLRecurringEntries.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None;
			this.grdGLRecurringEntries.AutoGenerateColumns = false;
			this.grdGLRecurringEntries.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
			this.grdGLRecurringEntries.ColumnInfo = resources.GetString("grdGLRecurringEntries.ColumnInfo");
			this.grdGLRecurringEntries.ExtendLastCol = true;
			this.grdGLRecurringEntries.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None;
			this.grdGLRecurringEntries.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.grdGLRecurringEntries.Location = new System.Drawing.Point(23, 21);
			this.grdGLRecurringEntries.Name = "grdGLRecurringEntries";
			this.grdGLRecurringEntries.Rows.Count = 1;
			this.grdGLRecurringEntries.Rows.DefaultSize = 20;
			this.grdGLRecurringEntries.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.grdGLRecurringEntries.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row;
			this.grdGLRecurringEntries.ShowCursor = true;
			this.grdGLRecurringEntries.Size = new System.Drawing.Size(621, 389);
			this.grdGLRecurringEntries.StyleInfo = resources.GetString("grdGLRecurringEntries.StyleInfo");
			this.grdGLRecurringEntries.TabIndex = 37;
			this.grdGLRecurringEntries.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue;
			this.grdGLRecurringEntries.DoubleClick += new System.EventHandler(this.grdGLRecurringEntries_DoubleClick);
			// 
			// chkBoxSelected
			// 
			this.chkBoxSelected.AutoSize = true;
			this.chkBoxSelected.BackColor = System.Drawing.Color.Transparent;
			this.chkBoxSelected.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.chkBoxSelected.Font = new System.Drawing.Font(
				"Microsoft Sans Serif",
				9F,
				System.Drawing.FontStyle.Regular,
				System.Drawing.GraphicsUnit.Point,
				((byte)(0)));
			this.chkBoxSelected.ForeColor = System.Drawing.Color.FromArgb(
				((int)(((byte)(27)))),
				((int)(((byte)(63)))),
				((int)(((byte)(139)))));
			this.chkBoxSelected.Location = new System.Drawing.Point(669, 264);
			this.chkBoxSelected.Name = "chkBoxSelected";
			this.chkBoxSelected.Padding = new System.Windows.Forms.Padding(1);
			this.chkBoxSelected.Size = new System.Drawing.Size(76, 21);
			this.chkBoxSelected.TabIndex = 149;
			this.chkBoxSelected.Text = "Selected";
			this.chkBoxSelected.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.chkBoxSelected.UseVisualStyleBackColor = false;
			this.chkBoxSelected.Value = null;
			this.chkBoxSelected.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.chkBoxSelected.Click += new System.EventHandler(this.chkBoxSelected_Click);
			// 
			// chkBoxAllEntries
			// 
			this.chkBoxAllEntries.AutoSize = true;
			this.chkBoxAllEntries.BackColor = System.Drawing.Color.Transparent;
			this.chkBoxAllEntries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.chkBoxAllEntries.Checked = true;
			this.chkBoxAllEntries.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkBoxAllEntries.Font = new System.Drawing.Font(
				"Microsoft Sans Serif",
				9F,
				System.Drawing.FontStyle.Regular,
				System.Drawing.GraphicsUnit.Point,
				((byte)(0)));
			this.chkBoxAllEntries.ForeColor = System.Drawing.Color.FromArgb(
				((int)(((byte)(27)))),
				((int)(((byte)(63)))),
				((int)(((byte)(139)))));
			this.chkBoxAllEntries.Location = new System.Drawing.Point(669, 239);
			this.chkBoxAllEntries.Name = "chkBoxAllEntries";
			this.chkBoxAllEntries.Padding = new System.Windows.Forms.Padding(1);
			this.chkBoxAllEntries.Size = new System.Drawing.Size(82, 21);
			this.chkBoxAllEntries.TabIndex = 148;
			this.chkBoxAllEntries.Text = "All Entries";
			this.chkBoxAllEntries.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.chkBoxAllEntries.UseVisualStyleBackColor = false;
			this.chkBoxAllEntries.Value = true;
			this.chkBoxAllEntries.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.chkBoxAllEntries.Click += new System.EventHandler(this.chkBoxAllEntries_Click);
			// 
			// lblPrintSelection
			// 
			this.lblPrintSelection.AutoSize = true;
			this.lblPrintSelection.BackColor = System.Drawing.Color.Transparent;
			this.lblPrintSelection.Font = new System.Drawing.Font(
				"Microsoft Sans Serif",
				9F,
				System.Drawing.FontStyle.Regular,
				System.Drawing.GraphicsUnit.Point,
				((byte)(0)));
			this.lblPrintSelection.ForeColor = System.Drawing.Color.FromArgb(
				((int)(((byte)(27)))),
				((int)(((byte)(63)))),
				((int)(((byte)(139)))));
			this.lblPrintSelection.Location = new System.Drawing.Point(665, 222);
			this.lblPrintSelection.Name = "lblPrintSelection";
			this.lblPrintSelection.Size = new System.Drawing.Size(86, 15);
			this.lblPrintSelection.TabIndex = 150;
			this.lblPrintSelection.Text = "Print Selection";
			// 
			// inputPanelPrintSelection
			// 
			this.inputPanelPrintSelection.BackColor = System.Drawing.Color.Transparent;
			this.inputPanelPrintSelection.BorderColor = System.Drawing.Color.Gainsboro;
			this.inputPanelPrintSelection.BorderThickness = 1;
			this.inputPanelPrintSelection.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.inputPanelPrintSelection.Location = new System.Drawing.Point(659, 232);
			this.inputPanelPrintSelection.Name = "inputPanelPrintSelection";
			this.inputPanelPrintSelection.Size = new System.Drawing.Size(110, 64);
			this.inputPanelPrintSelection.TabIndex = 147;
			this.inputPanelPrintSelection.TabStop = false;
			this.inputPanelPrintSelection.VisualStyle = C1.Win.C1InputPanel.VisualStyle.Office2007Blue;
			// 
			// btnPrint
			// 
			this.btnPrint.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnPrint.Location = new System.Drawing.Point(656, 182);
			this.btnPrint.Name = "btnPrint";
			this.btnPrint.Size = new System.Drawing.Size(110, 35);
			this.btnPrint.TabIndex = 146;
			this.btnPrint.Text = "&Print...";
			this.btnPrint.UseVisualStyleBackColor = true;
			this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
			// 
			// btnPrintNow
			// 
			this.btnPrintNow.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F);
			this.btnPrintNow.Location = new System.Drawing.Point(656, 182);
			this.btnPrintNow.Name = "btnPrintNow";
			this.btnPrintNow.Size = new System.Drawing.Size(110, 35);
			this.btnPrintNow.TabIndex = 151;
			this.btnPrintNow.Text = "Print &Now";
			this.btnPrintNow.UseVisualStyleBackColor = true;
			this.btnPrintNow.Click += new System.EventHandler(this.btnPrintNow_Click);
			// 
			// frmGLRecurringEntries
			// 
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.ClientSize = new System.Drawing.Size(782, 443);
			this.Controls.Add(this.chkBoxSelected);
			this.Controls.Add(this.chkBoxAllEntries);
			this.Controls.Add(this.lblPrintSelection);
			this.Controls.Add(this.inputPanelPrintSelection);
			this.Controls.Add(this.btnPrint);
			this.Controls.Add(this.btnUpdate);
			this.Controls.Add(this.btnDelete);
			this.Controls.Add(this.btnClose);
			this.Controls.Add(this.btnAdd);
			this.Controls.Add(this.grdGLRecurringEntries);
			this.Controls.Add(this.btnPrintNow);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmGLRecurringEntries";
			this.ShowIcon = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "General Ledger Recurring Entries";
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmGLRecurringEntries_FormClosing);
			((System.ComponentModel.ISupportInitialize)(this.grdGLRecurringEntries)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelPrintSelection)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();

		}
		#endregion
	}
}
