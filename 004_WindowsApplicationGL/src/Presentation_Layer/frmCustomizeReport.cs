/*
 * Edits the header and footer text that one general-ledger report prints: its title, a prepared-by
 * line, a closing statement and a date-and-time stamp. The constructor picks the report by its
 * ReportChoice number and gets the list of all reports' settings, either built in memory or read
 * from the XML file. It fills the text boxes and the white preview labels from the chosen entry,
 * and it takes the prepared-by and closing text from the GL setup record when that entry has never
 * been saved. KeyUp handlers keep the preview labels in step while the user types. Save writes the
 * whole list back to the file, and Preview sends the unsaved text straight to the matching report
 * form.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;
using C1.Win.C1Input;
using WindowsApplication_GL.Business_Layer;
using System.Xml.Serialization;
using System.IO;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmCustomizeReport : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Its only use here is in InitData, which loads the GL setup record from it.
        /// </summary>
        private GLController glc = new GLController();
        /// <summary>
        /// Set by InitData and read whenever prepared-by and closing-statement defaults are needed,
        /// so InitData must run before GLCustomReportUpdate or SetCustomReportDefaultValues.
        /// </summary>
        private GLSetupTable glSetUp = null;
       
        /// <summary>
        /// Holds one entry per report, and methods index it by list position, not by looking up
        /// reportIndex. It stays empty under the parameterless constructor.
        /// </summary>
        private List<GLCustomReportInfo> glCustomReportInfoEntries = new List<GLCustomReportInfo>();
        /// <summary>
        /// Holds the ReportChoice number of the report being edited. It is also used as the list
        /// position, and it stays -1 under the parameterless constructor, so saving from that state
        /// would index the list at -1 and throw.
        /// </summary>
        private int reportSelectedIndex = -1;

        /// <summary>
        /// Holds the full path of the XML file that Save writes and the second constructor reads.
        /// InitData sets it.
        /// </summary>
        private string glCustomReportsXmlFile = string.Empty;

        // Constructor - This constructor simply initializes components of the form and data is initialized here
        public frmCustomizeReport()
        {
            // The controls must exist before anything here or later writes to their Text
            // properties.
            InitializeComponent();

            // Loads only the setup record and the file path. No report is chosen, so the form
            // shows the designer's empty text.
            InitData();
        }

        // Constructor - This constructor setups up everything once the mdi-parent form invokes this from the preferences menu
        // either with no XML file (initial creation of file) or reading items from an existing one to continue doing updates
        public frmCustomizeReport(List<GLCustomReportInfo> customReportInfoEntries, int indexToReport)
        {
            // The controls are created first because the later steps write straight into them.
            InitializeComponent();

            // InitData must run before either branch below, since both read glSetUp and the else
            // branch opens glCustomReportsXmlFile.
            InitData();

            // This is set before the branches so that the Bank Reconciliation check and the else
            // branch can both use it as the list position.
            reportSelectedIndex = indexToReport;

            // Bank Reconciliation
            if (reportSelectedIndex == (int)ReportOptions.ReportChoice.BankReconcilation)
            {
                // This disables Preview, and PreviewCustomReportHandler has an empty case for this
                // report, so a click would do nothing anyway.
                btnPreview.Enabled = false;
                // The title cannot be edited for this report, but Save still stores whatever the
                // box holds.
                txtTitle.Enabled = false;
                lblBankReconcilationInfo.Visible = true;
                lblBankReconcilationInfo.Text = "Only preview for the Bank Reconciliation Report is available";
            }

            // No file, create an initial default one to work with after this constructor
            if (customReportInfoEntries == null)
            {
                // A null list means no saved file is expected. A fresh list is built whose
                // positions follow the ID order 0 to 18 shown in CreateAListOfGLCustomReportInfo.
                glCustomReportInfoEntries = CreateAListOfGLCustomReportInfo();

                // Passes a recognized ReportChoice number through unchanged. An unknown number
                // becomes -1, and the list access on the next line then throws
                // ArgumentOutOfRangeException.
                reportSelectedIndex = SelectReport(indexToReport);

                // A fresh entry has no prepared-by or closing text, so it takes both from the GL
                // setup record and is stamped with the current date and time.
                glCustomReportInfoEntries = GLCustomReportUpdate(glCustomReportInfoEntries, reportSelectedIndex);

                // This shows the built-in name from the list together with the setup text just
                // copied in.
                GLCustomReportDisplay(glCustomReportInfoEntries[reportSelectedIndex]);
            }
            
            // Read an existing file and try to see if any custom report items changed values and if they did
            // they are then displayed on the form
            else
            {
                // Beginning of the Business Logic Code
                glCustomReportInfoEntries = ReadGLReportsXmlFile(glCustomReportsXmlFile);

                // Only whether the passed list is null matters. The entries are reloaded from the
                // file, and FileMode.Open throws if the file is not there. The lookup here is by
                // reportIndex, while the update below goes by list position.
                GLCustomReportInfo reportToUpdate = glCustomReportInfoEntries.Find(i => i.reportIndex == indexToReport); 
                // End of the Business Logic Code

                // unlikely for this to be null, but check to be sure
                if (reportToUpdate != null)
                {
                    // True only after a Save. The stored text is then shown as saved, without
                    // being refreshed from setup.
                    if (reportToUpdate.changedValues)
                    {
                        GLCustomReportDisplay(reportToUpdate);
                    }
                    else
                    {
                        // The entry was never saved, so prepared-by, closing statement and time
                        // are refreshed from setup. The update goes by list position, so it
                        // changes reportToUpdate only if that position holds the same entry, as it
                        // does when the file keeps the 0 to 18 order.
                        glCustomReportInfoEntries = GLCustomReportUpdate(glCustomReportInfoEntries, reportSelectedIndex);
                        // The title comes from the file's stored reportName, and the other fields
                        // come from whatever the update above wrote into this entry.
                        GLCustomReportDisplay(reportToUpdate);
                    }
                }
            }
        }

        /// <summary>
        /// Changes the entry at position indexToReport in place and returns the same list instance,
        /// so assigning the result back is the same as keeping the argument. reportName and
        /// changedValues are left alone.
        /// </summary>
        private List<GLCustomReportInfo> GLCustomReportUpdate(List<GLCustomReportInfo> customReportInfoEntries, int indexToReport)
        {
            // This takes the text from glSetUp, so InitData must have run first.
            customReportInfoEntries[indexToReport].preparedBy = glSetUp.preparedBy;
            customReportInfoEntries[indexToReport].closingStatement = glSetUp.closingStatement;
            // Builds a culture-dependent stamp in the form "<short date> at <long time>".
            // DateTime.Now is read twice, so the two parts come from separate clock reads.
            customReportInfoEntries[indexToReport].dateAndTime = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();

            return customReportInfoEntries;
        }

        /// <summary>
        /// This overload copies every user-editable field from reportInfoToUpdate into the entry at
        /// list position indexToReport. reportIndex is not copied, so the entry keeps its own
        /// report number even though reportInfoToUpdate never sets one.
        /// </summary>
        private List<GLCustomReportInfo> GLCustomReportUpdate(List<GLCustomReportInfo> customReportInfoEntries, GLCustomReportInfo reportInfoToUpdate, int indexToReport)
        {
            customReportInfoEntries[indexToReport].reportName = reportInfoToUpdate.reportName;
            customReportInfoEntries[indexToReport].dateAndTime = reportInfoToUpdate.dateAndTime;
            customReportInfoEntries[indexToReport].preparedBy = reportInfoToUpdate.preparedBy;
            customReportInfoEntries[indexToReport].closingStatement = reportInfoToUpdate.closingStatement;
            // Carries the true set by Save into the list, so the next opening shows the saved text
            // without refreshing it.
            customReportInfoEntries[indexToReport].changedValues = reportInfoToUpdate.changedValues;

            return customReportInfoEntries;
        }

        private void DateAndTimeInfo()
        {

        }

        // This method initializes all the extra values that we need to fill in at the form. We read all the initial values the user has filled in
        // the GL Setup form, and we glCustomReportsXmlFile with the name of the file we want to use to save all the updates done in this form
        private void InitData()
        {
            // Reads the setup values used later as defaults for prepared-by and closing statement.
            glSetUp = glc.populateGLSetup();

            // The same file the report selection and the report options read (GLCustomReportInfo.xml).
            glCustomReportsXmlFile = VeltaTec.bankRecPath + Constants.GL_CUSTOM_REPORTS_XML_FILENAME;
        }

        // This save the custom report information of the form to the xml file linked to it
        private void SaveGLCustomReportInfo()
        {
            // Builds a temporary entry from the text boxes. Its reportIndex is never set, and the
            // overload used below does not copy it.
            GLCustomReportInfo reportToAdd = new GLCustomReportInfo();

            // make the text displayed on the Title TextBox all in uppercase
            txtTitle.Text = txtTitle.Text.ToUpper();
            // The title has already been uppercased, so the saved name matches the uppercase
            // preview that txtTitle_KeyUp shows.
            reportToAdd.reportName = txtTitle.Text;
            reportToAdd.preparedBy = txtPreparedBy.Text;
            reportToAdd.closingStatement = txtClosingStatement.Text;
            // Stored as the literal box text, which may be an empty string after Clear or a stamp
            // from Set.
            reportToAdd.dateAndTime = txtDateTime.Text;
            // Marks the entry as user-saved. The second constructor then skips refreshing it from
            // setup.
            reportToAdd.changedValues = true;

            // Writes into position reportSelectedIndex of the shared list. The whole list, not
            // just this entry, is then serialized.
            glCustomReportInfoEntries = GLCustomReportUpdate(glCustomReportInfoEntries, reportToAdd, reportSelectedIndex);

            var xs = new XmlSerializer(typeof(List<GLCustomReportInfo>));
            // StreamWriter opens the file for overwrite, so each save replaces the entire file
            // with the current list.
            var writer = new StreamWriter(glCustomReportsXmlFile);
            try
            {
                xs.Serialize(writer, glCustomReportInfoEntries);
            }
            catch (Exception ex)
            {
                // Serialization errors are shown here and not rethrown, so btnSave_Click goes on
                // to its success message.
                MessageBox.Show(ex.ToString());
            }

            // The file is only complete after Close flushes the writer's buffer.
            writer.Close();
        }

        // This reads the custom report information of the existing xml file
        private List<GLCustomReportInfo> ReadGLReportsXmlFile(string fileName)
        {
            // The XML root must be a serialized List<GLCustomReportInfo>, the same shape
            // SaveGLCustomReportInfo writes.
            var xmlSerializer = new XmlSerializer(typeof(List<GLCustomReportInfo>));
            // Opens read-only and lets other readers share the file. A missing file throws here,
            // before Deserialize is reached.
            var readFileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            var readCustomReportsInfo = (List<GLCustomReportInfo>)xmlSerializer.Deserialize(readFileStream);
            readFileStream.Close();

            return readCustomReportsInfo;
        }

        // This displays the GLCustomReportInfo
        private void GLCustomReportDisplay(GLCustomReportInfo glCustomReportInfo)
        {
            // Each chained assignment sets the text box first and then copies that value to its
            // preview label. The title label is not uppercased here, unlike in txtTitle_KeyUp.
            lblTitleDisplay.Text = txtTitle.Text = glCustomReportInfo.reportName;
            lblPreparedByDisplay.Text = txtPreparedBy.Text = glCustomReportInfo.preparedBy;
            lblClosingStatementDisplay.Text = txtClosingStatement.Text = glCustomReportInfo.closingStatement;
            lblDateAndTimeDisplay.Text = txtDateTime.Text = glCustomReportInfo.dateAndTime;
        }

        // This set the GLCustomReportInfo initial or default values (Called when the form is reset)
        private GLCustomReportInfo SetCustomReportDefaultValues()
        {
            // Builds defaults for reset: setup text plus the built-in report name. The shared list
            // is not touched, so a reset lasts only until the form closes unless Save follows.
            GLCustomReportInfo reportInfo = new GLCustomReportInfo();
            reportInfo.preparedBy = glSetUp.preparedBy;
            reportInfo.closingStatement = glSetUp.closingStatement;
            // An unknown reportSelectedIndex yields string.Empty, which leaves the title box and
            // label blank.
            reportInfo.reportName = GetReportName(reportSelectedIndex);

            lblTitleDisplay.Text = txtTitle.Text = reportInfo.reportName;
            lblPreparedByDisplay.Text = txtPreparedBy.Text = reportInfo.preparedBy;
            lblClosingStatementDisplay.Text = txtClosingStatement.Text = reportInfo.closingStatement;
            // The new time stamp goes only to the controls. The returned object's dateAndTime is
            // never set.
            lblDateAndTimeDisplay.Text = txtDateTime.Text = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();

            return reportInfo;
        }

        /// <summary>
        /// Mirrors each keystroke to the preview label in uppercase, the form Save will store.
        /// </summary>
        private void txtTitle_KeyUp(object sender, KeyEventArgs e)
        {
            lblTitleDisplay.Text = txtTitle.Text.ToUpper();
        }

        /// <summary>
        /// Copies the text to the preview as typed, with no change of case.
        /// </summary>
        private void txtPreparedBy_KeyUp(object sender, KeyEventArgs e)
        {
            lblPreparedByDisplay.Text = txtPreparedBy.Text;
        }

        private void txtClosingStatement_KeyUp(object sender, KeyEventArgs e)
        {
            lblClosingStatementDisplay.Text = txtClosingStatement.Text;
        }

        /// <summary>
        /// Mirrors typed text to the date preview, though the designer disables this box, so the
        /// Set and Clear buttons normally supply its value.
        /// </summary>
        private void txtDateTime_KeyUp(object sender, KeyEventArgs e)
        {
            lblDateAndTimeDisplay.Text = txtDateTime.Text;
        }

        /// <summary>
        /// The order is save, confirm, close. The success message shows even when serialization
        /// failed, since that error is handled inside SaveGLCustomReportInfo.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            SaveGLCustomReportInfo();

            MessageBox.Show("Report customized was successfully saved!", "Operation Complete",
                MessageBoxButtons.OK, MessageBoxIcon.Information);

            this.Close();
        }

        private void btnReset_Click(object sender, EventArgs e)
        {
            // The returned defaults are discarded, because the method has already written them
            // into the controls.
            SetCustomReportDefaultValues();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Closes without writing anything, so any edits made since opening are lost.
            this.Close();
        }

        private void btnPreview_Click(object sender, EventArgs e)
        {
            PreviewCustomReportHandler();
        }

        /// <summary>
        /// Previews using the current, unsaved text box values rather than the stored list, so the
        /// user can try changes before saving.
        /// </summary>
        private void PreviewCustomReportHandler()
        {
            ReportOptions reportOptions = new ReportOptions();

            GLCustomReportInfo customReportInfo = new GLCustomReportInfo();
            customReportInfo.reportName = txtTitle.Text;
            customReportInfo.preparedBy = txtPreparedBy.Text;
            customReportInfo.closingStatement = txtClosingStatement.Text;
            customReportInfo.dateAndTime = txtDateTime.Text;
            // Marked as changed so the report form receives the same flag a saved entry would
            // carry.
            customReportInfo.changedValues = true;

            // Start and end are both set to now, so each preview covers a single moment rather
            // than a chosen period.
            reportOptions.startDate = DateTime.Now;
            reportOptions.endDate = DateTime.Now;

            // These case numbers are the ReportChoice IDs listed in CreateAListOfGLCustomReportInfo.
            // Any other value matches no case and does nothing.
            switch (reportSelectedIndex)
            {
                // Each case sets department 0 and a report tag, then constructs the matching
                // report form with these options and the custom text.
                case (int)ReportOptions.ReportChoice.IncomeStatement:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "IncomeStatement";

                    frmReportPLNew frmPl = new frmReportPLNew(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.ComparativeIncomeStatement:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "ComparativeIncomeStatement";

                    frmReportPLComparativeNew frmComparativePl = new frmReportPLComparativeNew(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.BudgetComparativeIncomeStatement:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "BudgetComparativeIncomeStatement";

                    frmReportBudgetComparativeIncomeStatementNew frmBudgetComparativeIncomeStatement = new frmReportBudgetComparativeIncomeStatementNew(reportOptions, customReportInfo);

                    break;

                // This case tags the options with "5Years", not a name matching the case.
                case (int)ReportOptions.ReportChoice.Month12:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "5Years";

                    frmReportPL12Month frm12MonthReport = new frmReportPL12Month(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheet:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "BalanceSheet";

                    frmReportBalanceSheet frmBalanceSheet = new frmReportBalanceSheet(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheetComparative:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "BalanceSheetComparative";

                    frmReportBalanceSheetComparative frmComparativeBalanceSheet = new frmReportBalanceSheetComparative(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatement:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "CashFlowStatement";

                    frmReportCashFlowStament frmCashFlowStatement = new frmReportCashFlowStament(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatementComparative:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "CashFlowStatementComparative";

                    frmReportCashFlowStatementComparative frmComparativeCashFlowStatement = new frmReportCashFlowStatementComparative(reportOptions, customReportInfo);

                    break;

                // Chart of Accounts and GL Activity build the same form type, frmReportGL. Only
                // optionsChosen tells them apart.
                case (int)ReportOptions.ReportChoice.ChartOfAccounts:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "ChartOfAccounts";

                    frmReportGL frmChartOfAccounts = new frmReportGL(reportOptions, customReportInfo);

                    break;

                case (int)ReportOptions.ReportChoice.GLActivityReport:
                    reportOptions.idDept = 0;
                    reportOptions.optionsChosen = "GLActivityReport";

                    frmReportGL glActivity = new frmReportGL(reportOptions, customReportInfo);

                    break;

                // Does nothing for Bank Reconciliation. Values with no case, such as BegBalReport
                // or the verify reports, also fall through and do nothing.
                case (int)ReportOptions.ReportChoice.BankReconcilation:

                    break;
            }
        }

        // This method creates a List of GLCustomReportInfo (CLASS), all its values are hardcoded,
        // named accordingly to how the user interface looks and its respective index number.
        // The index numbers are very important because they help track which report is being selected
        // in order to do the right preview, for example.
        public List<GLCustomReportInfo> CreateAListOfGLCustomReportInfo()
        {
            // Builds 19 entries, IDs 0 to 18, in ascending order. Other methods rely on list
            // position equal to reportIndex, so inserting or reordering entries would shift every
            // index lookup.
            List<GLCustomReportInfo> reportInfoBuild = new List<GLCustomReportInfo>();
            GLCustomReportInfo item = null;

            // Beginning Balances Report - ID: 0
            item = new GLCustomReportInfo();
            // Only reportIndex and reportName are set. preparedBy, closingStatement and
            // dateAndTime keep whatever GLCustomReportInfo starts with until GLCustomReportUpdate
            // fills them.
            item.reportIndex = (int)ReportOptions.ReportChoice.BegBalReport;
            // Each name here must match the one GetReportName returns for the same ID, or Reset
            // would show a different title than a new file would.
            item.reportName = "Beg. Balance by Bank Account";
            reportInfoBuild.Add(item);

            // Year End Income Statement Report - ID: 1
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseCurrent;
            item.reportName = "Year End Income Statement (Current Year Net Income)";
            reportInfoBuild.Add(item);

            // Year End Income Statement Report - ID: 2
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseReEntry;
            item.reportName = "Year End Income Statement (Reenter Net Income)";
            reportInfoBuild.Add(item);

            // Income Statement Report - ID: 3
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.IncomeStatement;
            item.reportName = "Income Statement";
            reportInfoBuild.Add(item);

            // Comparative Income Statement - ID: 4
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.ComparativeIncomeStatement;
            item.reportName = "Comparative Income Statement";
            reportInfoBuild.Add(item);

            // Budget Comparative Income Statement - ID: 5
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.BudgetComparativeIncomeStatement;
            item.reportName = "Budget Comparative Income Statement";
            reportInfoBuild.Add(item);

            // 12 Month Income Statement - ID: 6
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.Month12;
            item.reportName = "12 Month Income Statement";
            reportInfoBuild.Add(item);

            // Balance Sheet - ID: 7
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.BalanceSheet;
            item.reportName = "Balance Sheet";
            reportInfoBuild.Add(item);

            // Comparative Balance Sheet - ID: 8
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.BalanceSheetComparative;
            item.reportName = "Comparative Balance Sheet";
            reportInfoBuild.Add(item);

            // Cash Flow Statement - ID: 9
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.CashFlowStatement;
            item.reportName = "Cash Flow Statement";
            reportInfoBuild.Add(item);

            // Comparative Cash Flow Statement - ID: 10
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.CashFlowStatementComparative;
            item.reportName = "Comparative Cash Flow Statement";
            reportInfoBuild.Add(item);

            // Chart of Accounts - ID: 11
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.ChartOfAccounts;
            item.reportName = "Chart of Accounts";
            reportInfoBuild.Add(item);

            // GL Activity Report - ID: 12
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.GLActivityReport;
            item.reportName = "GL Activity by Account";
            reportInfoBuild.Add(item);

            // Bank Reconcilation Report - ID: 13
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.BankReconcilation;
            // The spelling "Reconcilation" is the same in GetReportName, so both produce identical
            // text.
            item.reportName = "Bank Reconcilation";
            reportInfoBuild.Add(item);

            // Adjust Year End - ID: 14
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.AdjustYearEnd;
            item.reportName = "Adjust Year End";
            reportInfoBuild.Add(item);

            // Verify Accounts - ID: 15
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.VerifyAccounts;
            item.reportName = "Verify Accounts";
            reportInfoBuild.Add(item);

            // Verify GL_Entries - ID: 16
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.VerifyGLEntries;
            item.reportName = "Verify G/L Entries";
            reportInfoBuild.Add(item);

            // Verify Net Income - ID: 17
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.VerifyNetIncome;
            item.reportName = "Verify Net Income";
            reportInfoBuild.Add(item);

            // Rennovik Lumber Cost Custom Report - ID: 18
            item = new GLCustomReportInfo();
            item.reportIndex = (int)ReportOptions.ReportChoice.RennovikLumberCost;
            item.reportName = "Rennovik Lumber Cost Custom Report";
            reportInfoBuild.Add(item);

            return reportInfoBuild;
        }

        // This works with a switch so it can return the right report name depending
        // on the index it receives
        private string GetReportName(int indexToReport)
        {
            // Stays string.Empty when no case matches, for example for -1 from the parameterless
            // constructor.
            string reportName = string.Empty;

            // This switch duplicates the names in CreateAListOfGLCustomReportInfo, so a new report
            // needs a case here and an entry there.
            switch (indexToReport)
            {
                case (int)ReportOptions.ReportChoice.BegBalReport:
                    reportName = "Beg. Balance by Bank Account";
                    break;

                case (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseCurrent:
                    reportName = "Year End Income Statement (Current Year Net Income)";
                    break;

                case (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseReEntry:
                    reportName = "Year End Income Statement (Reenter Net Income)";
                    break;

                case (int)ReportOptions.ReportChoice.IncomeStatement:
                    reportName = "Income Statement";
                    break;

                case (int)ReportOptions.ReportChoice.ComparativeIncomeStatement:
                    reportName = "Comparative Income Statement";
                    break;

                case (int)ReportOptions.ReportChoice.BudgetComparativeIncomeStatement:
                    reportName = "Budget Comparative Income Statement";
                    break;

                case (int)ReportOptions.ReportChoice.Month12:
                    reportName = "12 Month Income Statement";
                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheet:
                    reportName = "Balance Sheet";
                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheetComparative:
                    reportName = "Comparative Balance Sheet";
                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatement:
                    reportName = "Cash Flow Statement";
                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatementComparative:
                    reportName = "Comparative Cash Flow Statement";
                    break;

                case (int)ReportOptions.ReportChoice.ChartOfAccounts:
                    reportName = "Chart of Accounts";
                    break;

                case (int)ReportOptions.ReportChoice.GLActivityReport:
                    reportName = "GL Activity by Account";
                    break;

                case (int)ReportOptions.ReportChoice.BankReconcilation:
                    reportName = "Bank Reconcilation";
                    break;

                case (int)ReportOptions.ReportChoice.AdjustYearEnd:
                    reportName = "Adjust Year End";
                    break;

                case (int)ReportOptions.ReportChoice.VerifyAccounts:
                    reportName = "Verify Accounts";
                    break;

                case (int)ReportOptions.ReportChoice.VerifyGLEntries:
                    reportName = "Verify G/L Entries";
                    break;

                case (int)ReportOptions.ReportChoice.VerifyNetIncome:
                    reportName = "Verify Net Income";
                    break;

                case (int)ReportOptions.ReportChoice.RennovikLumberCost:
                    reportName = "Rennovik Lumber Cost Custom Report";
                    break;
            }

            return reportName;
        }

        // This works with a switch so it can return an index equal to what it's expected
        // depending on what we ask from it (mainly from a param with the same value)
        private int SelectReport(int indexToReport)
        {
            // This local shadows the field of the same name. The field changes only when the
            // caller assigns the return value.
            int reportSelectedIndex = -1;

            // Each case returns its own value. IncomeStatement in gives IncomeStatement out, while
            // an unknown number such as 99 falls through and returns -1. This filters unknown
            // numbers rather than mapping one value to another.
            switch (indexToReport)
            {
                case (int)ReportOptions.ReportChoice.BegBalReport:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.BegBalReport;
                    break;

                case (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseCurrent:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseCurrent;
                    break;

                case (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseReEntry:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.YearEndNetIncomeExpenseReEntry;
                    break;

                case (int)ReportOptions.ReportChoice.IncomeStatement:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.IncomeStatement;
                    break;

                case (int)ReportOptions.ReportChoice.ComparativeIncomeStatement:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.ComparativeIncomeStatement;
                    break;

                case (int)ReportOptions.ReportChoice.BudgetComparativeIncomeStatement:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.BudgetComparativeIncomeStatement;
                    break;

                case (int)ReportOptions.ReportChoice.Month12:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.Month12;
                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheet:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.BalanceSheet;
                    break;

                case (int)ReportOptions.ReportChoice.BalanceSheetComparative:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.BalanceSheetComparative;
                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatement:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.CashFlowStatement;
                    break;

                case (int)ReportOptions.ReportChoice.CashFlowStatementComparative:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.CashFlowStatementComparative;
                    break;

                case (int)ReportOptions.ReportChoice.ChartOfAccounts:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.ChartOfAccounts;
                    break;

                case (int)ReportOptions.ReportChoice.GLActivityReport:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.GLActivityReport;
                    break;

                case (int)ReportOptions.ReportChoice.BankReconcilation:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.BankReconcilation;
                    break;

                case (int)ReportOptions.ReportChoice.AdjustYearEnd:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.AdjustYearEnd;
                    break;

                case (int)ReportOptions.ReportChoice.VerifyAccounts:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.VerifyAccounts;
                    break;

                case (int)ReportOptions.ReportChoice.VerifyGLEntries:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.VerifyGLEntries;
                    break;

                case (int)ReportOptions.ReportChoice.VerifyNetIncome:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.VerifyNetIncome;
                    break;

                case (int)ReportOptions.ReportChoice.RennovikLumberCost:
                    reportSelectedIndex = (int)ReportOptions.ReportChoice.RennovikLumberCost;
                    break;
            }

            return reportSelectedIndex;
        }

        // Clears a date and time
        private void btnClearDateTime_Click(object sender, EventArgs e)
        {
            // Clears both the box and the preview. Save then stores an empty string, which a saved
            // entry keeps on later openings.
            lblDateAndTimeDisplay.Text = txtDateTime.Text = string.Empty;
        }

        // Sets the date and time
        private void btnSetDateTime_Click(object sender, EventArgs e)
        {
            // Builds the same "<short date> at <long time>" stamp as GLCustomReportUpdate, so
            // newly built and manually stamped entries share one format.
            lblDateAndTimeDisplay.Text = txtDateTime.Text = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();
        }
    }
}
