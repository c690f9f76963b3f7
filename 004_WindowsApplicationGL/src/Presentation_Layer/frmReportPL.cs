/*
 * Builds the data for a profit-and-loss report form: each constructor with report options records
 * its inputs, runs InitializeComponent, loads data through initData, and then calls printTheReport
 * with the options. initData fills the fields from the GLController: the GL setup, the chart of
 * accounts, the group accounts, the departments, the business info and the year end. It also
 * adjusts what it loaded: sub-group headers get the id of their enclosing group, the merge
 * department is dropped, and consolidation ranges that do not end above their own account are
 * cleared.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using C1.C1Report;
using C1.C1Pdf;

namespace WindowsApplication_GL.Presentation_Layer
{
	/// <summary>
	/// Summary description for frmReportPL.
	/// </summary>
	public partial class frmReportPL : System.Windows.Forms.Form
	{
		/// <summary>
		/// Read once, from the static setting, when the form is constructed.
		/// </summary>
		private string reportPath = Business_Layer.VeltaTec.reportPath;
		private Business_Layer.GLController glc = new Business_Layer.GLController();
		private Business_Layer.GLSetupTable glSetUp = null;
		private Business_Layer.GLLog glErrorLog = null;
		/// <summary>
		/// The report lists start as null and are filled by later steps.
		/// </summary>
		private List< Business_Layer.ReportPLTable > acctEntriesYTDAsOf = null;
		private List< Business_Layer.ReportPLTable > acctEntriesFromTo = null;
		private List< Business_Layer.ReportPLTable > inventoryEntriesYTD = null;
		private List< Business_Layer.ReportPLTable > acctEntriesYTDAsOfALL = null;
		private List< Business_Layer.ReportPLTable > acctEntriesFromToALL = null;
		private List< Business_Layer.GLMasterTable > masterEntriesALL = null;
		private List< Business_Layer.ChartOfAccountsTable > coas = null;
		private List< Business_Layer.GLGroupChartOfAccountsTable > gcoas = null;
		private List< Business_Layer.GLGroupChartOfAccountsTable > subHeaders = null;
		private List< Business_Layer.GLMasterTable > masterEntries = null;
		private List< Business_Layer.MainDepartmentsTable > depts = null;
		private List< Business_Layer.ReportPLTable > salesOrIncome = null;
		private List< Business_Layer.ReportPLTable > costOfSales = null;
		private List< Business_Layer.ReportPLTable > operatingExpense = null;
		private List< Business_Layer.ReportPLTable > otherIncome = null;
		private List< Business_Layer.ReportPLTable > otherExpenses = null;
		private List< Business_Layer.ReportPLTable > provisionForTax = null;
		private Business_Layer.MainBusinessInfoTable mainBusinessInfo = null;
		private Business_Layer.GLCustomReportInfo customerReportInfo = null;
		private bool hidePercentSign = false;
		private bool inventorySetup = false;
		private bool includeAccountNumbers = false;
		/// <summary>
		/// Starts as an empty list, so it is never null even when the setup names no page-break
		/// accounts.
		/// </summary>
		private List< float > pageBreakAcctNumbers = new List< float >();
		private string yearEndMonth = String.Empty;
		// The indents of the supporting schedule's rows (with account numbers, spaceTwo), as the
		// New statement writes them, and the year-end months, the calendar year's first.
		private readonly string spaceOne = "      ";
		private readonly string spaceTwo = "    : ";
		private readonly string[] gridMonths = { "12", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11" };
		private System.ComponentModel.IContainer components = null;
		public frmReportPL()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}


		/// <summary>
		/// The inventory flag is set before initData and printTheReport run, so both steps see it.
		/// </summary>
		public frmReportPL( Business_Layer.ReportOptions options, bool inventory )
		{
			//
			// Required for Windows Form Designer support
			//
			inventorySetup = inventory;

			InitializeComponent();

			initData();
			printTheReport(options);
		}

        /// <summary>
        /// This overload leaves inventorySetup at false.
        /// </summary>
        public frmReportPL(Business_Layer.ReportOptions options, Business_Layer.GLCustomReportInfo reportInfo)
        {
            //
            // Required for Windows Form Designer support
            //
            customerReportInfo = reportInfo;

            InitializeComponent();

            initData();
            printTheReport(options);
        }
        public frmReportPL(Business_Layer.ReportOptions options, bool inventory, Business_Layer.GLCustomReportInfo glCustomerReportInfo)
        {
            //
            // Required for Windows Form Designer support
            //
            inventorySetup = inventory;
            customerReportInfo = glCustomerReportInfo;

            InitializeComponent();

            initData();
            printTheReport(options);
        }

		private void initData()
		{			
			// The log is created before any data is loaded.
			initGLLog();

			glSetUp = glc.populateGLSetup();
            // An empty year end shows an error and opens the setup dialog modally, then reloads
            // the setup once.
            if(glSetUp.businessYearEnd == String.Empty)
            {
                GLSetupEndOfYearEmpty();
                glSetUp = glc.populateGLSetup();
            }

			coas = glc.populateChartOfAccounts();
			gcoas = glc.populateGroupChartOfAccounts();
			// FindAll returns the same objects that gcoas holds, so setting their ids also changes
			// the matching entries in gcoas.
			subHeaders = gcoas.FindAll( x => x.isSubGroup == true );
			if ( subHeaders.Count != 0 )
			{
				SetGroupIdForSubheaders();
			}
			depts = glc.populateMainDepartments();
			depts = deptSpecialCase( depts );
			mainBusinessInfo = glc.populateMainBusinessInfo();
			yearEndMonth = glc.getYearEndFromGLSetupTable();

			// Page-break account numbers are parsed only when the setup string is non-empty.
			if ( glSetUp.pageBreakAfterAccounts != String.Empty )
			{
				pageBreakAcctNumbers = GetPageBreakAcctNumbers();
			}
			
			verifyChartOfAccounts();
		}

        private void GLSetupEndOfYearEmpty()
        {
            MessageBox.Show("Please, set correct date value in \"Year End\" field." + Environment.NewLine + "Please fill the value \"Year End\" in the setup program.", "GL Setup Error", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error);
            frmGLSetupInformationAndOptions glSetupForm = new frmGLSetupInformationAndOptions();
            glSetupForm.VisualStyle = Business_Layer.VeltaTec.visualStyle;
            glSetupForm.ShowDialog();
        }

		private void SetGroupIdForSubheaders()
		{
			for ( int i = 0 ; i < subHeaders.Count ; i++ )
			{
				subHeaders[ i ].id = GetGroupId( subHeaders[ i ].headerAccount );
			}
		}

		/// <summary>
		/// Returns the id of the first group in gcoas whose header and total accounts strictly
		/// enclose accountNum, or 0 if none does. Because the bounds are strict, a sub-header never
		/// matches its own row. For example, 4100 inside a group running from 4000 to 4999 gets
		/// that group's id.
		/// </summary>
		private long GetGroupId( float accountNum )
		{
			long ret = 0;
			foreach ( Business_Layer.GLGroupChartOfAccountsTable gcoaTable in gcoas )
			{
				if ( accountNum > gcoaTable.headerAccount && accountNum < gcoaTable.totalAccount )
				{
					ret = gcoaTable.id;
					break;
				}
			}
			return ret;
		}
		private List< Business_Layer.MainDepartmentsTable > deptSpecialCase( List< Business_Layer.MainDepartmentsTable > departments )
		{
			// Only the first department whose id equals the converted merge department number is
			// removed. The list passed in is changed in place and then returned.
			int find = departments.FindIndex( x => ( x.departmentID.Equals( Business_Layer.VeltaTec.convertDepartment( Business_Layer.VeltaTec.mergeDeptNum ) ) ) );
			if ( find != -1 )
				departments.RemoveAt( find );
			return departments;
		}

		private void initGLLog()
		{
			glErrorLog = new Business_Layer.GLLog();
		}

		/// <summary>
		/// Changes the loaded account objects in place. Any nonzero consolidate-through value that
		/// is not greater than the account's own number is reset to 0. For example, account 5100
		/// through 5050 becomes 0, while 5100 through 5200 is kept.
		/// </summary>
		private void verifyChartOfAccounts()
		{
			string listOfMessages = string.Empty;
			foreach ( Business_Layer.ChartOfAccountsTable coaTable in coas )

			{
				if ( coaTable.accountConsolidateThru != 0 )
				{
					if ( coaTable.accountNumber >= coaTable.accountConsolidateThru )
					{
						coaTable.accountConsolidateThru = 0;
					}
				}
			}
		}
	}
}
