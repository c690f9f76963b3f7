/*
 * Builds the general ledger report for a date range, an account range and a department choice, and
 * shows it in a print preview. A constructor that receives options first runs initData. initData
 * loads business info, departments, GL setup, the chart of accounts, master opening balances and
 * ledger entries, and filters them by department. printTheReport then picks a handler from the
 * '|'-separated option list. The handlers set the flag fields, get rows from buildDataForGLReport
 * in the regular or special layout (beginning balances, period entries and total lines), and show
 * them through a C1Report definition in a modal preview dialog. The department lists and flags are
 * instance state shared by all these steps, so initData must run before printTheReport.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Xml.Serialization;

using WindowsApplication_GL.Business_Layer;

using C1.C1Report;      // c1 reports
using C1.Win.C1Command;

using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer {
	/// <summary>
	/// Form whose option constructors run the whole report pipeline, modal dialogs included, before
	/// the constructor returns; InitializeComponent gives it only a component container and a
	/// caption.
	/// </summary>
	public class frmReportGLNew : Form {
		/// <summary>
		/// Folder of report definition files, prefixed onto the XML file name in the handlers.
		/// </summary>
		string reportPath;
		/// <summary>
		/// Layout and filtering flags, all false until glReportHandler or glReportHandlerOptionALL
		/// sets them from the option string; nothing resets them, so they hold for the life of the
		/// instance.
		/// </summary>
		bool glReport;
		bool glSpecialFormat;
		bool printTotalsOnly;
		bool extraEntryDescription;
		bool supressCredit;
		bool supressDebit;
		/// <summary>
		/// Account number of the cash account chosen in the options, or 0 when none was chosen or
		/// its id is not in the chart of accounts; compared for equality with entry account numbers
		/// to apply debit and credit suppression.
		/// </summary>
		float accountCashNumber;

		GLController glc;
		MainBusinessInfoTable mainBusinessTable;
		List<MainDepartmentsTable> depts;
		string yearEndMonth;
		/// <summary>
		/// Opening-balance rows and ledger entries for the current department view; the ALL handler
		/// reassigns them per department, and the balance and layout methods read them.
		/// </summary>
		List<GLMasterTable> masterEntries;
		/// <summary>
		/// Lists holding only rows whose department is not 0, filled only when idDept is -2.
		/// </summary>
		List<GLMasterTable> masterEntriesALL;
		List<ReportData> accountGLEntries;
		List<ReportData> accountGLEntriesALL;
		/// <summary>
		/// Chart of accounts, used for the cash account lookup and for the account range of each
		/// layout.
		/// </summary>
		List<ChartOfAccountsTable> coaEntries;
		GLSetupTable glSetUp;
		/// <summary>
		/// Optional header overrides; null unless the three-argument constructor supplied them.
		/// </summary>
		GLCustomReportInfo customerReportInfo;

		/// <summary>
		/// Win32 vertical scroll message number, sent by the wheel handler in
		/// generateTheReportWorkingGreat.
		/// </summary>
		const int WM_VSCROLL = 277;
		IContainer components;

		/// <summary>
		/// Win32 SendMessage import, used to push scroll-line commands to a preview control's
		/// window handle.
		/// </summary>
		[DllImport("user32.dll")]
		static extern IntPtr SendMessage(IntPtr hWnd, int msg, IntPtr wParam, IntPtr lParam);

		/// <summary>
		/// Builds an empty form without loading data or showing a report.
		/// </summary>
		public frmReportGLNew() {
			this.reportPath = VeltaTec.reportPath;
			this.glReport = false;
			this.glSpecialFormat = false;
			this.printTotalsOnly = false;
			this.extraEntryDescription = false;
			this.supressCredit = false;
			this.supressDebit = false;

			this.accountCashNumber = 0;

			this.glc = new GLController();
			this.mainBusinessTable = null;
			this.depts = null;
			this.yearEndMonth = string.Empty;
			this.masterEntries = null;
			this.masterEntriesALL = null;
			this.accountGLEntries = null;
			this.accountGLEntriesALL = null;
			this.coaEntries = null;
			this.glSetUp = null;
			this.customerReportInfo = null;
			this.components = null;

			InitializeComponent();
		}

		/// <summary>
		/// Loads all data for the options and immediately shows the report preview; the preview
		/// blocks on ShowDialog, so this constructor returns only after the preview is closed.
		/// </summary>
		public frmReportGLNew(ReportOptions options) {
			this.reportPath = VeltaTec.reportPath;
			this.glReport = false;
			this.glSpecialFormat = false;
			this.printTotalsOnly = false;
			this.extraEntryDescription = false;
			this.supressCredit = false;
			this.supressDebit = false;

			this.accountCashNumber = 0;

			this.glc = new GLController();
			this.mainBusinessTable = null;
			this.depts = null;
			this.yearEndMonth = string.Empty;
			this.masterEntries = null;
			this.masterEntriesALL = null;
			this.accountGLEntries = null;
			this.accountGLEntriesALL = null;
			this.coaEntries = null;
			this.glSetUp = null;
			this.customerReportInfo = null;
			this.components = null;

			InitializeComponent();

			// initData must come first: printTheReport depends on the yearEndMonth and depts it
			// sets.
			initData(options);
			printTheReport(options);			
		}

		/// <summary>
		/// Same as the options constructor, but buildDataForGLReport may replace the header text
		/// with values from reportInfo.
		/// </summary>
		public frmReportGLNew(ReportOptions options, GLCustomReportInfo reportInfo) {
			this.reportPath = VeltaTec.reportPath;
			this.glReport = false;
			this.glSpecialFormat = false;
			this.printTotalsOnly = false;
			this.extraEntryDescription = false;
			this.supressCredit = false;
			this.supressDebit = false;

			this.accountCashNumber = 0;

			this.glc = new GLController();
			this.mainBusinessTable = null;
			this.depts = null;
			this.yearEndMonth = string.Empty;
			this.masterEntries = null;
			this.masterEntriesALL = null;
			this.accountGLEntries = null;
			this.accountGLEntriesALL = null;
			this.coaEntries = null;
			this.glSetUp = null;
			this.customerReportInfo = null;
			this.components = null;

			// Stored before initData and printTheReport run, because buildDataForGLReport reads it
			// while building rows.
			this.customerReportInfo = reportInfo;

			InitializeComponent();

			initData(options);
			printTheReport(options);
		}

		/// <summary>
		/// Looks up the chart-of-accounts row with this id and stores its account number as the
		/// cash account; if none matches, accountCashNumber stays 0. coaEntries must already be
		/// loaded.
		/// </summary>
		private void SetUpCashAccount(long idCashAccount) {			
			ChartOfAccountsTable chartOfAccount = coaEntries.Find(i => i.id == idCashAccount);
			if (chartOfAccount != null) this.accountCashNumber = chartOfAccount.accountNumber;
		}

	 	/// <summary>
	 	/// Loads everything the report needs into fields. The order matters: GL setup is checked
	 	/// before the year-end month is read, and the chart of accounts is loaded before the cash
	 	/// lookup. The entry query uses options whose start date is moved back to the start of the
	 	/// financial year, so entries before the chosen period are there for beginning balances.
	 	/// </summary>
	 	private void initData(ReportOptions options) {
			mainBusinessTable = glc.populateMainBusinessInfo();
			depts = glc.populateMainDepartments();
			// Drops the placeholder department before anything counts or loops over depts.
			depts = deptSpecialCase(depts);
			glSetUp = glc.populateGLSetup();

			// If the fiscal year has never been set, the setup dialog runs modally and the setup
			// row is then read again; if the user still leaves it empty, no report is built.
			if(glSetUp.businessYearEnd == string.Empty) {
				GLSetupEndOfYearEmpty();
								
				glSetUp = glc.populateGLSetup();
				if (glSetUp.businessYearEnd == string.Empty) return;
			}

			// Later parsed with int.Parse by several methods, so it must hold a month number.
			yearEndMonth = glc.getYearEndFromGLSetupTable();
			coaEntries = glc.populateChartOfAccounts();

			// With id 0 no lookup runs and the cash number stays 0.
			if (options.idCashAccount != 0) SetUpCashAccount(options.idCashAccount);
						
			ReportOptions userOptions = new ReportOptions();
			// The adjusted copy is used only for the entry query; the caller's options keep the
			// user's start date, which the period filter and header use.
			userOptions = changeDateToBeginningOfYear(options);

			masterEntries = glc.populateGLMaster();
			accountGLEntries = glc.populateGLReport(userOptions);
			// Sorted by account, then date, so each account's rows come out in date order when
			// filtered later.
			accountGLEntries = accountGLEntries.OrderBy(i => i.accountNumber).ThenBy(i => i.entryDateReal).ToList();
			
			// -2 leaves the primary lists unfiltered and builds the separate ALL lists; any other
			// value except 0 and -1 keeps only that department.
			if(options.idDept == 0) {
				// everything is kept
			} else if(options.idDept == -1) {
				//
				// default: only the entries of the business itself
				//
				accountGLEntries = accountGLEntries.FindAll(i => i.idDept == 0);
				masterEntries = masterEntries.FindAll(i => i.idDepartment == 0);
			} else if (options.idDept == -2) {
				/*
					<ALL>
				*/

				masterEntriesALL = glc.populateGLMaster();
				// Fetched again with the same adjusted options; department 0 rows are then
				// removed, so these lists hold only real departments.
				accountGLEntriesALL = glc.populateGLReport(userOptions); // need other department info,; therefor ALL

				//
				// put this on the side, so it will be ready later
				//

				accountGLEntriesALL.RemoveAll(i => i.idDept == 0);
				masterEntriesALL.RemoveAll(i => i.idDepartment == 0);

				// Same ordering as the primary list, so per-department filtering keeps date order.
				accountGLEntriesALL = accountGLEntriesALL.OrderBy(i => i.accountNumber).ThenBy(i => i.entryDateReal).ToList();
			} else {
				accountGLEntries = accountGLEntries.FindAll(i => i.idDept == options.idDept);
				masterEntries = masterEntries.FindAll(i => i.idDepartment == options.idDept);
			}
		}

		/// <summary>
		/// Warns that the fiscal year is not set and opens the GL setup form modally; the caller
		/// reads the setup again afterwards.
		/// </summary>
		private void GLSetupEndOfYearEmpty() {
			MessageBox.Show("'BUSINESS FISCAL YEAR START' in GL Setup as never been configured.  This must be done before any 'included user hours' reports are generated.  Click OK to configure on the 'Information Page'.", "'BUSINESS FISCAL YEAR START' HAS NOT BEEN CONFIGURED!", MessageBoxButtons.OK, MessageBoxIcon.Error);

			frmGLSetupInformationAndOptions frmGLSU = new frmGLSetupInformationAndOptions();
			frmGLSU.VisualStyle = VeltaTec.visualStyle;
			frmGLSU.ShowDialog();			
		}

		/// <summary>
		/// Removes the first department whose departmentID is "NA", in place, and returns the same
		/// list; any later entry with that id stays.
		/// </summary>
		private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments) {
			int indexNone = departments.FindIndex(i => i.departmentID == "NA");

			if (indexNone != -1) departments.RemoveAt(indexNone);
			return departments;
		}

		/// <summary>
		/// Returns the first day of the financial year that contains date. E.g. 15 March 2023 with
		/// start month 7: start is 1 July 2023, March is before July, so the result is 1 July 2022;
		/// for 10 August 2023 it stays 1 July 2023. Throws ArgumentException for a month outside
		/// 1..12.
		/// </summary>
		public DateTime GetStartOfFinancialYear(DateTime date, int startMonthOfFinancialYear) {
			if (startMonthOfFinancialYear < 1 || startMonthOfFinancialYear > 12)
				throw new ArgumentException("Start month of financial year must be between 1 and 12 (inclusive)", "startMonthOfFinancialYear");

			DateTime start = new DateTime(date.Year, startMonthOfFinancialYear, 1);

			if (date.Month < startMonthOfFinancialYear) {
				start = start.AddYears(-1); // Go back one year when date is before start of financial year
			}

			return start;
		}

		/// <summary>
		/// Builds the ALL report. It first makes one block covering every non-business department
		/// together, then one block per department in depts. Each block ends with a row whose
		/// pageOptions is "NextPage". options.idDept is overwritten in the loop and holds the last
		/// department id afterwards.
		/// </summary>
		private void glReportHandlerOptionALL(ReportOptions options) {
			string reportName = string.Empty;
			string reportFileXml = string.Empty;
			string reportFileName = string.Empty;

			// Each token of the '|'-separated list turns on a flag, and unknown tokens are
			// ignored; if both GlReport and GlReportSp are present, the regular layout wins.
			string[] listOfOptions = options.optionsChosen.Split('|');
			foreach (string itemChosen in listOfOptions) {
				if (itemChosen.Equals("GlReport")) glReport = true;
				else if (itemChosen.Equals("GlReportSp")) glSpecialFormat = true;
				else if (itemChosen.Equals("PrintTotalsOnly")) printTotalsOnly = true;
				else if (itemChosen.Equals("ExtraEntryDescription")) extraEntryDescription = true;
				else if (itemChosen.Equals("SupressDebit")) supressDebit = true;
				else if (itemChosen.Equals("SupressCredit")) supressCredit = true;
			}

			// need to do this again for all
			masterEntries = masterEntriesALL;
			// Both lists now point to the ALL lists, whose department 0 rows were removed in
			// initData, so the first block built below covers all departments combined.
			accountGLEntries = accountGLEntriesALL;
			//

			if (glReport) {
				reportName = "Gl_Report";
				reportFileName = "GlReport.xml";
				reportFileXml = reportPath + reportFileName + "Gl_Report.xml";

				List<ReportGLTable> pdfReport = new List<ReportGLTable>();
				pdfReport.AddRange(buildDataForGLReport(options));
				// buildDataForGLReport returns at least one row, so Count - 1 is a valid index.
				pdfReport[pdfReport.Count - 1].pageOptions = "NextPage";

				for (int i = 0; i < depts.Count; i++) {
					options.idDept = depts[i].id;

					// Per-department views cut from the ALL lists; the layout builders read these
					// fields, and GetOpeningBalancesFromMaster uses the options.idDept just set.
					this.masterEntries = masterEntriesALL.FindAll(p => p.idDepartment == options.idDept);
					this.accountGLEntries = accountGLEntriesALL.FindAll(p => p.idDept == options.idDept);

					List<ReportGLTable> extra = buildDataForGLReport(options);

					extra[extra.Count - 1].pageOptions = "NextPage";
					pdfReport.AddRange(extra);
				}

				// The last row of the final block loses its page break, so no break follows the
				// end of the report.
				pdfReport[pdfReport.Count - 1].pageOptions = "";
				createTheReport(reportName, reportFileXml, pdfReport);
			} else if (glSpecialFormat) {
				reportName = "Gl_Report";
				reportFileName = "GlReportSpecialFormat`";
				reportFileXml = reportPath + reportFileName + "GlReportSpecialFormat.xml";

				List<ReportGLTable> pdfReport = new List<ReportGLTable>();
				pdfReport.AddRange(buildDataForGLReport(options));
				pdfReport[pdfReport.Count - 1].pageOptions = "NextPage";

				for (int i = 0; i < depts.Count; i++) {
					options.idDept = depts[i].id;

					this.masterEntries = masterEntriesALL.FindAll(p => p.idDepartment == options.idDept);
					this.accountGLEntries = accountGLEntriesALL.FindAll(p => p.idDept == options.idDept);

					List<ReportGLTable> extra = buildDataForGLReport(options);

					extra[extra.Count - 1].pageOptions = "NextPage";
					pdfReport.AddRange(extra);
				}

				pdfReport[pdfReport.Count - 1].pageOptions = "";
				createTheReport(reportName, reportFileXml, pdfReport);
			}
		}

		/// <summary>
		/// Builds a single report for the department view already chosen in initData, in the
		/// regular or special layout depending on the flags.
		/// </summary>
		private void glReportHandler(ReportOptions options) {
			string reportName = string.Empty;
			string reportFileXml = string.Empty;
			string reportFileName = string.Empty;

			// check options
			string[] listOfOptions = options.optionsChosen.Split('|');
			foreach (string itemChosen in listOfOptions) {
				if (itemChosen.Equals("GlReport")) glReport = true;
				else if (itemChosen.Equals("GlReportSp")) glSpecialFormat = true;
				else if (itemChosen.Equals("PrintTotalsOnly")) printTotalsOnly = true;
				else if (itemChosen.Equals("ExtraEntryDescription")) extraEntryDescription = true;
				else if (itemChosen.Equals("SupressDebit")) supressDebit = true;
				else if (itemChosen.Equals("SupressCredit")) supressCredit = true;
			}

			// If neither layout token is present, no report is shown.
			if (glReport) {
				reportName = "Gl_Report";
				reportFileName = "GlReport";
				reportFileXml = reportPath + reportFileName + "Gl_Report.xml";
				createTheReport(reportName, reportFileXml, buildDataForGLReport(options));
			} else if (glSpecialFormat) {
				reportName = "Gl_Report";
				reportFileName = "DetailEntryReport";
				reportFileXml = reportPath + reportFileName + "GlReportSpecialFormat.xml";
				createTheReport(reportName, reportFileXml, buildDataForGLReport(options));
			}
		}

		/// <summary>
		/// Does nothing when no options were chosen or the year-end month is unset (initData
		/// returned early). With no departments configured, the view falls back to idDept 0.
		/// </summary>
		private void printTheReport(ReportOptions options) {
			if (options.optionsChosen != string.Empty && yearEndMonth != string.Empty) {
				if (this.depts.Count == 0) options.idDept = 0;

				if (options.idDept == -2) {
					glReportHandlerOptionALL(options);
				} else {
					glReportHandler(options);
				}
			}
		}

		/// <summary>
		/// Single path to generateTheReport used by every handler.
		/// </summary>
		private void createTheReport(string reportName, string reportFileXml, List<ReportGLTable> dataForReports) {
			generateTheReport(reportName, reportFileXml, dataForReports);
		}

		/// <summary>
		/// Scrolls the preview by 120 pixels per wheel event, up for a positive Delta and down
		/// otherwise. It marks the event handled so the control's own wheel scrolling does not also
		/// run.
		/// </summary>
		void PrintPreviewControl_MouseWheel(object sender, MouseEventArgs e) {
			CoolPrintPreview.CoolPrintPreviewControl ppControl = sender as CoolPrintPreview.CoolPrintPreviewControl;

			Point ap = ppControl.AutoScrollPosition;
			int dir = e.Delta > 0 ? -1 : 1;
			int newY = ap.Y + dir * (int)120;

			// no clamping here, otherwise the events won't fire
			if (newY < 0) {
			} else if (newY > ppControl.AutoScrollMinSize.Height - ppControl.Height) {
			}

			ppControl.AutoScrollPosition = new Point(ap.X, newY);

			((HandledMouseEventArgs)e).Handled = true;
		}

		/// <summary>
		/// Pages instead of scrolling: wheel up shows the previous page (never below page 0), wheel
		/// down shows the next page with the view reset to the top. A Delta of 0 changes nothing,
		/// and senders of other types are ignored.
		/// </summary>
		private void PrintPreviewControl_MouseWheel2(object sender, MouseEventArgs e) {
			CoolPrintPreviewControl ppControl = sender as CoolPrintPreviewControl;

			if (ppControl != null) {
				// Page up/down 
				if (e.Delta > 0) {
					ppControl.StartPage = Math.Max(0, ppControl.StartPage - 1);
				} else if (e.Delta < 0) {
					ppControl.StartPage = ppControl.StartPage + 1;
					ppControl.AutoScrollPosition = new Point(0, 0);
				}
			}
		}

		/// <summary>
		/// Alternate preview using the standard PrintPreviewDialog. The C1 document's pages are
		/// counted while the preview generates them, then all pages are shown in one column at 100%
		/// so they scroll as one strip. A wheel event with Delta 120 sends 120 / 40 = 3 line-scroll
		/// messages.
		/// </summary>
		private void generateTheReportWorkingGreat(string reportName, string reportFileXml, List<ReportGLTable> reportData) {
			using (System.Windows.Forms.PrintPreviewDialog printPreviewDialog1 = new System.Windows.Forms.PrintPreviewDialog()) {
				C1.C1Report.C1Report report1 = new C1.C1Report.C1Report();
				report1.Load(reportFileXml, reportName);
				report1.DataSource.Recordset = reportData;

				printPreviewDialog1.Document = report1.Document;
								
				// <<-- trying to fix scroll jumping, it's working now with this
				System.Windows.Forms.PrintPreviewControl ppc = printPreviewDialog1.PrintPreviewControl;

				printPreviewDialog1.UseAntiAlias = true;

				int actualPageCount = 0;
				// PrintPage fires once per generated page; BeginPrint resets the count, so a
				// regenerated preview starts from zero.
				printPreviewDialog1.Document.PrintPage += (s, e) => { actualPageCount++; };
				printPreviewDialog1.Document.BeginPrint += (s, e) => { actualPageCount = 0; };
				// After generation, at least one row is shown: one row per page in a single
				// column.
				printPreviewDialog1.Document.EndPrint += (s, e) => { if (actualPageCount == 0) actualPageCount = 1; ppc.Columns = 1; ppc.Rows = actualPageCount; };

				ppc.Dock = DockStyle.Fill;
				// AutoZoom off keeps the fixed 1.0 zoom instead of fitting pages to the window.
				ppc.AutoZoom = false;
				ppc.Zoom = 1.0;

				// Event handler for MouseWheel event
				ppc.MouseWheel +=
					(sender, e) => {
						((HandledMouseEventArgs)e).Handled = true;

						// Cache S scroll message
						IntPtr lParam = (e.Delta > 0) ? new IntPtr((int)ScrollBarCommands.SB_LINEUP) : new IntPtr((int)ScrollBarCommands.SB_LINEDOWN);

						// Calculate how many there are of N scroll messages per event
						int wheelClicksCount = Math.Abs(e.Delta) / 40;

						// Throw N scroll messages to PrintPreviewControl
						for (int rollTimes = 0; rollTimes < wheelClicksCount; rollTimes++)
							SendMessage(ppc.Handle, WM_VSCROLL, lParam, IntPtr.Zero);

						// Ask for redraw PrintPreviewControl
						ppc.Invalidate();
					};


				// Blocks until the preview closes; the using block then disposes the dialog.
				printPreviewDialog1.ShowDialog();
			}
		}

		/// <summary>
		/// Preview used by every report. It loads the C1 report definition named reportName from
		/// reportXml, binds the rows as its recordset, and shows the document in a maximized
		/// CoolPrintPreview dialog until the user closes it.
		/// </summary>
		private void generateTheReport(string reportName, string reportXml, List<ReportGLTable> reportData) {
			// Fallback instance: if the dialog holds no CoolPrintPreviewControl, the settings and
			// handler below attach to this detached control and the dialog's own behaviour is
			// unchanged.
			CoolPrintPreview.CoolPrintPreviewControl cPrintPreviewControl = new CoolPrintPreviewControl();

			using (CoolPrintPreviewDialog printPreviewDialog = new CoolPrintPreview.CoolPrintPreviewDialog()) {
				C1.C1Report.C1Report report = new C1.C1Report.C1Report();

				// Searches only the dialog's top-level controls and stops at the first preview
				// control.
				foreach (Control control in printPreviewDialog.Controls) {
					if (control is CoolPrintPreview.CoolPrintPreviewControl) {
						cPrintPreviewControl = (CoolPrintPreview.CoolPrintPreviewControl)control;
						break;
					}
				}

				// Starts with scrollbars off; the wheel handler turns them on only when zoomed
				// past 100%.
				cPrintPreviewControl.AutoScroll = false;

				// Each wheel event resets the scroll to the top and moves one page: up goes back,
				// stopping at page 0, and down goes forward. E.g. three downward events from page
				// 0 show page 3.
				cPrintPreviewControl.MouseWheel += (sender, e) =>
				{
					cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
					double zoomLevel = cPrintPreviewControl.Zoom;

					if (zoomLevel > 1.0) cPrintPreviewControl.AutoScroll = true;
					else cPrintPreviewControl.AutoScroll = false;

					if (e.Delta > 0) {
						if (cPrintPreviewControl.StartPage > 0) {
							cPrintPreviewControl.StartPage--;
						}
					} else {
						cPrintPreviewControl.StartPage++;
					}

				};

				// The definition is loaded first; the rows are then bound to the loaded
				// definition's data source.
				report.Load(reportXml, reportName);
				report.DataSource.Recordset = reportData;
				printPreviewDialog.Document = report.Document;

				printPreviewDialog.WindowState = FormWindowState.Maximized;
				// Blocks until the preview is closed; the using block then disposes the dialog.
				printPreviewDialog.ShowDialog();
			}
		}

		/// <summary>
		/// Business name for the header, or an empty string when business info was not loaded.
		/// </summary>
		private string GetCompanyName() {
			if (mainBusinessTable != null) return mainBusinessTable.businessName; else return string.Empty;
		}

		/// <summary>
		/// Variant with the business ID in parentheses, e.g. name Shop and ID 12 give "Shop(12)";
		/// empty when business info was not loaded.
		/// </summary>
		private string getCompanyName() {
			if (mainBusinessTable != null) return mainBusinessTable.businessName + "(" + mainBusinessTable.businessID + ")"; else return string.Empty;
		}

		/// <summary>
		/// Returns a new options object with the same end date and account range, but starting at
		/// the start of the financial year that contains options.startDate. yearEndMonth is the
		/// last month of the year, so the start month is yearEnd % 12 + 1: 6 gives 7, and December
		/// is handled directly as 1 January. Other fields, such as idDept and optionsChosen, are
		/// not copied. Needs a numeric yearEndMonth and a non-null startDate.
		/// </summary>
		private ReportOptions changeDateToBeginningOfYear(ReportOptions options) {
			ReportOptions userOptionsAdjusted = new ReportOptions();

			int yearEnd = int.Parse(yearEndMonth);

			if (yearEnd == 12) {
				userOptionsAdjusted.startDate = new DateTime(options.startDate.Value.Year, 1, 1);
				userOptionsAdjusted.endDate = options.endDate;
				userOptionsAdjusted.startAccountNumber = options.startAccountNumber;
				userOptionsAdjusted.endAccountNumber = options.endAccountNumber;
			} else {
				DateTime startOfFinancialYear = GetStartOfFinancialYear(options.startDate.Value, yearEnd % 12 + 1);
				userOptionsAdjusted.startDate = startOfFinancialYear;
				userOptionsAdjusted.endDate = options.endDate;
				userOptionsAdjusted.startAccountNumber = options.startAccountNumber;
				userOptionsAdjusted.endAccountNumber = options.endAccountNumber;
			}

			return userOptionsAdjusted;
		}

		/// <summary>
		/// Builds the rows for one block. It picks the layout, makes sure there is at least one
		/// row, stamps every row with header fields, then copies them into fresh rows for the
		/// report.
		/// </summary>
		private List<ReportGLTable> buildDataForGLReport(ReportOptions options) {
			List<ReportGLTable> setOfGLEntries = null;
			if (glSpecialFormat) setOfGLEntries = setTheDataForGLSpecialReport(accountGLEntries, options);  // primary one
			else setOfGLEntries = setTheDataForGLReport(accountGLEntries, options);  // primary one			

			// An empty result still yields one blank row, so the header can print and callers can
			// index the last row.
			if (setOfGLEntries.Count == 0) {
				ReportGLTable reportGL = new ReportGLTable();
				setOfGLEntries.Add(reportGL);
			}

			// Department label: empty for 0, "Default" for -1, "ALL" for -2, otherwise "name(ID)",
			// or empty if the id is not in depts.
			string deptID = string.Empty;
			MainDepartmentsTable dept = null;
			if (options.idDept != 0) {
				if (options.idDept == -1) deptID = "Default";
				else if (options.idDept == -2) {
					deptID = "ALL";
				} else {
					dept = depts.Find(i => i.id == options.idDept);
					if (dept != null) deptID = dept.departmentName + "(" + dept.departmentID + ")";
				}
			}

			string companyName = GetCompanyName();
			string reportName = options.reportName;
			string preparedBy = glSetUp.preparedBy;
			string closingSentence = glSetUp.closingStatement;
			// Date, then " at ", then the long time, in the current culture's formats.
			string dateAndTime = DateTime.Now.ToShortDateString() + " at " + DateTime.Now.ToLongTimeString();

			// Custom info replaces the title, preparer and closing text only when changedValues is
			// set; an empty custom dateAndTime blanks the timestamp, otherwise the generated one
			// is kept.
			if (customerReportInfo != null) {
				if (customerReportInfo.changedValues) {
					reportName = customerReportInfo.reportName;
					preparedBy = customerReportInfo.preparedBy;
					closingSentence = customerReportInfo.closingStatement;

					if (customerReportInfo.dateAndTime == string.Empty) dateAndTime = string.Empty;
				}
			}

			// The page-count setting is read from the setup field numericSortVendors.
			bool showPageCount = glSetUp.numericSortVendors;

			for (int i = 0; i < setOfGLEntries.Count; i++) {
				setOfGLEntries[i].deptInfoStr = deptID;
				setOfGLEntries[i].businessName = companyName;
				// startDate and endDate must be non-null here, because .Value throws otherwise.
				setOfGLEntries[i].startDate = options.startDate.Value.ToShortDateString();
				setOfGLEntries[i].endDate = options.endDate.Value.ToShortDateString();
				
				setOfGLEntries[i].reportName = reportName;
				setOfGLEntries[i].preparedBy = preparedBy;
				setOfGLEntries[i].closingStatement = closingSentence;
				setOfGLEntries[i].dateAndTime = dateAndTime;

				// showPageCount
				setOfGLEntries[i].showPageCount = showPageCount;
			}

			List<ReportGLTable> pdfReport = new List<ReportGLTable>();
			ReportGLTable reportGLTable1 = null;

			// copy the entries into fresh rows for the report
			for (int i = 0; i < setOfGLEntries.Count; i++) {
				// Only the fields copied below reach the report. Numeric debit, credit,
				// accountNumber and accountCurrentAmount are not copied, so the layout sees
				// amounts through the string fields and accountYearToDateAmount.
				reportGLTable1 = new ReportGLTable();

				reportGLTable1.businessName = setOfGLEntries[i].businessName;
				reportGLTable1.startDate = setOfGLEntries[i].startDate;
				reportGLTable1.endDate = setOfGLEntries[i].endDate;

				reportGLTable1.deptInfoStr = setOfGLEntries[i].deptInfoStr;
				reportGLTable1.accountCurrentAmountStr = setOfGLEntries[i].accountCurrentAmountStr;
				reportGLTable1.accountNumberStr = setOfGLEntries[i].accountNumberStr;
				reportGLTable1.deptStr = setOfGLEntries[i].deptStr;
				reportGLTable1.accountName = setOfGLEntries[i].accountName;
				reportGLTable1.accountEntryDate = setOfGLEntries[i].accountEntryDate;
				reportGLTable1.checkNumber = setOfGLEntries[i].checkNumber;
				reportGLTable1.debitStr = setOfGLEntries[i].debitStr;
				reportGLTable1.creditStr = setOfGLEntries[i].creditStr;
				reportGLTable1.accountYearToDateAmountStr = setOfGLEntries[i].accountYearToDateAmountStr;
				reportGLTable1.accountType = setOfGLEntries[i].accountType;
				reportGLTable1.pageOptions = setOfGLEntries[i].pageOptions;
				reportGLTable1.accountYearToDateAmount = setOfGLEntries[i].accountYearToDateAmount;

				reportGLTable1.reportName = setOfGLEntries[i].reportName;
				reportGLTable1.preparedBy = setOfGLEntries[i].preparedBy;
				reportGLTable1.closingStatement = setOfGLEntries[i].closingStatement;
				reportGLTable1.dateAndTime = setOfGLEntries[i].dateAndTime;

				reportGLTable1.showPageCount = setOfGLEntries[i].showPageCount;				

				pdfReport.Add(reportGLTable1);
			}

			return pdfReport;
		}

		/// <summary>
		/// Opening balance for one account and year from masterEntries. idDept 0 and -2 sum the
		/// rows of every department in the list, -1 sums only department 0 rows, and any other id
		/// takes the one row for that department. No match gives 0. Because masterEntries is
		/// already filtered per view, 0 and -2 sum whatever the current view holds.
		/// </summary>
		private decimal GetOpeningBalancesFromMaster(long idCoa, int year, long idDept) {
			GLMasterTable masterEntry = null;
			decimal totalMiss = 0;						

			if (idDept == 0) {
				totalMiss = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);		
			} else if(idDept == -1) {
				// default
				totalMiss = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0).Sum(i => i.openingBalance);
			} else if(idDept == -2) {
				// ALL, -2
				totalMiss = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa).Sum(i => i.openingBalance);
			} else {
				masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept);
				if (masterEntry != null) totalMiss = masterEntry.openingBalance;
			}
									
			return totalMiss;
		}

		/// <summary>
		/// Variant that ignores zero balances. With no departments, 0 and -1 take the first
		/// department 0 row. With departments, 0 sums every department and -1 sums only department
		/// 0. Any other id, -2 included, takes the first row for exactly that department id, so -2
		/// finds none and returns 0.
		/// </summary>
		private decimal getOpeningBalancesFromMaster(long idCoa, int year, long idDept) {
			GLMasterTable masterEntry = null;
			decimal totalMiss = 0;

			if (idDept == 0) {
				if(depts.Count == 0) {
					masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
				} else {
					totalMiss = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0).Sum(i => i.openingBalance);
				}
			} else if (idDept == -1) {
				if (depts.Count == 0) {
					masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == 0 && i.openingBalance != 0);
				} else {
					totalMiss = masterEntries.FindAll(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.openingBalance != 0 && i.idDepartment == 0).Sum(i => i.openingBalance);
				}
			} else {
				masterEntry = masterEntries.Find(i => i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept && i.openingBalance != 0);
			}

			// A matched single row replaces the sum; when neither path finds anything, the result
			// is 0.
			if (masterEntry != null) totalMiss = masterEntry.openingBalance;

			return totalMiss;
		}

		/// <summary>
		/// Sums one account's entries from the start of the financial year through the day before
		/// the report start. E.g. a year start of 1 July 2022 and a report start of 15 March 2023
		/// cover 1 July 2022 to 14 March 2023. The debit and credit totals are added as stored, so
		/// debits 150 and credits 50 give 200; no entries give 0.
		/// </summary>
		private decimal getAccountTotalsFromGLEntries(float accountNumber, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY) {						
			DateTime previousDate = userOptions.startDate.Value.AddDays(-1);
			List<ReportData> entriesFound = glEntriesBOY.FindAll(i => i.accountNumber == accountNumber && i.entryDateReal >= begOfYearDate && i.entryDateReal <= previousDate);

			if (entriesFound.Count > 0) {
				decimal totalDebit = entriesFound.Sum(i => i.debit);
				decimal totalCredit = entriesFound.Sum(i => i.credit);

				return (totalCredit + totalDebit);
			}

			return 0;
		}

		/// <summary>
		/// Beginning balance at the report start: the master opening balance for the financial
		/// year, plus the entries before the start date. The entries are skipped only when the
		/// report starts on the first day of the financial year: 1 January for a December year end,
		/// otherwise day 1 of the month after the year-end month. E.g. year end 6: a start of 1
		/// July uses the master balance only; a start of 15 July adds the entries from 1 to 14
		/// July.
		/// </summary>
		private decimal GetBegBal(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY) {
			// This local hides the field of the same name; a non-numeric value makes int.Parse
			// throw.
			int yearEndMonth = int.Parse(this.yearEndMonth);
			if (yearEndMonth == 12) {
				if (userOptions.startDate.Value.Month == 1) {
					if (userOptions.startDate.Value.Day == 1)
						return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
					else
						return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				} else {
					return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				}
			} else {
				if (userOptions.startDate.Value.Month == (yearEndMonth + 1)) {
					if (userOptions.startDate.Value.Day == 1)
						return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
					else
						return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				} else {
					return GetOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				}
			}
		}

		/// <summary>
		/// Variant: with a December year end it always adds the entries before the start date;
		/// otherwise a start anywhere in the first month of the financial year returns only the
		/// master balance, and any other month adds the entries.
		/// </summary>
		private decimal getBegBal(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY) {
			int yearEndMonth = int.Parse(this.yearEndMonth);

			if (yearEndMonth == 12) {
				decimal miss = getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				return (getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY));
			} else {
				if (userOptions.startDate.Value.Month == (yearEndMonth + 1)) {
					return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept);
				} else {
					return getOpeningBalancesFromMaster(account.id, begOfYearDate.Year, userOptions.idDept) + getAccountTotalsFromGLEntries(account.accountNumber, begOfYearDate, userOptions, glEntriesBOY);
				}
			}
		}

		/// <summary>
		/// Builds an account's first row, with the beginning balance in accountCurrentAmount and in
		/// the debit column, plus the account's number and name. The special layout later reads
		/// this row's debit as the opening amount for the year-to-date total.
		/// </summary>
		private ReportGLTable setBegBalEntry(ChartOfAccountsTable account, DateTime begOfYearDate, ReportOptions userOptions, List<ReportData> glEntriesBOY) {
			ReportGLTable entryFormatted = new ReportGLTable();

			decimal begBal = GetBegBal(account, begOfYearDate, userOptions, glEntriesBOY);
			entryFormatted.accountNumber = account.accountNumber;
			entryFormatted.accountCurrentAmount = begBal;

			entryFormatted.debit = entryFormatted.accountCurrentAmount;

			entryFormatted.accountType = "Balance Start Of Financial Year";
			entryFormatted.accountNumberStr = account.accountNumber.ToString();
			entryFormatted.accountName = account.accountName;
			entryFormatted.accountEntryDate = "dummy date";

			// Two decimals with the current culture's separator, e.g. 1234.5 becomes "1234.50".
			entryFormatted.accountCurrentAmountStr = entryFormatted.accountCurrentAmount.ToString("0.00");

			entryFormatted.debitStr = entryFormatted.accountCurrentAmountStr;			
			return entryFormatted;
		}

		/// <summary>
		/// Reads the bank reconciliation account list from an XML file in bankRecPath and returns
		/// field3 of the first account. Throws if the file cannot be opened or parsed, or if the
		/// list is empty.
		/// </summary>
		private float GetCashAccount() {
			string bankRecPath = VeltaTec.bankRecPath;
			string bankRecAccountsXml = bankRecPath + "BankRecAccount.account";

			XmlSerializer reader = new XmlSerializer(typeof(List<AccountSetup>));
			System.IO.FileStream file = new System.IO.FileStream(bankRecAccountsXml, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read);
			List<AccountSetup> dry = (List<AccountSetup>)reader.Deserialize(file);
			file.Close();

			return dry[0].field3;
		}

		/// <summary>
		/// Turns one ledger entry into a regular-layout row. For the cash account, SupressDebit
		/// drops a row whose credit is 0 (null is returned), and SupressCredit drops a row whose
		/// debit is 0; with both flags, only rows with both sides non-zero stay. Other accounts are
		/// never dropped.
		/// </summary>
		private ReportGLTable accountEntryFormat(ReportData account) {
			ReportGLTable entryFormatted = new ReportGLTable();

			entryFormatted.accountNumber = account.accountNumber;
			entryFormatted.accountType = account.typeOfAccount;
			entryFormatted.idChartOfAccounts = account.idChartOfAccounts;
			entryFormatted.credit = account.credit;
			entryFormatted.debit = account.debit;
			entryFormatted.deptStr = account.dept;

			if (supressDebit || supressCredit) {
				if (account.accountNumber == accountCashNumber) {
					if (supressDebit) {
						entryFormatted.debit = entryFormatted.debit;
						entryFormatted.accountCurrentAmount = entryFormatted.credit;

						if (entryFormatted.accountCurrentAmount == 0) return null;
					}

					if (supressCredit) {
						entryFormatted.credit = entryFormatted.credit;
						entryFormatted.accountCurrentAmount = entryFormatted.debit;

						if (entryFormatted.accountCurrentAmount == 0) return null;
					}
				}
			}
			
			// A kept row's amount is recomputed as credit plus debit, replacing the side chosen
			// above.
			entryFormatted.accountCurrentAmount = entryFormatted.credit + entryFormatted.debit;

			entryFormatted.accountName = account.description;
			entryFormatted.accountEntryDate = account.entryDate;
			entryFormatted.checkNumber = account.checkNumber;

			if (entryFormatted.accountCurrentAmount != 0)
				entryFormatted.accountCurrentAmountStr = entryFormatted.accountCurrentAmount.ToString("0.00");
			else entryFormatted.accountCurrentAmountStr = "0.00";
			return entryFormatted;
		}

		/// <summary>
		/// Turns one ledger entry into a special-layout row with separate debit and credit strings;
		/// a zero side's string is left unset. For the cash account, SupressCredit drops rows with
		/// zero debit, otherwise SupressDebit drops rows with zero credit. SupressCredit is tested
		/// first, so with both flags only the debit test applies.
		/// </summary>
		private ReportGLTable accountEntrySetUpSpecialFormat(ReportData account) {
			ReportGLTable entryFormatted = new ReportGLTable();

			entryFormatted.accountNumber = account.accountNumber;
			entryFormatted.accountType = account.typeOfAccount;
			entryFormatted.idChartOfAccounts = account.idChartOfAccounts;
			entryFormatted.credit = account.credit;
			entryFormatted.debit = account.debit;
			entryFormatted.deptStr = account.dept;

			if (account.accountNumber == accountCashNumber) {
				if (supressCredit) {
					if (entryFormatted.debit == System.Decimal.Zero) return null;

					if (entryFormatted.debit != System.Decimal.Zero)
						entryFormatted.debitStr = entryFormatted.debit.ToString("0.00");
				} else if (supressDebit) {
					if (entryFormatted.credit == System.Decimal.Zero) return null;

					if (entryFormatted.credit != System.Decimal.Zero)
						entryFormatted.creditStr = entryFormatted.credit.ToString("0.00");
				} else {
					if (entryFormatted.debit != System.Decimal.Zero)
						entryFormatted.debitStr = entryFormatted.debit.ToString("0.00");

					if (entryFormatted.credit != System.Decimal.Zero)
						entryFormatted.creditStr = entryFormatted.credit.ToString("0.00");
				}
			} else {
				if (entryFormatted.debit != System.Decimal.Zero)
					entryFormatted.debitStr = entryFormatted.debit.ToString("0.00");

				if (entryFormatted.credit != System.Decimal.Zero)
					entryFormatted.creditStr = entryFormatted.credit.ToString("0.00");
			}

			if (entryFormatted.debit != System.Decimal.Zero)
				entryFormatted.debitStr = entryFormatted.debit.ToString("0.00");

			if (entryFormatted.credit != System.Decimal.Zero)
				entryFormatted.creditStr = entryFormatted.credit.ToString("0.00");

			entryFormatted.accountName = account.description;
			entryFormatted.accountEntryDate = account.entryDate;
			entryFormatted.checkNumber = account.checkNumber;

			return entryFormatted;
		}

		private List<ReportGLTable> cashEntrySetUp(List<ReportData> accountsFound) {
			List<ReportGLTable> outPutEntries = new List<ReportGLTable>();
			ReportGLTable moneyTotal = null;
			ReportGLTable negativeMoneyTotal = null;

			if (supressDebit && supressCredit) {
				// debit
				moneyTotal = new ReportGLTable();
				moneyTotal.checkNumber = "@D";
				moneyTotal.accountType = "DebitNonPrinting";
				moneyTotal.accountCurrentAmount = accountsFound.Sum(i => i.debit);
				moneyTotal.accountCurrentAmountStr = moneyTotal.accountCurrentAmount.ToString("0.00");
				outPutEntries.Add(moneyTotal);

				// credit
				negativeMoneyTotal = new ReportGLTable();
				negativeMoneyTotal.checkNumber = "@C";
				negativeMoneyTotal.accountType = "CreditNonPrinting";
				negativeMoneyTotal.accountCurrentAmount = accountsFound.Sum(i => i.credit);
				negativeMoneyTotal.accountCurrentAmountStr = negativeMoneyTotal.accountCurrentAmount.ToString("0.00");
				outPutEntries.Add(negativeMoneyTotal);
			} else if (supressDebit) {
				//move credit entries to the debit, account.
				moneyTotal = new ReportGLTable();
				moneyTotal.checkNumber = "@D";
				moneyTotal.accountType = "DebitNonPrinting";
				moneyTotal.accountCurrentAmount = accountsFound.Sum(i => i.debit);
				moneyTotal.accountCurrentAmountStr = moneyTotal.accountCurrentAmount.ToString("0.00");
				outPutEntries.Add(moneyTotal);
			} else if (supressCredit) {
				//move debit entries to the credit, account.
				negativeMoneyTotal = new ReportGLTable();
				negativeMoneyTotal.checkNumber = "@C";
				negativeMoneyTotal.accountType = "CreditNonPrinting";
				negativeMoneyTotal.accountCurrentAmount = accountsFound.Sum(i => i.credit);
				negativeMoneyTotal.accountCurrentAmountStr = negativeMoneyTotal.accountCurrentAmount.ToString("0.00");
				outPutEntries.Add(negativeMoneyTotal);
			}

			return outPutEntries;
		}

		/// <summary>
		/// Special-layout version that works from an account total row. It builds the same marker
		/// rows but writes the totals into string columns, and it changes the passed total row: the
		/// suppressed side's string becomes "0.00" and the other side shows its amount. Under both
		/// flags the credit marker carries the credit total in its debitStr.
		/// </summary>
		private List<ReportGLTable> cashEntrySetUpSpecialFormat(ReportGLTable accountColTotal) {
			List<ReportGLTable> outPutEntries = new List<ReportGLTable>();
			ReportGLTable moneyTotal = null;
			ReportGLTable negativeMoneyTotal = null;

			if (supressDebit && supressCredit) {
				moneyTotal = new ReportGLTable();
				moneyTotal.checkNumber = "@D";
				moneyTotal.accountType = "DebitNonPrinting";
				moneyTotal.debitStr = accountColTotal.debit.ToString("0.00");
				accountColTotal.debitStr = System.Decimal.Zero.ToString("0.00");
				accountColTotal.creditStr = System.Decimal.Zero.ToString("0.00");
				outPutEntries.Add(moneyTotal);

				negativeMoneyTotal = new ReportGLTable();
				negativeMoneyTotal.checkNumber = "@C";
				negativeMoneyTotal.accountType = "CreditNonPrinting";
				negativeMoneyTotal.debitStr = accountColTotal.credit.ToString("0.00");
				outPutEntries.Add(negativeMoneyTotal);
			} else if (supressDebit) {
				moneyTotal = new ReportGLTable();
				moneyTotal.checkNumber = "@D";
				moneyTotal.accountType = "DebitNonPrinting";
				moneyTotal.debitStr = accountColTotal.debit.ToString("0.00");
				accountColTotal.debitStr = System.Decimal.Zero.ToString("0.00");
				accountColTotal.creditStr = accountColTotal.credit.ToString("0.00");
				outPutEntries.Add(moneyTotal);
			} else if (supressCredit) {
				moneyTotal = new ReportGLTable();
				moneyTotal.checkNumber = "@C";
				moneyTotal.accountType = "CreditNonPrinting";
				moneyTotal.creditStr = accountColTotal.credit.ToString("0.00");
				accountColTotal.creditStr = System.Decimal.Zero.ToString("0.00");
				accountColTotal.debitStr = accountColTotal.debit.ToString("0.00");
				outPutEntries.Add(moneyTotal);
			} else {
				accountColTotal.debitStr = accountColTotal.debit.ToString("0.00");
				accountColTotal.creditStr = accountColTotal.credit.ToString("0.00");
			}

			return outPutEntries;
		}

		/// <summary>
		/// Decides which rows an entry contributes. With PrintTotalsOnly it contributes none;
		/// otherwise the formatted row, plus an "Extra : ..." row when ExtraEntryDescription is set
		/// and the additional description is not empty. When both suppression flags are set, the
		/// cash account contributes no rows at all.
		/// </summary>
		private List<ReportGLTable> optionsHandler(ReportData account, ReportGLTable reportGL) {
			List<ReportGLTable> pdfReport = new List<ReportGLTable>();

			if (!printTotalsOnly) {
				if (supressDebit && supressCredit) {
					if (account.accountNumber == accountCashNumber) {
						// don't show the cash
					} else pdfReport.Add(reportGL);
				} else pdfReport.Add(reportGL);

				if (this.extraEntryDescription) {
					if (account.additionalDescription != string.Empty) {
						ReportGLTable reportGLExtra = new ReportGLTable();
						reportGLExtra.accountName = "Extra : " + account.additionalDescription;

						if (supressDebit && supressCredit) {
							if (account.accountNumber == accountCashNumber) {
								// don't show the cash
							} else pdfReport.Add(reportGLExtra);
						} else pdfReport.Add(reportGLExtra);
					}
				}
			}

			return pdfReport;
		}

		private List<ReportGLTable> accountTotalHandlerSpecialFormat(List<ReportData> accountsFound, float accountNumber, ReportGLTable firstAccountEntry) {
			// --------------
			// this is messy
			// --------------
			ReportGLTable reportTotal = null;
			ReportGLTable reportSpacer = null;

			List<ReportGLTable> pdfReport = new List<ReportGLTable>();

			ReportGLTable spacer = new ReportGLTable();
			spacer.debitStr = "-----------------";
			spacer.creditStr = "-----------------";
			spacer.accountYearToDateAmountStr = "-----------------";

			ReportGLTable emptySpacer = new ReportGLTable();

			reportSpacer = new ReportGLTable();
			reportSpacer.accountType = "TotalLineAccountNumNonPrinting";
			reportSpacer.debit = accountsFound.Sum(i => i.debit);
			reportSpacer.credit = accountsFound.Sum(i => i.credit);
			reportSpacer.accountCurrentAmount = accountsFound.Sum(i => i.credit + i.debit);

			if (accountNumber == accountCashNumber) {
				if (supressDebit && supressCredit) {
					reportTotal = new ReportGLTable();
					reportTotal.checkNumber = "@D";
					reportTotal.accountType = "DebitNonPrintingTotalLine";
					reportTotal.debitStr = reportSpacer.debit.ToString("0.00");
					reportSpacer.debitStr = System.Decimal.Zero.ToString("0.00");
					pdfReport.Add(reportTotal);

					reportTotal = new ReportGLTable();
					reportTotal.checkNumber = "@C";
					reportTotal.accountType = "CreditNonPrintingTotalLine";
					reportTotal.debitStr = reportSpacer.credit.ToString("0.00");
					reportSpacer.creditStr = System.Decimal.Zero.ToString("0.00");
					pdfReport.Add(reportTotal);
				} else if (supressDebit) {
					reportTotal = new ReportGLTable();
					reportTotal.checkNumber = "@D";
					reportTotal.accountType = "DebitNonPrintingTotalLine";
					reportTotal.debitStr = reportSpacer.debit.ToString("0.00");

					reportSpacer.debitStr = System.Decimal.Zero.ToString("0.00");
					reportSpacer.creditStr = reportSpacer.credit.ToString("0.00");
					pdfReport.Add(reportTotal);
				} else if (supressCredit) {
					reportTotal = new ReportGLTable();
					reportTotal.checkNumber = "@C";
					reportTotal.accountType = "CreditNonPrintingTotalLine";
					reportTotal.debitStr = reportSpacer.credit.ToString("0.00");
					reportSpacer.creditStr = System.Decimal.Zero.ToString("0.00");

					reportSpacer.debitStr = reportSpacer.debit.ToString("0.00");
					pdfReport.Add(reportTotal);
				} else {
					reportSpacer.debitStr = reportSpacer.debit.ToString("0.00");
					reportSpacer.creditStr = reportSpacer.credit.ToString("0.00");
				}
			} else {
				reportSpacer.debitStr = reportSpacer.debit.ToString("0.00");
				reportSpacer.creditStr = reportSpacer.credit.ToString("0.00");
			}						

			// firstAccountEntry is the beginning-balance row, whose debit setBegBalEntry set to
			// the balance.
			reportSpacer.accountYearToDateAmount = firstAccountEntry.debit + reportSpacer.debit + reportSpacer.credit;
			reportSpacer.accountYearToDateAmountStr = reportSpacer.accountYearToDateAmount.ToString("0.00");

			pdfReport.Add(spacer);
			pdfReport.Add(reportSpacer);
			pdfReport.Add(emptySpacer);
			return pdfReport;
		}

		/// <summary>
		/// Regular layout: for each chart account in the range, a beginning-balance row, the
		/// period's entry rows, a total row and a blank row. Accounts with no period entries and a
		/// zero beginning balance are skipped. A dashed line and a grand total of all year-to-date
		/// amounts close the list.
		/// </summary>
		private List<ReportGLTable> setTheDataForGLReport(List<ReportData> glEntriesSinceBOY, ReportOptions userOptions) {
			// builds regular format
			List<ReportGLTable> glReport = new List<ReportGLTable>();
			ReportGLTable reportGL = null;
			ReportGLTable begBalConvert = null;
			ReportGLTable spaceOne = null;
			ReportGLTable spacer = new ReportGLTable();

			// Method->1
			List<ChartOfAccountsTable> gl = coaEntries.FindAll(i => i.accountNumber >= userOptions.startAccountNumber && i.accountNumber <= userOptions.endAccountNumber);
			List<ReportData> accountEntriesFound = glEntriesSinceBOY.FindAll(i => i.entryDateReal >= userOptions.startDate && i.entryDateReal <= userOptions.endDate);

			int yearEnd = int.Parse(yearEndMonth);
			DateTime? firstDay = null;

			// Same financial-year start as changeDateToBeginningOfYear; e.g. year end 9 and a
			// start of 10 February 2024 give 10 as the start month and 1 October 2023 as the
			// start.
			if (yearEnd == 12) firstDay = new DateTime(userOptions.startDate.Value.Year, 1, 1); else firstDay = GetStartOfFinancialYear(userOptions.startDate.Value, yearEnd % 12 + 1);
			List<ReportData> glStartOfTime = new List<ReportData>();

			decimal totalDollars = 0;

			foreach (ChartOfAccountsTable coa in gl) {
				//
				//  0, all, add to master, by default
				// -1, default, add to master by default
				// -2, --> all <--
				//
				// populate beginning balances for all reports
				//
				begBalConvert = setBegBalEntry(coa, firstDay.Value, userOptions, glEntriesSinceBOY);


				// Rows keep the account-then-date order from initData's sort.
				glStartOfTime = accountEntriesFound.FindAll(i => i.accountNumber == coa.accountNumber);

				if (glStartOfTime.Count == 0 && begBalConvert.accountCurrentAmount == System.Decimal.Zero) continue;  // do not include, there was no entries and the balance was 0
				glReport.Add(begBalConvert);

				foreach (ReportData account in glStartOfTime) {
					reportGL = accountEntryFormat(account);
					if (reportGL != null) {
						glReport.AddRange(optionsHandler(account, reportGL));
					}
				}

				// account total line
				spaceOne = new ReportGLTable();

				spaceOne.accountType = "TotalLineAccountNumNonPrinting";
				// The period total adds debit and credit of every entry, including cash rows left
				// out of the list above; the year-to-date figure adds the beginning balance, e.g.
				// 500 + 120 = 620.
				spaceOne.accountCurrentAmount = glStartOfTime.Sum(i => i.credit + i.debit);
				spaceOne.accountYearToDateAmount = begBalConvert.accountCurrentAmount + spaceOne.accountCurrentAmount;
				spaceOne.checkNumber = "@D";
				spaceOne.accountCurrentAmountStr = spaceOne.accountCurrentAmount.ToString("0.00");
				spaceOne.accountYearToDateAmountStr = spaceOne.accountYearToDateAmount.ToString("0.00");
				totalDollars = totalDollars + spaceOne.accountYearToDateAmount;
				glReport.Add(spaceOne);

				// The same blank row object is added after every account.
				glReport.Add(spacer);
			}

			// Dashed line above the grand total in the year-to-date column.
			spaceOne = new ReportGLTable();
			spaceOne.accountYearToDateAmountStr = "-----------------";
			glReport.Add(spaceOne);

			spacer = new ReportGLTable();
			// The grand total row reuses the "@D" marker and total-line type of the account
			// totals.
			spacer.checkNumber = "@D";
			spacer.accountType = "TotalLineAccountNumNonPrinting";
			spacer.accountYearToDateAmountStr = totalDollars.ToString("0.00");
			glReport.Add(spacer);

			return glReport;
		}

		/// <summary>
		/// Special layout: like the regular one, but rows carry separate debit and credit strings
		/// and each account ends with the rows from accountTotalHandlerSpecialFormat. The grand
		/// total adds the year-to-date amounts returned for each account.
		/// </summary>
		private List<ReportGLTable> setTheDataForGLSpecialReport(List<ReportData> glEntriesSinceBOY, ReportOptions userOptions) {
			// builds special format
			List<ReportGLTable> glReport = new List<ReportGLTable>();
			List<ReportData> accountEntriesFound = null;
			ReportGLTable anAccountEntryFormatted = null;
			ReportGLTable begBalConvert = null;
			ReportGLTable spaceOne = null;
			ReportGLTable spacer = new ReportGLTable();
			spacer.debitStr = "-----------------";
			spacer.creditStr = "-----------------";
			spacer.accountYearToDateAmountStr = "-----------------";

			// Method->1
			List<ChartOfAccountsTable> gl = coaEntries.FindAll(i => i.accountNumber >= userOptions.startAccountNumber && i.accountNumber <= userOptions.endAccountNumber);
			List<ReportData> allAccountEntriesFound = glEntriesSinceBOY.FindAll(i => i.entryDateReal >= userOptions.startDate && i.entryDateReal <= userOptions.endDate);
			decimal totalDollars = 0;

			int yearEnd = int.Parse(yearEndMonth);
			DateTime? firstDay = null;

			if (yearEnd == 12) firstDay = new DateTime(userOptions.startDate.Value.Year, 1, 1); else firstDay = GetStartOfFinancialYear(userOptions.startDate.Value, yearEnd % 12 + 1);

			for (int i = 0; i < gl.Count; i++) {
				begBalConvert = setBegBalEntry(gl[i], firstDay.Value, userOptions, glEntriesSinceBOY);

				accountEntriesFound = allAccountEntriesFound.FindAll(j => j.accountNumber == gl[i].accountNumber);

				if (accountEntriesFound.Count == 0)
				{
					if (begBalConvert.accountCurrentAmount == System.Decimal.Zero) continue;
				}

				glReport.Add(begBalConvert);

				foreach (ReportData account in accountEntriesFound) {
					anAccountEntryFormatted = accountEntrySetUpSpecialFormat(account);

					if (anAccountEntryFormatted != null) {
						glReport.AddRange(optionsHandler(account, anAccountEntryFormatted));
					}
				}

				List<ReportGLTable> accountCalclExtra = accountTotalHandlerSpecialFormat(accountEntriesFound, gl[i].accountNumber, begBalConvert);
				// Summing all returned rows gives the total row's year-to-date amount, since only
				// that row sets it.
				totalDollars += accountCalclExtra.Sum(j => j.accountYearToDateAmount);
				glReport.AddRange(accountCalclExtra);
			}

			spaceOne = new ReportGLTable();
			spaceOne.accountYearToDateAmountStr = "-----------------";
			glReport.Add(spaceOne);

			spacer = new ReportGLTable();
			spacer.checkNumber = "@D";
			spacer.accountType = "TotalLineAccountNumNonPrinting";
			spacer.accountYearToDateAmountStr = totalDollars.ToString("0.00");
			// The first row shows its amount in the debit column with a blank credit; when no
			// account qualified, the first row is the dashed line added above.
			glReport[0].debitStr = glReport[0].accountCurrentAmountStr;
			glReport[0].creditStr = string.Empty;
			glReport.Add(spacer);
			return glReport;
		}

		/// <summary>
		/// Disposes the component container when called with disposing true, then lets the base
		/// form release its own resources.
		/// </summary>
		protected override void Dispose(bool disposing) {
			if (disposing) {
				if (components != null) {
					components.Dispose();
				}
			}

			base.Dispose(disposing);
		}

		/// <summary>
		/// Creates the component container and sets only scaling and the caption; the form adds no
		/// child controls.
		/// </summary>
		private void InitializeComponent() {
			this.components = new System.ComponentModel.Container();

			this.AutoScaleMode = AutoScaleMode.Font;
			this.Text = "frmReportGLNew";
		}
	}
}
