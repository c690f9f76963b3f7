/*
 * Provides the form for entering a new general ledger entry or editing an existing one, with
 * separate debit and credit grids. The constructor picks the path from the ledger id: 0 builds a
 * blank entry, optionally prefilled from a per-company XML file of saved input values, and any
 * other id loads that ledger and its detail lines into the grids. Both paths call setCombos before
 * setCombosInGrid and before any step that searches the coas, vendors, journals or depts fields.
 * Those fields start null, and the later fill and prefill methods read them. initCmbDescriptions
 * must follow initCmbAccounts because it sorts the coas list that initCmbAccounts loads.
 */
#region references
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.IO;
using System.Linq;
using System.Xml.Serialization;

using C1.Win.C1List;
using C1.Win.C1Input;
using C1.Win.C1FlexGrid;
using C1.Win.C1Command;
using WindowsApplication_GL.Business_Layer;
using C1.Win.C1Ribbon;
#endregion

namespace WindowsApplication_GL.Presentation_Layer
{
  public partial class frmAddNewGLEntries : C1RibbonForm
  {
    /// <summary>
    /// 0 means a new entry; any other value is the id of the ledger being edited and is passed to
    /// GLController to load it.
    /// </summary>
    private long idLedger;

    //For cmbAccount
    //This will hold the cmbAccount Current Position in Dropdown
    private int cmbAccountCurrentPosition = 0;


    /// <summary>
    /// Single controller instance through which every lookup list, the ledger and its details are
    /// loaded.
    /// </summary>
    private GLController glc = new GLController();
    /// <summary>
    /// Accounts in the order GLController returns them; coasAcctName below holds the same accounts
    /// sorted by name for the description dropdown.
    /// </summary>
    private List<ChartOfAccountsTable> coas = null;
    List<ChartOfAccountsTable> coasAcctName = null;
    List<MainVendorTable> vendors = null;
    List<MainDepartmentsTable> depts = null;
    List<JournalTable> journals = null;
    List<GLGroupChartOfAccountsTable> gcoas = null;
    GLSetupTable glSetup = null;
    GLYearEndCloseTable glYearEndClose = null;
    GLInputFieldValues glInputFieldValues = null;
    /// <summary>
    /// Journal text of the loaded entry when editing; stays empty if no journal matched the
    /// ledger's idJournal.
    /// </summary>
    string savedJournal = string.Empty;
    /// <summary>
    /// Set only after the settings file was found and a read was attempted, and it gates the
    /// prefill in newLedgerEntryForm.
    /// </summary>
    bool glInputFieldValuesSet = false;
    string glInputFieldValuesFileName = @"\GLInputFieldValues.xml";

    /// <summary>
    /// Both this and totalAmountFromPR are filled only when the loaded ledger has ledgerTypeEntries
    /// equal to 2.
    /// </summary>
    long postIDfromPR = 0;
    decimal totalAmountFromPR = 0;
    private ToolTip ToolTip1 = new ToolTip();
    private ToolTip ToolTip2 = new ToolTip();
    private bool keyPressEnter = false;
    private string selectedValue = "";
    private int _eventCounter = 0;

    private System.ComponentModel.IContainer components = null;
    private Label lblCredit;
    private Label lblDebit;
    private Label lblCreditTotalAmount;
    private C1CommandLink c1CommandLink1;
    private C1Command deleteRowFromDebit;
    private C1CommandHolder c1CommandHolder1;
    private C1ContextMenu c1ContextMenu1;
    private C1ContextMenu c1ContextMenu2;
    private C1CommandLink c1CommandLink2;
    private C1Command deleteRowFromCredit;
    private Label lblDebitTotalAmount;
    private Label lblLastCheck;
    private C1TextBox txtLastCheck;
    private CheckBox chkBoxRetainDebit;
    private C1FlexGrid grdDebit;
    private C1Combo cmbJournal;
    private C1Combo cmbVendorCode;
    private C1Button btnClose;
    private C1Button btnOk;
    private CheckBox chkBoxRetainCredit;
    private C1TextBox txtCreditTotalAmount;
    private C1TextBox txtDebitTotalAmount;
    private C1FlexGrid grdCredit;
    private C1TextBox txtCheckNumber;
    private C1TextBox txtEntryDescription;
    private C1DateEdit dateEditDate;
    private Label lblEntryDescription;
    private Label lblCheckNumber;
    private Label lblJournalNumber;
    private Label lblVendorCodeAndDesc;
    private Label lblDate;
    private C1Combo cmbDept;
    private C1Combo cmbDescription;
    private C1Combo cmbAccounts;
    private C1Combo cmbVendorName;
    private C1CheckBox chkBoxClearedBank;
    private Label lblShiftF9;
    private Label lblF9;
    private Label lblF8;
    private Label lblChangeVendorInformation;
    private C1CommandLink c1CommandLink3;
    private C1Command addRowInDebit;
    private C1Button btnCreditDelete;
    private C1Button btnCreditAddRow;
    private C1CommandLink c1CommandLink4;
    private C1Command addRowInCredit;
    private Label label1;
    private Label label3;
    private C1Button btnDebitDelete;
    private C1Button btnDebitAddRow;

    /// <summary>
    /// Only builds the controls: glInputFieldValues stays null, no lookup data is loaded and the
    /// grids get no editors.
    /// </summary>
    public frmAddNewGLEntries()
    {
      InitializeComponent();
    }

    public frmAddNewGLEntries(long ledgerId)
    {
      // Created before anything else so the field is never null on this path, even when no
      // settings file exists; ReadFile replaces it only on a successful read.
      glInputFieldValues = new GLInputFieldValues();

      InitializeComponent();
      initStyles();
      ToolTip1.InitialDelay = 5;
      ToolTip2.InitialDelay = 5;

      idLedger = ledgerId;

      if (idLedger == 0)
      {
        // Saved input values are applied only to new entries, never to edits.
        CheckGLInputFieldValuesFileName();
        newLedgerEntryForm();
      }
      else
        updateLedgerEntryForm();
    }

    public void CheckGLInputFieldValuesFileName()
    {
      // The settings file lives in a folder named after the current company under the data path,
      // so each company keeps its own saved values.
      var filePath = VeltaTec.dataPath + VeltaTec.companyId + "\\" + glInputFieldValuesFileName;

      if (File.Exists(filePath))
      {
        ReadFile(filePath);
        // Set even when deserialization failed; the prefill then runs against the default instance
        // created in the constructor.
        glInputFieldValuesSet = true;
      }
    }

    private void ReadFile(string fileName)
    {
      // Create an instance of the XmlSerializer specifying type.
      XmlSerializer serializer = new
      XmlSerializer(typeof(GLInputFieldValues));
      FileStream readFileStream;
      // FileShare.Read lets other readers open the file at the same time, and the stream is closed
      // after the try block whether or not Deserialize threw.
      readFileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
      // Use the Deserialize method to restore the object's state.

      try
      {
        // On failure the exception is swallowed after the message box, and glInputFieldValues
        // keeps its previous value.
        glInputFieldValues = (GLInputFieldValues)serializer.Deserialize(readFileStream);
      }
      catch (Exception)
      {
        MessageBox.Show("The setting for GL Input Field Values file is corrupted. Please export your settings once again to stay suff.", "Export Problem", MessageBoxButtons.OK, MessageBoxIcon.Error);
      }

      readFileStream.Close();
    }

    /// <summary>
    /// Account setup has to come before the description setup, because initCmbDescriptions reorders
    /// the coas list that initCmbAccounts loads.
    /// </summary>
    public void setCombos()
    {
      //Vendor
      initCmbVendorCode();
      initCmbVendorName();

      //Journal
      initCmbJournal();

      //Account
      initCmbAccounts();

      //Descriptions
      initCmbDescriptions();

      //Department
      initCmbDept();

      //GL Setup
      gcoas = glc.populateGroupChartOfAccounts();
      glSetup = glc.populateGLSetup();
      glYearEndClose = glc.populateGLYearEndClose();
    }

    /// <summary>
    /// The same combo instances act as editors in both grids, so any dropdown setting applies to
    /// debit and credit alike; this runs after setCombos so the editors already hold data.
    /// </summary>
    private void setCombosInGrid()
    {
      //Adding Combo on Account Number Column of Debit Grid
      grdDebit.Cols["Account #"].Editor = cmbAccounts;
      grdDebit.Cols["Description"].Editor = cmbDescription;

      //Adding Combo on Dept Number Column of Debit Grid
      grdDebit.Cols["Dept #"].Editor = cmbDept;

      //Adding Combo on Account Number Column of Credit Grid
      grdCredit.Cols["Account #"].Editor = cmbAccounts;
      grdCredit.Cols["Description"].Editor = cmbDescription;

      //Adding Combo on Dept Number Column of Credit Grid
      grdCredit.Cols["Dept #"].Editor = cmbDept;
    }

    /// <summary>
    /// Each control is overwritten only when the saved value is meaningful: a date with a value, a
    /// vendor or journal id that is nonzero and found in the loaded list, or a nonempty text. An id
    /// with no match leaves the control as it was. A vendor id of 0 with a description fills the
    /// name as free text and clears the code.
    /// </summary>
    private void GLInputFieldValuesSetLedgerEntry()
    {
      //Populate Entry Date
      if (glInputFieldValues.entryDate.HasValue)
      {
        dateEditDate.Value = glInputFieldValues.entryDate;
      }

      //Populate Vendor Information
      if (glInputFieldValues.idVendor != 0)
      {
        var vendorMatched = vendors.Find((v)=> v.id == glInputFieldValues.idVendor);
        if (vendorMatched != null)
        {
          cmbVendorCode.Text = vendorMatched.vendorID;
          cmbVendorName.Text = vendorMatched.vendorName;
        }
      }
      else
      {
        if (glInputFieldValues.vendorItemDesc != string.Empty)
        {
          cmbVendorCode.Text = string.Empty;
          cmbVendorName.Text = glInputFieldValues.vendorItemDesc;
        }
      }

      //Journal
      if (glInputFieldValues.idJournal != 0)
      {
        var journalMatched = journals.Find((j) => j.id == glInputFieldValues.idJournal);
        if (journalMatched != null)
          cmbJournal.Text = journalMatched.journalID;
      }

      //Entry Description
      if (glInputFieldValues.entryDescription != string.Empty)
        txtEntryDescription.Text = glInputFieldValues.entryDescription;
    }

    /// <summary>
    /// Defaults are set first (today's date, zero totals, the last-check and cleared-bank controls
    /// hidden), and the saved values are applied last so they can override the default date.
    /// </summary>
    public void newLedgerEntryForm()
    {
      // The date is assigned as a short date string, not as a DateTime.
      dateEditDate.Value = DateTime.Today.ToShortDateString();
      lblLastCheck.Visible = false;
      txtLastCheck.Visible = false;
      chkBoxClearedBank.Visible = false;


      txtDebitTotalAmount.Text = "0.00";
      txtCreditTotalAmount.Text = "0.00";

      setCombos();
      setCombosInGrid();

      if(glInputFieldValuesSet)
      {
        GLInputFieldValuesSetLedgerEntry();
      }
    }

    //To update the View on ledger entry Form
    public void updateLedgerEntryForm()
    {
      // Same combo setup as a new entry, then the header fields are filled from the stored ledger
      // and the grids from its detail lines.
      this.Text = "Edit Ledger Entries";
      lblLastCheck.Visible = false;
      txtLastCheck.Visible= false;

      setCombos();
      setCombosInGrid();

      LedgerTable l = glc.populateLedger(idLedger);

      //populate details
      List<LedgerDetailsTable> ledgerDetails = 
                   glc.populateLedgerDetailsByIdLedger(idLedger);

      // The cleared-bank box is ticked if any single detail line is cleared, not only when all of
      // them are.
      LedgerDetailsTable aDetail = ledgerDetails.Find(m => m.cleared == true );

      if (aDetail != null)
        chkBoxClearedBank.Checked = true;

      dateEditDate.Focus();
      dateEditDate.Value = l.entryDate;

      // Entries of type 2 have their header fields locked, and their post id and total are kept
      // aside; only the grids remain editable.
      if(l.ledgerTypeEntries == 2)
      {
        dateEditDate.Enabled = false;
        postIDfromPR = l.postID;
        txtCheckNumber.Enabled = false;
        cmbVendorCode.Enabled = false;
        cmbVendorName.Enabled = false;
        cmbJournal.Enabled = false;
        txtEntryDescription.Enabled = false;
        txtCheckNumber.Enabled = false;
        totalAmountFromPR = l.totalAmount;
      }

      txtCheckNumber.Text = l.checkNumber;

      // A known vendor fills the id, code and name; otherwise the ledger's free-text vendor
      // description goes into the name box and the code stays blank.
      var vendorMatched = vendors.Find(m => m.id == l.idVendor);
      if (vendorMatched != null)
      {
        cmbVendorCode.SelectedValue = vendorMatched.id;
        cmbVendorCode.Text = vendorMatched.vendorID;
        cmbVendorName.Text = vendorMatched.vendorName;
      }
      else
        cmbVendorName.Text = l.vendorItemDesc;
      
      // If no journal has this id, the combo text stays empty and savedJournal is left unset.
      cmbJournal.SelectedValue = l.idJournal;

      if(cmbJournal.Text != string.Empty)
        savedJournal = cmbJournal.Text;

      txtEntryDescription.Text = l.additionalEntryDesc;

      // "C" formats the total as currency for the current culture, and the credit total shows the
      // same value.
      txtDebitTotalAmount.Text = l.totalAmount.ToString("C");

      txtCreditTotalAmount.Text = txtDebitTotalAmount.Text;

      List<LedgerDetailsTable> details = glc.populateLedgerDetailsByIdLedger(l.id);

      // One blank row is added to each grid here, because fillGLGrids writes its first line into
      // row 1 without adding a row.
      grdDebit.Rows.Add();
      grdCredit.Rows.Add();
      fillGLGrids(details);
      
    }

    //To Fill Grids
    private void fillGLGrids(List<LedgerDetailsTable> ledgerDetails)
    {
      // Two passes, one for debits and one for credits, each with its own row counter. A detail
      // whose account is not in coas is skipped without taking a row: debit details with found,
      // missing and found accounts land in rows 1 and 2.
      ChartOfAccountsTable a = null;
      MainDepartmentsTable d = null;
      int debitRow = 1;

      foreach(LedgerDetailsTable ld in ledgerDetails)
      {
        if (!ld.credit)
        {
          a = coas.Find(m => m.id == ld.idAccount);
          if (a != null)
          {
            if (debitRow > 1)
              grdDebit.Rows.Add();

            grdDebit[debitRow, "Account #"] = a.accountNumber.ToString();
            grdDebit[debitRow, "Description"] = a.accountName.ToString();
            // "N2" keeps two decimals with group separators; in an en-US culture 1234.5 shows as
            // 1,234.50.
            grdDebit[debitRow, "Amount"] = ld.amount.ToString("N2");
            // Dept # and idDept are written only when the detail's department is found, so a line
            // with an unknown department keeps those cells blank.
            if (depts.Count > 0)
            {
              d = depts.Find(m => m.id == ld.idDepartment);
              if (d != null)
              {
                grdDebit[debitRow, "Dept #"] = d.departmentID.ToString();
                grdDebit[debitRow, "idDept"] = ld.idDepartment.ToString();
              }
            }

            // The hidden id columns keep the keys of the account and of the stored detail line,
            // which the visible number and name columns do not carry.
            grdDebit[debitRow, "idAccount"] = ld.idAccount.ToString();
            grdDebit[debitRow, "idLedgerDetail"] = ld.id;

            debitRow++;
          }//if(a != null)
        } //if (!ld.credit)
      } //End foreach(LedgerDetailsTable ld in ledgerDetails)

      // Credit pass, mirroring the debit pass: row 1 already exists, and one more row is added for
      // each further credit line with a known account.
      int creditRow = 1;

      foreach (LedgerDetailsTable ld in ledgerDetails)
      {
        if (ld.credit)
        {
          a = coas.Find(m => m.id == ld.idAccount);
          if (a != null)
          {

            if (creditRow > 1)
              grdCredit.Rows.Add();

            grdCredit[creditRow, "Account #"] = a.accountNumber.ToString();
            grdCredit[creditRow, "Description"] = a.accountName.ToString();
            grdCredit[creditRow, "Amount"] = ld.amount.ToString("N2");

            if (depts.Count > 0)
            {
              d = depts.Find(m => m.id == ld.idDepartment);
              if (d != null)
              {
                grdCredit[creditRow, "Dept #"] = d.departmentID.ToString();
                grdCredit[creditRow, "idDept"] = ld.idDepartment.ToString();
              }
            }

            grdCredit[creditRow, "idAccount"] = ld.idAccount.ToString();
            grdCredit[creditRow, "idLedgerDetail"] = ld.id;

            creditRow++;
          }//if(a != null)
        } //if ld.credit
      } //End foreach(LedgerDetailsTable ld in ledgerDetails)
    }

    /// <summary>
    /// Loads coas and binds it to the account dropdown. The combo stores the account id as its
    /// value but shows the account number, with only the number and name columns visible.
    /// </summary>
    private void initCmbAccounts()
    {
      coas = glc.populateChartOfAccounts();

      cmbAccounts.DataSource = coas;

      cmbAccounts.Splits[0].DisplayColumns["id"].Visible = false;
      cmbAccounts.Splits[0].DisplayColumns["idGroup"].Visible = false;
      cmbAccounts.Splits[0].DisplayColumns["accountActive"].Visible = false;
      cmbAccounts.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
      cmbAccounts.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
      cmbAccounts.Splits[0].DisplayColumns["accountType"].Visible = false;

      //Align Account Numbers
      cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Style.HorizontalAlignment 
                                        = AlignHorzEnum.General;

      cmbAccounts.ValueMember = "id";  
      cmbAccounts.DisplayMember = "accountNumber";
      //Turns off the Column Top
      cmbAccounts.ColumnHeaders = false;
      cmbAccounts.ExtendRightColumn = true;

      // The dropdown is made exactly as wide as its two visible columns.
      int w1 = getDropDownWidthCol1(cmbAccounts, "accountNumber");
      int w2 = getDropDownWidthCol2(cmbAccounts, "accountName");

      //Set the Width for the Columns acordingly
      cmbAccounts.Splits[0].DisplayColumns["accountNumber"].Width = w1;
      cmbAccounts.Splits[0].DisplayColumns["accountName"].Width = w2;
      cmbAccounts.DropDownWidth = w1 + w2;

      // Scrolls the dropdown list to the row held in cmbAccountCurrentPosition.
      cmbAccounts.ScrollCtl(0, cmbAccountCurrentPosition);
    }

    /// <summary>
    /// Depends on coas already being loaded by initCmbAccounts; with coas still null, OrderBy
    /// throws ArgumentNullException.
    /// </summary>
    private void initCmbDescriptions()
    {
      coasAcctName = new List<ChartOfAccountsTable>();

      // OrderBy is a stable sort, so accounts with equal names keep their order from coas. The
      // value member is id, as in the account combo, so a chosen name maps to the same account id.
      coasAcctName = coas.OrderBy(m => m.accountName).ToList();
      
      cmbDescription.DataSource = coasAcctName;

      cmbDescription.Splits[0].DisplayColumns["id"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["idGroup"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["accountActive"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["accountNumber"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["accountCashFlow"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["accountConsolidateThru"].Visible = false;
      cmbDescription.Splits[0].DisplayColumns["accountType"].Visible = false;

      //Align Account Names
      cmbDescription.Splits[0].DisplayColumns["accountName"].Style.HorizontalAlignment
                                        = AlignHorzEnum.General;

      cmbDescription.ValueMember = "id";
      cmbDescription.DisplayMember = "accountName";
      //Turns off the Column Top
      cmbDescription.ColumnHeaders = false;
      cmbDescription.ExtendRightColumn = true;

      int w2 = getDropDownWidthCol2(cmbDescription, "accountName");

      //Set the Width for the Columns acordingly     
      cmbDescription.Splits[0].DisplayColumns["accountName"].Width = w2;
      // Only the name column is shown, so the dropdown width equals that single column.
      cmbDescription.DropDownWidth = w2;
    }
  }
}
