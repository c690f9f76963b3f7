/*
 * Builds a ribbon form for entering a main vendor, either new or existing, with address, 1099 and
 * debit and credit account grids. The string constructor passes the ID to InitMainVendor and then
 * sets the form up as a new entry. The long constructor keeps its ID in idVendorCurrent and picks
 * the new or update setup only after every combo is filled. All setup calls run after
 * InitializeComponent, because they work on the controls it creates. The parameterless constructor
 * builds only the controls and loads no data.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Command;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using C1.Win.C1List;
using C1.Win.C1Ribbon;
using WindowsApplication_AP.Business_Layer;
using WindowsApplication_AP.Properties;

namespace WindowsApplication_AP.Presentation_Layer
{
    public partial class frmAddNewMainVendor : C1RibbonForm
    {
        #region Private Objects

        /// <summary>
        /// Each form instance creates its own controller, and both data-loading constructors
        /// replace it with a fresh one before any setup call.
        /// </summary>
        APController apc = new APController();
        /// <summary>
        /// These lists and glSetup start as null and are not assigned anywhere in the shown lines.
        /// </summary>
        List<ChartOfAccounts> coas = null;
        List<MainDepartments> depts = null;
        List<ChartOfAccounts> coasAcctName = null;
        List<MainVendor> vendors = null; //Get all existing vendors.
        GLSetup glSetup = null;
        /// <summary>
        /// Zero marks a new vendor. Only the long constructor changes it, and the string
        /// constructor leaves it at zero.
        /// </summary>
        long idVendorCurrent = 0; //Defaulted to new vendor.
        /// <summary>
        /// Public, so code holding the form can read it. Both data-loading constructors reset it to
        /// empty before setup.
        /// </summary>
        public string vendorCode = string.Empty;

        //Property for states.
        List<string> stateList = new List<string>{ "AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "DC", "FL", "GA",
            "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "ME", "MD", "MA", "MI", "MN", "MS", "MO", "MT", "NE", "NV",
            "NH", "NJ", "NM", "NY", "NC", "ND", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VT", "VA",
            "WA", "WV", "WI", "WY", "PR", "VI"
        };

        //Property for 1099
        List<string> list1099 = new List<string>{ "","Misc. Income(Rent, Prizes, Awards)","Payer Direct Sales(Sellling Method)",
            "Crop Insurance Proceeds","Product Payments","Gross Proceeds Paid to an Attorney",
            "Current Year Excess Golden Parachute Payments","Deferred Compensation",
            "Long-term Care and Accelerated Benefits","Federal Income Tax Withheld","Taxpayer ID Type",
            "Real Estate Proceeds for Sale","Royalties","Nongovenmental Awards, Grants",
            "Fishing Boat Proceeds","Medical and Health Payments"};
                
        //Property for Box 1098                    
        List<string> listBox1098 = new List<string> { "Cancellation of Debt", "Interest Income" };
                
        //Property for Box 1099-A
        List<string> listBox1099_A = new List<string> { "Acquisition or Abandonment of Secured Property", "Outstanding Mortgage" };

        #endregion

        #region Controls

        private System.ComponentModel.IContainer components = null;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.Label Label14;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.Label Label16;
        internal C1DockingTabPage C1DockingTabPage2;
        internal System.Windows.Forms.Label Label13;
        internal C1DockingTab C1DockingTab1;
        internal C1DockingTabPage C1DockingTabPage1;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Label Label2;
        internal C1Button btnClose;
        internal C1Button btnOK;
        private C1FlexGrid grdDebit;
        private C1FlexGrid grdCredit;
        private C1Combo cmbAccounts;
        private C1Combo cmbDescription;
        private C1Combo cmbDept;
        private C1TextBox txtVendorID;
        private C1TextBox txtVendorName;
        private C1TextBox txtFederalID;
        private C1TextBox txtDiscountPercentage;
        private C1TextBox txtDaysDiscount;
        private C1TextBox txtPaymentTerms;
        private C1TextBox txtComments;
        private C1TextBox txtReferenceNumber;
        private System.Windows.Forms.MaskedTextBox maskedPhoneNumber;
        private System.Windows.Forms.MaskedTextBox maskedZipCode;
        private C1TextBox txtCity;
        private C1TextBox txtAddressLine2;
        private C1TextBox txtAddressLine1;
        private C1Combo cmbStates;
        private C1Combo cmbBoxNumber;
        private C1Combo cmb1099;
        private C1ContextMenu c1ContextMenu1;
        private C1CommandLink c1CommandLink1;
        private C1CommandHolder c1CommandHolder1;
        private C1ContextMenu c1ContextMenu2;
        private C1CommandLink c1CommandLink2;
        private C1.Win.C1Command.C1Command deleteRowFromDebit;
        private C1.Win.C1Command.C1Command deleteRowFromCredit;
        internal System.Windows.Forms.Label label17;
        internal System.Windows.Forms.Label label18;

        #endregion

        /// <summary>
        /// Runs only InitializeComponent, so no styles, combo lists or vendor data are loaded.
        /// </summary>
        public frmAddNewMainVendor()
        {
            InitializeComponent();
        }

        public frmAddNewMainVendor(string vendorID)
        {
            // Sets every private object back to its field-initializer value, so setup starts from
            // a known state.
            this.apc = new APController();
            this.coas = null;
            this.depts = null;
            this.coasAcctName = null;
            this.vendors = null;
            this.glSetup = null;
            this.idVendorCurrent = 0;
            this.vendorCode = string.Empty;
            // Must come before the Init calls, which fill the controls created here.
            InitializeComponent(); //Initialize UI

            InitStyles(); //Initialize Styles
            // Uses the supplied string ID after styling and before InitData, unlike the long
            // constructor, which skips this call.
            InitMainVendor(vendorID); //Initialize main vendor list from supplied argument.
            InitData(); //Initialize data from supplied parameters.
            InitCmbState(); //A list to load AL state data into the combobox.
            InitCmb1099(); //A list to load 1099 data into the combobox.
            InitCmbAccounts();
            InitCmbDescriptions();
            // Runs after InitCmb1099, so the list exists when the 1099 combo text is set. It runs
            // before InitCmbDept and SetCombosInGrid, which it does not touch.
            NewMainVendorForm();
            InitCmbDept();
            SetCombosInGrid();
        }

        public frmAddNewMainVendor(long idVendor)
        {
            this.apc = new APController();
            this.coas = null;
            this.depts = null;
            this.coasAcctName = null;
            this.vendors = null;
            this.glSetup = null;
            this.idVendorCurrent = 0;
            this.vendorCode = string.Empty;
            InitializeComponent(); //Initialize UI

            // Stored immediately after the controls exist, so every later Init call sees the
            // caller's ID rather than the default zero.
            this.idVendorCurrent = idVendor;
            InitStyles(); //Initialize Styles
            InitData(); //Initialize data from supplied parameters.
            InitCmbState(); //A list to load AL state data into the combobox.
            InitCmb1099(); //A list to load 1099 data into the combobox.
            InitCmbAccounts();
            InitCmbDescriptions();
            InitCmbDept();
            SetCombosInGrid();

            // Only zero gives the new-vendor setup; any other value, negative included, goes to
            // the update setup. For example, 42 runs UpdateMainVendorEntryForm after all combos
            // and grid combos are loaded.
            if (idVendor == 0)
                NewMainVendorForm();
            else
                UpdateMainVendorEntryForm();
        }

        /// <summary>
        /// Changes only the 1099 combo, leaving all other controls as the Init methods left them.
        /// </summary>
        void NewMainVendorForm()
        {
            // Shows the first entry of list1099 as the default 1099 category for a new vendor.
            cmb1099.Text = list1099[0];
        }
    }
}
