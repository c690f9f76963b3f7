/*
 * Lets the user pick an as-of date and, optionally, a department. It shows the current balance of
 * the account-type-8 inventory account for that scope, then posts a two-line ledger adjustment
 * that brings the balance to an entered ending amount. The constructor loads departments and GL
 * master rows once. Date, department and Enter-key events call initCmbForInventoryAccount and then
 * setInventoryCurrentBalance, which adds the year's cached opening balance to the GL inventory
 * entries from the first day of that year up to the as-of date. btnOk_Click repeats that refresh,
 * then both save methods derive the adjustment from txtCurrentBalance minus txtSetEndingBalance.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;

using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
	public class frmSetInventoryNew : C1.Win.C1Ribbon.C1RibbonForm
	{
		#region Variables Declaration
		/// <summary>
		/// Departments without any "ZZZ" entry. After initCmbDept it also holds the placeholder row
		/// at index 0, so that row's ID passes deptEntryFound.
		/// </summary>
		private List<MainDepartmentsTable> depts = null;
		private GLController glc = new GLController();
		/// <summary>
		/// Loaded once in the constructor. Opening balances are read from this cache, so they are
		/// not refreshed while the form stays open.
		/// </summary>
		private List<GLMasterTable> masterEntries = null;
		#endregion

		#region Constructor
		/// <summary>
		/// InitData must run before initFormControllers, which reads depts to decide whether the
		/// department combo is usable.
		/// </summary>
		public frmSetInventoryNew()
		{
			InitializeComponent();
			InitData();
			initFormControllers();
		}
		#endregion

		#region Initialize Data
		private void InitData()
		{
			depts = glc.populateMainDepartments();
			depts = deptSpecialCase(depts);
			masterEntries = glc.populateGLMaster();
		}
		#endregion

		#region Initialize Controllers
		private void initFormControllers()
		{
			dateAsOfDate.Value = DBNull.Value;
			disableControllers();
			// With no departments the combo is left unbound, and validateInput then skips the
			// department check entirely.
			if (depts.Count == 0)
			{
				cmbDept.Enabled = false;
			}
			else
			{
				initCmbDept();
			}
			txtSetEndingBalance.Text = string.Empty;
		}

		private void initCmbDept()
		{
			// Fetches the departments again and inserts a placeholder row. That row's departmentID
			// is what the combo displays, because DisplayMember is departmentID.
			depts = glc.populateMainDepartments();
			depts = deptSpecialCase(depts);
			MainDepartmentsTable dept = new MainDepartmentsTable();
			dept.departmentID = "(Consolidated Items)";
			dept.departmentName = "*** ALL ***";
			depts.Insert(0, dept);
			cmbDept.DataSource = depts;
			cmbDept.Splits[0].DisplayColumns["departmentName"].Visible = false;
			cmbDept.Splits[0].DisplayColumns["departmentID"].Style.HorizontalAlignment = C1.Win.C1List.AlignHorzEnum.General;
			cmbDept.ValueMember = "departmentID";
			cmbDept.DisplayMember = "departmentID";
			cmbDept.ColumnHeaders = false;
			cmbDept.ExtendRightColumn = true;
			// The combined column widths size the drop-down. Column 2 is measured even though it
			// is hidden.
			int width1 = getDropDownWidthCol1(cmbDept, "departmentID");
			int width2 = getDropDownWidthCol2(cmbDept, "departmentName");
			cmbDept.Splits[0].DisplayColumns["departmentID"].Width = width1;
			cmbDept.Splits[0].DisplayColumns["departmentName"].Width = width2;
			cmbDept.DropDownWidth = width1 + width2;
			cmbDept.SelectedIndex = 0;
		}

		private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
		{
			// Removes only the first entry whose ID is "ZZZ". The passed list itself is changed
			// and returned.
			int index = departments.FindIndex(i => i.departmentID.Equals("ZZZ"));
			if (index != -1) departments.RemoveAt(index);
			return departments;
		}

		/// <summary>
		/// This gets the width of the first drop down column in cmbDept.
		/// </summary>
		public int getDropDownWidthCol1(C1.Win.C1List.C1Combo cmb, string colName)
		{
			string itemText = string.Empty;
			// 20 px is the minimum. Each row's text in colName is measured with the combo font and
			// the widest wins, e.g. rows measuring 35 and 60 px give 60.
			int width = 20;
			for (int i = 0; i < cmb.ListCount; i++)
			{
				string itemDisplayText = cmb.GetItemText(i, colName);
				int currentWidth = TextRenderer.MeasureText(itemDisplayText, cmb.Font).Width;
				if (currentWidth > width)
				{
					width = currentWidth;
				}
			}
			return width;
		}

		/// <summary>
		/// This gets the width of the second drop down column in cmbDept, including the vertical scroll bar.
		/// </summary>
		public int getDropDownWidthCol2(C1.Win.C1List.C1Combo cmb, string colName)
		{
			string itemText = string.Empty;
			int width = 20;
			for (int i = 0; i < cmb.ListCount; i++)
			{
				string itemDisplayText = cmb.GetItemText(i, colName);
				int currentWidth = TextRenderer.MeasureText(itemDisplayText, cmb.Font).Width;
				if (currentWidth > width)
				{
					width = currentWidth;
				}
			}
			// Adds the system vertical scroll bar width because this is the right-hand column,
			// next to where the list's scroll bar appears.
			return width + SystemInformation.VerticalScrollBarWidth;
		}

		private bool initCmbForInventoryAccount()
		{
			int acctType = 8; // Inventory
			ChartOfAccountsTable acctInfo = glc.populateCOAbyAcctType(acctType);
			// An id of 0 means no chart-of-accounts row of that type came back.
			if (acctInfo.id != 0)
			{
				enableControllers();
				cmbForInventoryAccount.Text = acctInfo.accountNumber.ToString();
			}
			else
			{
				MessageBox.Show("The page on your screen\nto specify the account information\nfor which the ending inventory amount\nneeds to be set,\ncannot be proceeded with,\nbecause no data was found \nfor 'Local Merchandise Inventory' account type.\nPlease revise Chart of Accounts.",
					"GENEVA Message",
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);
				dateAsOfDate.SelectAll();
				// Nothing in this class sets btnOk back to enabled, so it stays disabled for the
				// rest of the form's life.
				btnOk.Enabled = false;
				return false;
			}
			return true;
		}
		#endregion

		#region Disable/Enable Controllers
		private void disableControllers()
		{
			cmbForInventoryAccount.Enabled = false;
			txtCurrentBalance.Enabled = false;
			txtSetEndingBalance.Enabled = false;
		}

		private void enableControllers()
		{
			// Only the ending-balance box is turned on. The account combo and current-balance box
			// stay read-only.
			txtSetEndingBalance.Enabled = true; //setEndingBalance
		}
		#endregion

		#region Color Background Events
		private void colorBackground_Enter(object sender, EventArgs e)
		{
			// Highlights the focused input. C1Combo needs EditorBackColor rather than BackColor to
			// colour its text area.
			if (sender is C1.Win.C1Input.C1DateEdit)
			{
				((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
			}
			else if (sender is C1.Win.C1Input.C1TextBox)
			{
				((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.BlanchedAlmond;
			}
			else if (sender is C1.Win.C1List.C1Combo)
			{
				((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.BlanchedAlmond;
			}
		}

		private void colorBackground_Leave(object sender, EventArgs e)
		{
			if (sender is C1.Win.C1Input.C1DateEdit)
			{
				((C1.Win.C1Input.C1DateEdit)sender).BackColor = System.Drawing.Color.White;
			}
			else if (sender is C1.Win.C1Input.C1TextBox)
			{
				((C1.Win.C1Input.C1TextBox)sender).BackColor = System.Drawing.Color.White;
			}
			else if (sender is C1.Win.C1List.C1Combo)
			{
				((C1.Win.C1List.C1Combo)sender).EditorBackColor = System.Drawing.Color.White;
			}
		}
		#endregion

		#region Button Events
		private void btnCancel_Click(object sender, EventArgs e)
		{
			Close();
		}
		#endregion

		#region DateAsOf Events
		private void dateAsOfDate_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Character 13 is Enter. Marking it handled stops the control from also processing the
			// key.
			if (e.KeyChar == (char)13)
			{
				e.Handled = true;
				enableControllers();
				if (initCmbForInventoryAccount())
				{
					setInventoryCurrentBalance();
					txtSetEndingBalance.Focus();
				}
			}
		}

		private void dateAsOfDate_DropDownClosed(object sender, C1.Win.C1Input.DropDownClosedEventArgs e)
		{
			enableControllers();
			// Resets the department choice to the placeholder row whenever a new date is picked
			// from the calendar.
			if (depts.Count > 0) cmbDept.SelectedIndex = 0;
			if (initCmbForInventoryAccount())
			{
				setInventoryCurrentBalance();
				txtSetEndingBalance.Focus();
			}
		}

		private bool isDateExpired()
		{
			AlneRel u = new AlneRel();
			// The cast needs a real DateTime in Value. btnOk_Click checks for empty date text
			// before calling this.
			if (u.checkExpirationDate(((DateTime)dateAsOfDate.Value).Year))
			{
				MessageBox.Show("This transaction has expired." +
								"\nYou cannot save data for this year.",
					"GENEVA Warning",
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);
				dateAsOfDate.Focus();
				return true;
			}
			return false;
		}

		public bool isDateBefore()
		{
			AlneRel u = new AlneRel();
			if (u.isDateBefore(((DateTime)dateAsOfDate.Value).Year))
			{
				DialogResult result = MessageBox.Show("Are you sure you want to save " +
									"your data for this year?",
									"GENEVA Confirmation",
									MessageBoxButtons.YesNo,
									MessageBoxIcon.Information);
				// Yes lets the save continue (false). No returns true, which aborts btnOk_Click.
				if (result == DialogResult.Yes)
				{
					return false;
				}
				else
				{
					dateAsOfDate.Focus();
					return true;
				}
			}
			return false;
		}
		#endregion

		#region Validate Input
		private bool validateInput()
		{
			if (depts.Count > 0)
			{
				// Empty combo text is accepted as valid.
				if (!deptEntryFound(cmbDept.Text))
				{
					MessageBox.Show("Please select a valid department.",
						"GENEVA Verification",
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);
					cmbDept.Focus();
					return false;
				}
			}
			return true;
		}
		#endregion

		#region GL Entries with Cmb Dept Events and Retrieving Data
		private decimal getGLEntriesTotalAmounts(float accountNumber, long idDept)
		{
			decimal sum = 0;
			ReportOptions options = new ReportOptions();
			// The query covers the first day of the as-of year through the as-of date, for exactly
			// one account number.
			options.startDate = new DateTime(((DateTime)dateAsOfDate.Value).Year, 1, 1);
			options.endDate = Convert.ToDateTime(dateAsOfDate.Value);
			options.startAccountNumber = accountNumber;
			options.endAccountNumber = accountNumber;
			List<InventoryTable> invEntries = glc.populateInventoryEntries(options);
			// 0 keeps every entry, -1 keeps entries with idDept 0, and any other value filters by
			// that department.
			if (idDept == 0) // All (Consolidated Items)
			{
				// nothing to do
			}
			else if (idDept == -1) // Items with No Departments
			{
				invEntries = invEntries.FindAll(i => i.idDept == 0);
			}
			else
			{
				// Process entries with selected valid department only
				MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
				// If the combo text matches no department, the filter is skipped and all entries
				// stay in the sum.
				if (dept != null)
				{
					invEntries = invEntries.FindAll(i => i.idDept == idDept);
				}
			}
			// Each kept entry contributes debitAmount plus creditAmount, and an empty list gives
			// 0.
			sum = invEntries.Sum(i => i.debitAmount + i.creditAmount);
			return sum;
		}

		private decimal GetOpeningBalancesFromMaster(long idCoa, int year, long idDept)
		{
			GLMasterTable result = null;
			decimal sum = 0;
			// Same three scopes as getGLEntriesTotalAmounts: 0 sums all departments, -1 sums only
			// rows with idDepartment 0.
			if (idDept == 0) // All (Consolidated Items)
				sum = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
			else if (idDept == -1) // Items with No Departments
			{
				sum = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0).Sum(i => i.openingBalance);
			}
			else
			{
				// Process entries with selected valid department only
				result = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept);
				// Only the first matching master row is used. When none matches, the opening
				// balance is 0.
				if (result != null) sum = result.openingBalance;
			}
			return sum;
		}

		private void setInventoryCurrentBalance()
		{
			decimal masterBal = 0;
			decimal glEntriesBal = 0;
			long idDept = 0;

			
			// Returns without touching txtCurrentBalance when no date is entered, so it keeps its
			// previous text.
			if (dateAsOfDate.Text == string.Empty) return;

			int acctType = 8; // Inventory
			ChartOfAccountsTable invertoryCoa = glc.populateCOAbyAcctType(acctType);

			// Rewrites Value from the typed text so the later casts to DateTime see the date the
			// user typed.
			dateAsOfDate.Value = Convert.ToDateTime(dateAsOfDate.Text);
			// Empty text maps to scope 0 and "*** ALL ***" maps to -1. Any other text is looked up
			// by departmentID.
			if (cmbDept.Text.Equals(string.Empty)) // All
			{
				idDept = 0;
				masterBal = GetOpeningBalancesFromMaster(invertoryCoa.id, ((DateTime)dateAsOfDate.Value).Year, idDept);
			}
			else if (cmbDept.Text.Equals("*** ALL ***")) // Items with No Departments
			{
				idDept = -1;
				masterBal = GetOpeningBalancesFromMaster(invertoryCoa.id, ((DateTime)dateAsOfDate.Value).Year, idDept);
			}
			else // Selected valid dept only
			{
				MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
				// When no department matches, idDept stays 0 and masterBal stays 0, yet the GL
				// query below still runs with scope 0 and sums every entry.
				if (dept != null)
				{
					idDept = dept.id;
					masterBal = GetOpeningBalancesFromMaster(invertoryCoa.id, ((DateTime)dateAsOfDate.Value).Year, idDept);
				}
			}

			glEntriesBal = getGLEntriesTotalAmounts(invertoryCoa.accountNumber, idDept);
			// Formats with thousands separators and two decimals, e.g. 1234.5 becomes "1,234.50".
			txtCurrentBalance.Text = (masterBal + glEntriesBal).ToString("#,##0.00");
		}
		#endregion

		#region Set Data To Ledger And Ledger Details
		private decimal setGLEntryAmount()
		{
			// The net result is current minus ending, e.g. current "1,500.00" and ending 1200 give
			// 300. Both boxes must hold parseable numbers.
			decimal initValue = -1 * decimal.Parse(txtCurrentBalance.Text);
			decimal glEntryAmount = decimal.MinusOne * initValue -
									decimal.Parse(txtSetEndingBalance.Text);
			return glEntryAmount;
		}

		private LedgerTable saveInventoryToLedger()
		{
			LedgerTable ledger = new LedgerTable();
			ledger.entryDate = Convert.ToDateTime(dateAsOfDate.Value);
			ledger.vendorItemDesc = "Adjust Ending Inventory w/GENEVA";
			// The ledger header stores the adjustment's magnitude. Its direction is carried only
			// by the detail lines.
			ledger.totalAmount = Math.Abs(setGLEntryAmount());
			glc.saveLedger(ledger);
			return ledger;
		}

		private void saveInventoryToLedgerDetails(long idLedger, long idInventory, long idEndingInventory, long idDept)
		{
			List<LedgerDetailsTable> ldList = new List<LedgerDetailsTable>();
			LedgerDetailsTable objLD = null;
			decimal entryAmount = 0;
			// The adjustment is recomputed from the text boxes, so they must not change between
			// the header and detail saves.
			entryAmount = setGLEntryAmount();

			// Debit
			objLD = new LedgerDetailsTable();
			objLD.amount = Math.Abs(entryAmount);
			objLD.credit = false;
			objLD.idDepartment = idDept;
			objLD.idLedger = idLedger;
			// A positive amount (ending below current) debits idEndingInventory and credits
			// idInventory. Zero or negative reverses the two, e.g. -300 debits idInventory by 300.
			if (entryAmount > decimal.Zero) objLD.idAccount = idEndingInventory; //Amount Considered to post in Updated Inventory
			else objLD.idAccount = idInventory; //Amount Considered to post in Current Inventory
			ldList.Add(objLD);
			// Credit
			objLD = new LedgerDetailsTable();
			objLD.amount = Math.Abs(entryAmount);
			objLD.credit = true;
			objLD.idLedger = idLedger;
			objLD.idDepartment = idDept;
			if (entryAmount > decimal.Zero) objLD.idAccount = idInventory; //Amount Considered to post in Current Inventory
			else objLD.idAccount = idEndingInventory;//Amount Considered to post in Updated Inventory
			ldList.Add(objLD);

			// Save Detail Entries
			glc.saveLedgerDetails(ldList);
		}

		private long getIdDept()
		{
			// Maps "*** ALL ***" to 0, whereas setInventoryCurrentBalance maps it to -1. Text that
			// matches no department also gives 0.
			if (cmbDept.Text == string.Empty || cmbDept.Text == "*** ALL ***")
			{
				return 0;
			}
			else
			{
				MainDepartmentsTable dept = depts.Find(i => i.departmentID == cmbDept.Text);
				if (dept != null) return dept.id;
			}
			return 0;
		}
		#endregion

		#region Button Events
		private void btnOk_Click(object sender, EventArgs e)
		{
			// Checks run in order: department, date present, expired year, confirmation for an
			// earlier year. The first failure stops the save.
			if (!validateInput()) return;
			if (dateAsOfDate.Text == string.Empty)
			{
				MessageBox.Show("Please Enter As-Of-Date",
					"GENEVA Verification",
					MessageBoxButtons.OK,
					MessageBoxIcon.Error);
				dateAsOfDate.Focus();
			}
			else
			{
				if (isDateExpired()) return;
				if (isDateBefore()) return;
				enableControllers();
				// Recomputes txtCurrentBalance right before saving, so the adjustment uses the
				// latest balance for the chosen date and department.
				if (initCmbForInventoryAccount())
				{
					setInventoryCurrentBalance();
					txtSetEndingBalance.Focus();
				}
				decimal endingBalance;
				// TryParse rejects non-numeric input here, while setGLEntryAmount later parses the
				// same text with decimal.Parse.
				if (txtSetEndingBalance.Text == string.Empty || !decimal.TryParse(txtSetEndingBalance.Text, out endingBalance))
				{
					MessageBox.Show("Please Enter Set-Ending-Balance",
						"GENEVA Verification",
						MessageBoxButtons.OK,
						MessageBoxIcon.Error);
					txtSetEndingBalance.Focus();
				}
				else
				{
					int acctTypeForInventory = 8;
					int acctTypeForLocMerchAcct = 10;
					// Type 8 supplies idInventory and type 10 supplies idEndingInventory for the
					// two detail lines.
					ChartOfAccountsTable cInventoryAcct = glc.populateCOAbyAcctType(acctTypeForInventory);
					ChartOfAccountsTable cLocMerchInventory = glc.populateCOAbyAcctType(acctTypeForLocMerchAcct);
					if (cInventoryAcct.id == 0)
					{
						MessageBox.Show("The page on your screen\nto specify the account information\nfor which the ending inventory amount\nneeds to be set,\ncannot be proceeded with,\nbecause no data was found \nfor 'Local Merchandise Inventory' account type.\nPlease revise Chart of Accounts.",
							"GENEVA Message",
							MessageBoxButtons.OK,
							MessageBoxIcon.Error);
					}
					else if (cLocMerchInventory.id == 0)
					{
						MessageBox.Show("The page on your screen\nto specify the account information\nfor which the ending inventory amount\nneeds to be set,\ncannot be proceeded with,\nbecause no data was found \nfor 'Inventory' account type.\nPlease revise Chart of Accounts.",
							"GENEVA Message",
							MessageBoxButtons.OK,
							MessageBoxIcon.Error);
					}
					else
					{
						// The returned ledger's id becomes idLedger on both detail rows.
						LedgerTable l = saveInventoryToLedger();
						saveInventoryToLedgerDetails(l.id, cInventoryAcct.id, cLocMerchInventory.id, getIdDept());
					}
					// Closes once a numeric ending balance was entered, whether or not the ledger
					// was saved.
					Close();
				}
			}
		}
		#endregion

		#region Textbox Events
		private void txtSetEndingBalance_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == (char)13)
			{
				// Turns Enter into Tab so focus moves to the next control.
				SendKeys.Send("{TAB}");
				e.Handled = true;
			}
		}
		#endregion

		#region Department Entry Event
		private bool deptEntryFound(string dept)
		{
			// Empty text is treated as a valid choice.
			if (dept.Equals(string.Empty)) return true;
			MainDepartmentsTable result = depts.Find(i => i.departmentID == dept);
			if (result == null)
				return false;
			else
				return true;
		}
		#endregion

		#region Department Events
		private void cmbDept_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar == (char)13) // Enter
			{
				e.Handled = true;
				// The refresh runs even when initCmbForInventoryAccount reports no inventory
				// account.
				if (validateInput())
				{
					initCmbForInventoryAccount();
					setInventoryCurrentBalance();
					txtSetEndingBalance.Focus();
				}
			}
		}

		private void cmbDept_SelectionChangeCommitted(object sender, EventArgs e)
		{
			if (validateInput())
			{
				initCmbForInventoryAccount();
				setInventoryCurrentBalance();
				txtSetEndingBalance.Focus();
			}
		}
		#endregion

		#region Dispose
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		#endregion

		#region Windows Form Designer generated code
		private IContainer components;
		private C1.Win.C1Input.C1TextBox txtCurrentBalance;
		private Label lblCurrentBalance;
		private C1.Win.C1Input.C1TextBox txtSetEndingBalance;
		/// <summary>
		/// The value set by the designer is replaced with DBNull.Value in initFormControllers, so
		/// the form opens with the date blank.
		/// </summary>
		private C1.Win.C1Input.C1DateEdit dateAsOfDate;
		private C1.Win.C1List.C1Combo cmbDept;
		private C1.Win.C1List.C1Combo cmbForInventoryAccount;
		private Label lblAsOfDate;
		private Label lblForInventoryAccount;
		private Label lblDepartmentId;
		private Label lblSetEndingBalance;
		private Label lblInventoryInfo;
		private C1.Win.C1Input.C1Button btnCancel;
		private C1.Win.C1Input.C1Button btnOk;
		private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;

		/// <summary>
		/// Wires the Enter/Leave colouring, the key handlers and the date drop-down handler.
		/// cmbDept, cmbForInventoryAccount and txtCurrentBalance have TabStop off, so Tab skips
		/// them.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmSetInventoryNew));
			this.txtCurrentBalance = new C1.Win.C1Input.C1TextBox();
			this.lblCurrentBalance = new System.Windows.Forms.Label();
			this.txtSetEndingBalance = new C1.Win.C1Input.C1TextBox();
			this.dateAsOfDate = new C1.Win.C1Input.C1DateEdit();
			this.cmbDept = new C1.Win.C1List.C1Combo();
			this.cmbForInventoryAccount = new C1.Win.C1List.C1Combo();
			this.lblAsOfDate = new System.Windows.Forms.Label();
			this.lblForInventoryAccount = new System.Windows.Forms.Label();
			this.lblDepartmentId = new System.Windows.Forms.Label();
			this.lblSetEndingBalance = new System.Windows.Forms.Label();
			this.lblInventoryInfo = new System.Windows.Forms.Label();
			this.btnCancel = new C1.Win.C1Input.C1Button();
			this.btnOk = new C1.Win.C1Input.C1Button();
			this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
			((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtSetEndingBalance)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dateAsOfDate)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbDept)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbForInventoryAccount)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
			this.SuspendLayout();
			// 
			// txtCurrentBalance
			// 
			this.txtCurrentBalance.AutoSize = false;
			this.txtCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.txtCurrentBalance.Location = new System.Drawing.Point(208, 207);
			this.txtCurrentBalance.Name = "txtCurrentBalance";
			this.txtCurrentBalance.Size = new System.Drawing.Size(91, 20);
			this.txtCurrentBalance.TabIndex = 134;
			this.txtCurrentBalance.TabStop = false;
			this.txtCurrentBalance.Tag = null;
			this.txtCurrentBalance.TextDetached = true;
			this.txtCurrentBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			// 
			// lblCurrentBalance
			// 
			this.lblCurrentBalance.BackColor = System.Drawing.Color.Transparent;
			this.lblCurrentBalance.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblCurrentBalance.Location = new System.Drawing.Point(56, 207);
			this.lblCurrentBalance.Name = "lblCurrentBalance";
			this.lblCurrentBalance.Size = new System.Drawing.Size(155, 20);
			this.lblCurrentBalance.TabIndex = 144;
			this.lblCurrentBalance.Text = "Current Balance :";
			// 
			// txtSetEndingBalance
			// 
			this.txtSetEndingBalance.AutoSize = false;
			this.txtSetEndingBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.txtSetEndingBalance.Location = new System.Drawing.Point(210, 252);
			this.txtSetEndingBalance.Name = "txtSetEndingBalance";
			this.txtSetEndingBalance.Size = new System.Drawing.Size(91, 20);
			this.txtSetEndingBalance.TabIndex = 135;
			this.txtSetEndingBalance.Tag = null;
			this.txtSetEndingBalance.TextDetached = true;
			this.txtSetEndingBalance.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.txtSetEndingBalance.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.txtSetEndingBalance.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtSetEndingBalance_KeyPress);
			this.txtSetEndingBalance.Leave += new System.EventHandler(this.colorBackground_Leave);
			// 
			// dateAsOfDate
			// 
			this.dateAsOfDate.AutoSize = false;
			this.dateAsOfDate.BackColor = System.Drawing.SystemColors.Window;
			this.dateAsOfDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.dateAsOfDate.Calendar.DayNameLength = 1;
			this.dateAsOfDate.DisplayFormat.EmptyAsNull = true;
			this.dateAsOfDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
			this.dateAsOfDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateAsOfDate.EditFormat.EmptyAsNull = true;
			this.dateAsOfDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
			this.dateAsOfDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
			this.dateAsOfDate.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.dateAsOfDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
			this.dateAsOfDate.Location = new System.Drawing.Point(208, 72);
			this.dateAsOfDate.Name = "dateAsOfDate";
			this.dateAsOfDate.Size = new System.Drawing.Size(91, 20);
			this.dateAsOfDate.TabIndex = 131;
			this.dateAsOfDate.Tag = null;
			this.dateAsOfDate.Value = new System.DateTime(2013, 12, 31, 15, 21, 7, 0);
			this.dateAsOfDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
			this.dateAsOfDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
			this.dateAsOfDate.DropDownClosed += new C1.Win.C1Input.DropDownClosedEventHandler(this.dateAsOfDate_DropDownClosed);
			this.dateAsOfDate.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.dateAsOfDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.dateAsOfDate_KeyPress);
			this.dateAsOfDate.Leave += new System.EventHandler(this.colorBackground_Leave);
			// 
			// cmbDept
			// 
			this.cmbDept.AddItemSeparator = ';';
			this.cmbDept.AutoCompletion = true;
			this.cmbDept.AutoSize = false;
			this.cmbDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cmbDept.Caption = "";
			this.cmbDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
			this.cmbDept.ColumnHeaders = false;
			this.cmbDept.ContentHeight = 16;
			this.cmbDept.DeadAreaBackColor = System.Drawing.Color.Empty;
			this.cmbDept.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
			this.cmbDept.DropMode = C1.Win.C1List.DropModeEnum.Manual;
			this.cmbDept.EditorBackColor = System.Drawing.Color.White;
			this.cmbDept.EditorFont = new System.Drawing.Font("Times New Roman", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.cmbDept.EditorForeColor = System.Drawing.SystemColors.WindowText;
			this.cmbDept.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbDept.Images"))));
			this.cmbDept.Location = new System.Drawing.Point(208, 162);
			this.cmbDept.MatchEntryTimeout = ((long)(2000));
			this.cmbDept.MaxDropDownItems = ((short)(10));
			this.cmbDept.MaxLength = 32767;
			this.cmbDept.MouseCursor = System.Windows.Forms.Cursors.Default;
			this.cmbDept.Name = "cmbDept";
			this.cmbDept.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
			this.cmbDept.RowSubDividerColor = System.Drawing.Color.DarkGray;
			this.cmbDept.Size = new System.Drawing.Size(91, 20);
			this.cmbDept.TabIndex = 133;
			this.cmbDept.TabStop = false;
			this.cmbDept.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
			this.cmbDept.SelectionChangeCommitted += new System.EventHandler(this.cmbDept_SelectionChangeCommitted);
			this.cmbDept.Enter += new System.EventHandler(this.colorBackground_Enter);
			this.cmbDept.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.cmbDept_KeyPress);
			this.cmbDept.Leave += new System.EventHandler(this.colorBackground_Leave);
			this.cmbDept.PropBag = resources.GetString("cmbDept.PropBag");
			// 
			// cmbForInventoryAccount
			// 
			this.cmbForInventoryAccount.AddItemSeparator = ';';
			this.cmbForInventoryAccount.AutoCompletion = true;
			this.cmbForInventoryAccount.AutoSize = false;
			this.cmbForInventoryAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.cmbForInventoryAccount.Caption = "";
			this.cmbForInventoryAccount.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
			this.cmbForInventoryAccount.ColumnHeaders = false;
			this.cmbForInventoryAccount.ContentHeight = 16;
			this.cmbForInventoryAccount.DeadAreaBackColor = System.Drawing.Color.Empty;
			this.cmbForInventoryAccount.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
			this.cmbForInventoryAccount.DropMode = C1.Win.C1List.DropModeEnum.Manual;
			this.cmbForInventoryAccount.EditorBackColor = System.Drawing.Color.White;
			this.cmbForInventoryAccount.EditorFont = new System.Drawing.Font("Times New Roman", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.cmbForInventoryAccount.EditorForeColor = System.Drawing.SystemColors.WindowText;
			this.cmbForInventoryAccount.Images.Add(((System.Drawing.Image)(resources.GetObject("cmbForInventoryAccount.Images"))));
			this.cmbForInventoryAccount.Location = new System.Drawing.Point(208, 117);
			this.cmbForInventoryAccount.MatchEntryTimeout = ((long)(2000));
			this.cmbForInventoryAccount.MaxDropDownItems = ((short)(10));
			this.cmbForInventoryAccount.MaxLength = 32767;
			this.cmbForInventoryAccount.MouseCursor = System.Windows.Forms.Cursors.Default;
			this.cmbForInventoryAccount.Name = "cmbForInventoryAccount";
			this.cmbForInventoryAccount.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
			this.cmbForInventoryAccount.RowSubDividerColor = System.Drawing.Color.DarkGray;
			this.cmbForInventoryAccount.Size = new System.Drawing.Size(91, 20);
			this.cmbForInventoryAccount.TabIndex = 132;
			this.cmbForInventoryAccount.TabStop = false;
			this.cmbForInventoryAccount.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
			this.cmbForInventoryAccount.PropBag = resources.GetString("cmbForInventoryAccount.PropBag");
			// 
			// lblAsOfDate
			// 
			this.lblAsOfDate.BackColor = System.Drawing.Color.Transparent;
			this.lblAsOfDate.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblAsOfDate.Location = new System.Drawing.Point(56, 72);
			this.lblAsOfDate.Name = "lblAsOfDate";
			this.lblAsOfDate.Size = new System.Drawing.Size(191, 20);
			this.lblAsOfDate.TabIndex = 143;
			this.lblAsOfDate.Text = "Applicable As-Of-Date :";
			// 
			// lblForInventoryAccount
			// 
			this.lblForInventoryAccount.BackColor = System.Drawing.Color.Transparent;
			this.lblForInventoryAccount.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblForInventoryAccount.Location = new System.Drawing.Point(56, 117);
			this.lblForInventoryAccount.Name = "lblForInventoryAccount";
			this.lblForInventoryAccount.Size = new System.Drawing.Size(185, 20);
			this.lblForInventoryAccount.TabIndex = 142;
			this.lblForInventoryAccount.Text = "For Inventory Account :";
			// 
			// lblDepartmentId
			// 
			this.lblDepartmentId.BackColor = System.Drawing.Color.Transparent;
			this.lblDepartmentId.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblDepartmentId.Location = new System.Drawing.Point(56, 162);
			this.lblDepartmentId.Name = "lblDepartmentId";
			this.lblDepartmentId.Size = new System.Drawing.Size(125, 20);
			this.lblDepartmentId.TabIndex = 141;
			this.lblDepartmentId.Text = "Department ID :";
			// 
			// lblSetEndingBalance
			// 
			this.lblSetEndingBalance.BackColor = System.Drawing.Color.Transparent;
			this.lblSetEndingBalance.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSetEndingBalance.Location = new System.Drawing.Point(56, 252);
			this.lblSetEndingBalance.Name = "lblSetEndingBalance";
			this.lblSetEndingBalance.Size = new System.Drawing.Size(164, 20);
			this.lblSetEndingBalance.TabIndex = 140;
			this.lblSetEndingBalance.Text = "Ending Balance :";
			// 
			// lblInventoryInfo
			// 
			this.lblInventoryInfo.BackColor = System.Drawing.Color.Transparent;
			this.lblInventoryInfo.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblInventoryInfo.Location = new System.Drawing.Point(31, 17);
			this.lblInventoryInfo.Name = "lblInventoryInfo";
			this.lblInventoryInfo.Size = new System.Drawing.Size(81, 20);
			this.lblInventoryInfo.TabIndex = 139;
			this.lblInventoryInfo.Text = "Set Inventory";
			// 
			// btnCancel
			// 
			this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.btnCancel.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnCancel.Location = new System.Drawing.Point(232, 334);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(110, 35);
			this.btnCancel.TabIndex = 137;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.UseVisualStyleBackColor = true;
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnOk
			// 
			this.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.btnOk.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnOk.Location = new System.Drawing.Point(116, 334);
			this.btnOk.Name = "btnOk";
			this.btnOk.Size = new System.Drawing.Size(110, 35);
			this.btnOk.TabIndex = 136;
			this.btnOk.Text = "Ok";
			this.btnOk.UseVisualStyleBackColor = true;
			this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
			// 
			// inputPanelVerifyGLEntriesAccounts
			// 
			this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.Transparent;
			this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Gainsboro;
			this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 1;
			this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font("Times New Roman", 9F);
			this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(20, 28);
			this.inputPanelVerifyGLEntriesAccounts.Name = "inputPanelVerifyGLEntriesAccounts";
			this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(322, 287);
			this.inputPanelVerifyGLEntriesAccounts.TabIndex = 138;
			this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
			// 
			// frmSetInventoryNew
			// 
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			this.CaptionFont = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.ClientSize = new System.Drawing.Size(363, 386);
			this.Controls.Add(this.txtCurrentBalance);
			this.Controls.Add(this.lblCurrentBalance);
			this.Controls.Add(this.txtSetEndingBalance);
			this.Controls.Add(this.dateAsOfDate);
			this.Controls.Add(this.cmbDept);
			this.Controls.Add(this.cmbForInventoryAccount);
			this.Controls.Add(this.lblAsOfDate);
			this.Controls.Add(this.lblForInventoryAccount);
			this.Controls.Add(this.lblDepartmentId);
			this.Controls.Add(this.lblSetEndingBalance);
			this.Controls.Add(this.lblInventoryInfo);
			this.Controls.Add(this.btnCancel);
			this.Controls.Add(this.btnOk);
			this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
			this.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmSetInventoryNew";
			this.ShowIcon = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Inventory Ending Balances";
			((System.ComponentModel.ISupportInitialize)(this.txtCurrentBalance)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtSetEndingBalance)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dateAsOfDate)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbDept)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbForInventoryAccount)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion
	}
}
