/*
 * Defines a ribbon form for entering or updating a main vendor record, holding a GL controller,
 * fixed lookup lists and the input controls as fields. Its three constructors differ in how much
 * setup they run. Two of them call a chain of Init steps in a fixed order and then choose between
 * a new-entry path and an update path. The long-id constructor stores the vendor id in
 * idVendorCurrent before any other step runs, so every later step can read it.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    using C1.Win.C1Command;
    using C1.Win.C1FlexGrid;
    using C1.Win.C1Input;
    using C1.Win.C1List;
    using C1.Win.C1Ribbon;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using WindowsApplication_GL.Business_Layer;

    public partial class frmAddNewMainVendor : C1RibbonForm
    {
        /// <summary>
        /// Created by a field initializer, so it exists before any constructor body runs, including
        /// the parameterless one.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// These lists and glSetup start as null. No constructor body here assigns them directly.
        /// </summary>
        private List<ChartOfAccountsTable> coas;
        private List<MainDepartmentsTable> depts;
        private List<ChartOfAccountsTable> coasAcctName;
        private List<MainVendorTable> vendors;
        private GLSetupTable glSetup;
        /// <summary>
        /// Defaults to 0. Only the long constructor assigns it, so after the string or
        /// parameterless constructor it stays 0.
        /// </summary>
        private long idVendorCurrent;
        /// <summary>
        /// Holds a fixed list of 53 entries, built once per form instance.
        /// </summary>
        private List<string> stateList = new List<string>
        {
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", ""
        };
        /// <summary>
        /// NewMainVendorForm reads index 0 of this 16-entry list, so the list must never be
        /// emptied.
        /// </summary>
        private List<string> list1099 = new List<string>
        {
            "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", ""
        };
        private List<string> listBox1098 = new List<string> { "", "" };
        private List<string> listBox1099_A = new List<string> { "", "" };
        /// <summary>
        /// Public so a caller can read it. It starts as string.Empty rather than null, so readers
        /// need no null check.
        /// </summary>
        public string vendorCode = string.Empty;
        private IContainer components;
        /// <summary>
        /// Each control field carries AccessedThroughProperty, which records the name of the
        /// property through which the field is accessed.
        /// </summary>
        [AccessedThroughProperty("Label15")]
        internal Label Label15;

        [AccessedThroughProperty("Label14")]
        internal Label Label14;

        [AccessedThroughProperty("Label12")]
        internal Label Label12;

        [AccessedThroughProperty("Label11")]
        internal Label Label11;

        [AccessedThroughProperty("Label10")]
        internal Label Label10;

        [AccessedThroughProperty("Label9")]
        internal Label Label9;

        [AccessedThroughProperty("Label8")]
        internal Label Label8;

        [AccessedThroughProperty("Label16")]
        internal Label Label16;

        [AccessedThroughProperty("C1DockingTabPage2")]
        internal C1DockingTabPage C1DockingTabPage2;

        [AccessedThroughProperty("Label13")]
        internal Label Label13;

        [AccessedThroughProperty("C1DockingTab1")]
        internal C1DockingTab C1DockingTab1;

        [AccessedThroughProperty("C1DockingTabPage1")]
        internal C1DockingTabPage C1DockingTabPage1;

        [AccessedThroughProperty("Label7")]
        internal Label Label7;

        [AccessedThroughProperty("Label5")]
        internal Label Label5;

        [AccessedThroughProperty("Label6")]
        internal Label Label6;

        [AccessedThroughProperty("Label3")]
        internal Label Label3;

        [AccessedThroughProperty("Label1")]
        internal Label Label1;

        [AccessedThroughProperty("Label4")]
        internal Label Label4;

        [AccessedThroughProperty("Label2")]
        internal Label Label2;

        [AccessedThroughProperty("ActCancel")]
        internal C1Button ActCancel;

        [AccessedThroughProperty("btnOK")]
        internal C1Button btnOK;

        [AccessedThroughProperty("grdDebit")]
        private C1FlexGrid grdDebit;

        [AccessedThroughProperty("grdCredit")]
        private C1FlexGrid grdCredit;

        [AccessedThroughProperty("cmbAccounts")]
        private C1Combo cmbAccounts;

        [AccessedThroughProperty("cmbDescription")]
        private C1Combo cmbDescription;

        [AccessedThroughProperty("cmbDept")]
        private C1Combo cmbDept;

        [AccessedThroughProperty("txtVendorID")]
        private C1TextBox txtVendorID;

        [AccessedThroughProperty("txtVendorName")]
        private C1TextBox txtVendorName;

        [AccessedThroughProperty("txtFederalID")]
        private C1TextBox txtFederalID;

        [AccessedThroughProperty("txtDiscountPercentage")]
        private C1TextBox txtDiscountPercentage;

        [AccessedThroughProperty("txtDaysDiscount")]
        private C1TextBox txtDaysDiscount;

        [AccessedThroughProperty("txtPaymentTerms")]
        private C1TextBox txtPaymentTerms;

        [AccessedThroughProperty("txtComments")]
        private C1TextBox txtComments;

        [AccessedThroughProperty("txtReferenceNumber")]
        private C1TextBox txtReferenceNumber;

        [AccessedThroughProperty("maskedPhoneNumber")]
        private MaskedTextBox maskedPhoneNumber;

        [AccessedThroughProperty("maskedZipCode")]
        private MaskedTextBox maskedZipCode;

        [AccessedThroughProperty("txtCity")]
        private C1TextBox txtCity;

        [AccessedThroughProperty("txtAddressLine2")]
        private C1TextBox txtAddressLine2;

        [AccessedThroughProperty("txtAddressLine1")]
        private C1TextBox txtAddressLine1;

        [AccessedThroughProperty("cmbStates")]
        private C1Combo cmbStates;

        [AccessedThroughProperty("cmbBoxNumber")]
        private C1Combo cmbBoxNumber;

        [AccessedThroughProperty("cmb1099")]
        private C1Combo cmb1099;

        [AccessedThroughProperty("C1ContextMenu1")]
        private C1ContextMenu c1ContextMenu1;

        [AccessedThroughProperty("c1CommandLink1")]
        private C1CommandLink c1CommandLink1;

        [AccessedThroughProperty("c1CommandHolder1")]
        private C1CommandHolder c1CommandHolder1;

        [AccessedThroughProperty("C1ContextMenu2")]
        private C1ContextMenu c1ContextMenu2;

        [AccessedThroughProperty("c1CommandLink2")]
        private C1CommandLink c1CommandLink2;

        [AccessedThroughProperty("deleteRowFromDebit")]
        private C1Command deleteRowFromDebit;

        [AccessedThroughProperty("deleteRowFromCredit")]
        private C1Command deleteRowFromCredit;

        [AccessedThroughProperty("label17")]
        internal Label label17;

        [AccessedThroughProperty("label18")]
        internal Label label18;

        /// <summary>
        /// NoInlining stops the JIT from inlining this constructor; the other constructors and
        /// NewMainVendorForm carry the same attribute.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmAddNewMainVendor()
        {
            // Runs only InitializeComponent. None of the Init steps, combo setup or grid setup
            // happen, so the lists and glSetup stay null.
            InitializeComponent();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmAddNewMainVendor(string vendorID)
        {
            InitializeComponent();
            InitStyles();
            // This is the only path that passes the string id on. InitMainVendor runs before
            // InitData and before the combo setup.
            InitMainVendor(vendorID);
            InitData();
            InitCmbState();
            InitCmb1099();
            InitCmbAccounts();
            InitCmbDescriptions();
            InitCmbDept();
            // Here NewMainVendorForm runs before SetCombosInGrid, while the long constructor calls
            // SetCombosInGrid before it branches.
            NewMainVendorForm();
            SetCombosInGrid();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void NewMainVendorForm()
        {
            // Puts the first entry of list1099 into the 1099 combo's text. Indexing an empty list
            // would throw ArgumentOutOfRangeException.
            cmb1099.Text = list1099[0];
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmAddNewMainVendor(long idVendor)
        {
            InitializeComponent();
            // The id is stored before InitStyles, so every following Init step and the branch
            // below see the caller's value.
            idVendorCurrent = idVendor;
            InitStyles();
            InitData();
            InitCmbState();
            InitCmb1099();
            InitCmbAccounts();
            InitCmbDescriptions();
            InitCmbDept();
            // Runs on both the new and the update path, before the branch.
            SetCombosInGrid();
            // Zero selects new entry. For example, new frmAddNewMainVendor(0L) calls
            // NewMainVendorForm, while 42L, and likewise any negative id, calls
            // UpdateMainVendorEntryForm.
            if (idVendor == 0L)
            {
                NewMainVendorForm();
            }
            else
            {
                // Reached for every nonzero id. Unlike the string constructor, this path never
                // calls InitMainVendor.
                UpdateMainVendorEntryForm();
            }
        }
    }
}
