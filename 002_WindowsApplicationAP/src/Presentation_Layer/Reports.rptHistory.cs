using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.Linq;
using C1.C1Report;
using C1.C1Preview;
using System.Data.SqlServerCe;
using WindowsApplication_AP.Business_Layer;
using System.Drawing;
using CoolPrintPreview;

namespace WindowsApplication_AP.Presentation_Layer
{
	public class rptHistory : Form
	{
		#region Private Attributes

		private APController apc;
		private string reportPath;
		private List<MainVendor> vendors;
		private System.ComponentModel.IContainer components = null;
		#endregion

		#region Constructors / Destructors

		public rptHistory()
		{
			InitializeComponent();

			//instantiate controller
			apc = new APController();

			//get report path
			reportPath = APGlobalVariables.reportPath;

			//initialize vendors
			vendors = null;
		}

		/// <summary>
		/// Builds the data and shows the modal preview during construction, so the form returns
		/// only after the preview closes.
		/// </summary>
		public rptHistory(HistoryReportOptions options)
		{
			InitializeComponent();

			//instantiate the controller
			apc = new APController();

			//get report path
			reportPath = APGlobalVariables.reportPath;

			//initialize vendors
			vendors = null;

			//handle vendors
			vendorHandler(options);

			//print the report
			printTheReport(options);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		#endregion

		#region Public Methods
		public void vendorHandler(HistoryReportOptions options)
		{
			// Takes vendors for the date range, then narrows them by name when one is selected. An
			// empty name keeps them all.
			vendors = apc.populateRegisteredUnregisteredVendors(options.startDate.Value, options.endDate.Value);
			if (options.selectedVendor != string.Empty)
				vendors = vendors.FindAll(i => i.vendorName == options.selectedVendor);
		}
		#endregion

		#region Private Methods

		private void printTheReport(HistoryReportOptions options)
		{
			string controlName = "Vendor History";
			string reportFile = string.Empty;
			string reportFileFolder = string.Empty;
			// The report file is read from the Accounts Payable folder under the configured report
			// path.
			reportFileFolder = @"Accounts Payable\";
			reportFile = reportPath + reportFileFolder + @"Vendor_History.xml";

			createTheReport(controlName, reportFile, BuildDataForReport(options));
		}

		private string getCompanyName()
		{
			MainBusinessInfo businessInfo = apc.populateMainBusinessInfo();
			// The company text ends with " - (". With no business record it is empty.
			if (businessInfo != null)
				return businessInfo.businessName + " - ID#" + businessInfo.businessID + " - (";
			else
				return string.Empty;
		}

		/// <summary>
		/// Same layout as BuildDataForReport, with a per-vendor total row after each vendor. It
		/// reads its rows from readHistory and its vendors from the vendors field, so vendorHandler
		/// must run first.
		/// </summary>
		private List<HistoryRpt> buildDataForReport(HistoryReportOptions options)
		{
			//get glsetup
			GLSetup glSetup = apc.populateGLSetup();
			string companyName = getCompanyName();

			HistoryRpt headerSeparator = new HistoryRpt();
			headerSeparator.originalAmountStr = "";
			headerSeparator.paidAmountStr = "";
			headerSeparator.discountAmountStr = "";
			headerSeparator.balanceStr = "";

			HistoryRpt subHeaderSeparator = new HistoryRpt();

			//variable that will be used to print
			//header, details, and totals
			List<HistoryRpt> dv = new List<HistoryRpt>();

			//variable that will be used to assign values from ap ledger
			//list containing those and only those ids that match given
			//criteria
			List<HistoryRpt> listOfHistoryRpts = apc.readHistory(options);

			//re-sorting data instead of relying on stored procedure
			listOfHistoryRpts = listOfHistoryRpts.OrderBy(i => i.vendorName).ToList();

			//variable to contain header, detail and totals
			List<HistoryRpt> returnValue = new List<HistoryRpt>();

			////create vendor list grouped and unique data
			var vendorsList = (from x in vendors
							   group x by x.vendorName into firstGroup
							   select firstGroup.First()).ToList();

			foreach (var vendor in vendorsList)
			{
				//create variable that will contain all info for each vendor
				HistoryRpt namesClass = new HistoryRpt();
				namesClass.invoiceNo = vendor.vendorName;
				namesClass.headerBold = true;
				returnValue.Add(namesClass);

				//sort data from global variable containing information
				//from ap ledger by vendor name
				var vendorAPData = (from i in listOfHistoryRpts
									where i.vendorName == vendor.vendorName
									select i).ToList();

				//create list that will contain only unique entries from
				//vendors list
				var vendorUnique = (from i in vendorAPData
									group i by i.idAPLedger into firstGroup
									select firstGroup.First()).ToList();

				//loop thru vendors list in order to increase
				//amounts and page counts
				foreach (var entry in vendorUnique)
				{
					HistoryRpt saClass = new HistoryRpt();
					saClass.invoiceNo = entry.invoiceNo;
					saClass.invoiceDate = entry.invoiceDate;
					saClass.originalAmount = entry.originalAmount;
					saClass.originalAmountStr = entry.originalAmount.ToString("$#,##0.00");
					saClass.balance = entry.balance;
					saClass.balanceStr = entry.balance.ToString("$#,##0.00");
					returnValue.Add(saClass);
					var query = vendorAPData.FindAll(i => i.idAPLedger == entry.idAPLedger);

					//sorted and grouped data
					foreach (var i in query)
					{
						HistoryRpt record = new HistoryRpt();
						record.checkNumber = i.checkNumber;
						record.datePaid = i.checkDate;
						record.paidAmount = i.paidAmount;
						record.paidAmountStr = i.paidAmount.ToString("$#,##0.00");
						record.discountAmount = i.discountAmount;
						record.discountAmountStr = i.discountAmount.ToString("$#,##0.00");
						returnValue.Add(record);
					}
				}

				//page all of this stuff
				dv.AddRange(returnValue);
				dv.Add(headerSeparator);

				//create a total per vendor
				var totalsPerUniqueVendor = new HistoryRpt();
				totalsPerUniqueVendor.invoiceNo = "Unique Vendor Total:";
				// returnValue holds only this vendor's rows at this point. It is cleared right
				// after, so each vendor total covers one vendor.
				totalsPerUniqueVendor.originalAmountStr = (returnValue.Sum(i => i.originalAmount)).ToString("$#,##0.00");
				totalsPerUniqueVendor.balanceStr = (returnValue.Sum(i => i.balance)).ToString("$#,##0.00");
				totalsPerUniqueVendor.paidAmountStr = (returnValue.Sum(i => i.paidAmount)).ToString("$#,##0.00");
				totalsPerUniqueVendor.discountAmountStr = (returnValue.Sum(i => i.discountAmount)).ToString("$#,##0.00");
				returnValue.Clear();

				//page vendor total
				dv.Add(totalsPerUniqueVendor);

				//add subheader separator
				dv.Add(subHeaderSeparator);
			}

			//grand totals for whole list
			var totalsList = new HistoryRpt();
			totalsList.headerBold = true;
			totalsList.invoiceNo = "Totals: ";
			// dv already holds the per-vendor total rows here, and those set only the display
			// strings.
			totalsList.originalAmountStr = (dv.Sum(i => i.originalAmount)).ToString("$#,##0.00");
			totalsList.balanceStr = (dv.Sum(i => i.balance)).ToString("$#,##0.00");
			totalsList.paidAmountStr = (dv.Sum(i => i.paidAmount)).ToString("$#,##0.00");
			totalsList.discountAmountStr = (dv.Sum(i => i.discountAmount)).ToString("$#,##0.00");
			dv.Add(headerSeparator);
			dv.Add(totalsList);

			//add additional detail
			for (int i = 0; i < dv.Count; i++)
			{
				dv[i].startDate = options.startDate;
				dv[i].endDate = options.endDate;
				dv[i].businessName = companyName;
				dv[i].preparedBy = glSetup.preparedBy;
				dv[i].closingStatement = glSetup.closingStatement;
			}

			//return data for this report
			return dv;
		}

		/// <summary>
		/// Builds the flat row list the report prints: a bold vendor name row, then invoice and
		/// payment rows, then a separator and a bold grand-total row.
		/// </summary>
		private List<HistoryRpt> BuildDataForReport(HistoryReportOptions options)
		{
			//variable that will be used to print
			//header, details, and totals
			List<HistoryRpt> dv = new List<HistoryRpt>();

			//variable that will be used to assign values from ap ledger
			//list containing those and only those ids that match given
			//criteria
			List<HistoryRpt> returnValue = new List<HistoryRpt>();

			HistoryRpt headerSeparator = new HistoryRpt();
			headerSeparator.originalAmountStr = "";
			headerSeparator.paidAmountStr = "";
			headerSeparator.discountAmountStr = "";
			headerSeparator.balanceStr = "";

			HistoryRpt subHeaderSeparator = new HistoryRpt();

			//get glsetup
			GLSetup glSetup = apc.populateGLSetup();
			string companyName = getCompanyName();

			// startDate and endDate must have values, or .Value throws.
			var apLedger = apc.PopulateAPLedgerWithVendorInfo(options.startDate.Value, options.endDate.Value);

			//re-sorting data instead of relying on stored procedure
			apLedger = apLedger.OrderBy(i => i.vendorName).ToList();

			////create vendor list grouped and unique data
			var vendorssList = (from x in apLedger
								group x by x.vendorName into firstGroup
								select firstGroup.First()).ToList();
			// An empty selectedVendor means all vendors. Otherwise only the vendor with that exact
			// name is kept.
			if (options.selectedVendor != string.Empty)
				vendorssList = vendorssList.FindAll(i => i.vendorName == options.selectedVendor);

			foreach (var apLedgerEntry in vendorssList)
			{
				//create variable that will contain all info for each vendor
				HistoryRpt namesClass = new HistoryRpt();
				namesClass.invoiceNo = apLedgerEntry.vendorName;
				namesClass.headerBold = true;
				returnValue.Add(namesClass);

				//sort data from global variable containing information
				//from ap ledger by vendor name
				var vendorAPData = apLedger.FindAll(i => i.vendorName == apLedgerEntry.vendorName);

				//create list that will contain only unique entries from
				//vendors list
				var vendorUnique = (from i in vendorAPData
									group i by i.id into firstGroup
									select firstGroup.First()).ToList();

				//loop thru vendors list in order to increase
				//amounts and page counts
				foreach (var entry in vendorUnique)
				{
					List<HistoryRpt> listDetails = new List<HistoryRpt>();
					HistoryRpt listDetailsSingle = null;

					var query = apc.populateAPPaymentsDetailsByIdAPLedger(entry.id);

					if (query.Count > 0)
					{
						// The counter goes up only when a row is added, so the first payment that
						// resolves carries the invoice data even if an earlier payment lookup
						// returned null.
						int i = 0;
						foreach (APPaymentDetails dets in query)
						{
							APPayments payment = apc.populateAPPayments(dets.idAPPayments);
							// A payment detail whose payment record is missing adds no row. If
							// none resolve, the invoice contributes no row at all.
							if (payment != null)
							{
								listDetailsSingle = new HistoryRpt();
								listDetailsSingle.invoiceNo = entry.invoiceNum;
								listDetailsSingle.invoiceDate = entry.invoiceDate;
								listDetailsSingle.originalAmount = entry.originalAmount;
								listDetailsSingle.originalAmountStr = entry.originalAmount.ToString("$#,##0.00");
								listDetailsSingle.balance = entry.balance;
								// Only the first payment row of an invoice keeps the invoice
								// number, date, original amount and balance. Later rows zero those
								// values so the grand totals count each invoice once, and they
								// show "<<===>>" in the balance column.
								if (i > 0)
								{
									listDetailsSingle.originalAmount = 0;
									listDetailsSingle.balance = 0;
									listDetailsSingle.originalAmountStr = string.Empty;
									listDetailsSingle.invoiceDate = null;
									listDetailsSingle.invoiceNo = string.Empty;
									listDetailsSingle.balanceStr = "<<===>>";
								}
								else
								{
									listDetailsSingle.balanceStr = entry.balance.ToString("$#,##0.00");
								}
								listDetailsSingle.checkNumber = payment.checkNumber;
								listDetailsSingle.datePaid = payment.checkDate;
								listDetailsSingle.paidAmount = dets.amtPaid;
								listDetailsSingle.paidAmountStr = dets.amtPaid.ToString("$#,##0.00");
								listDetailsSingle.discountAmount = dets.amtDiscount;
								listDetailsSingle.discountAmountStr = dets.amtDiscount.ToString("$#,##0.00");
								listDetails.Add(listDetailsSingle);
								i = i + 1;
							}
						}
						returnValue.AddRange(listDetails);
					}
					else
					{
						// An invoice with no payment details still gets one row, with "N/A" in the
						// paid and discount columns.
						HistoryRpt invoice = new HistoryRpt();
						invoice.invoiceNo = entry.invoiceNum;
						invoice.invoiceDate = entry.invoiceDate;
						invoice.originalAmount = entry.originalAmount;
						invoice.originalAmountStr = entry.originalAmount.ToString("$#,##0.00");
						invoice.balance = entry.balance;
						invoice.balanceStr = entry.balance.ToString("$#,##0.00");
						invoice.discountAmountStr = "N/A";
						invoice.paidAmountStr = "N/A";
						returnValue.Add(invoice);
					}

					// Rows are moved into dv after each invoice, and the buffer is cleared for the
					// next one.
					dv.AddRange(returnValue);
					returnValue.Clear();
				}
			}

			//grand totals for whole list
			var totalsList = new HistoryRpt();
			totalsList.headerBold = true;
			totalsList.invoiceNo = "Totals: ";
			// These sums run before the separator and totals rows are added, so the totals row
			// never counts itself.
			totalsList.originalAmountStr = (dv.Sum(i => i.originalAmount)).ToString("$#,##0.00");
			totalsList.balanceStr = (dv.Sum(i => i.balance)).ToString("$#,##0.00");
			totalsList.paidAmountStr = (dv.Sum(i => i.paidAmount)).ToString("$#,##0.00");
			totalsList.discountAmountStr = (dv.Sum(i => i.discountAmount)).ToString("$#,##0.00");
			dv.Add(headerSeparator);
			dv.Add(totalsList);

			//add additional detail
			for (int i = 0; i < dv.Count; i++)
			{
				dv[i].startDate = options.startDate;
				dv[i].endDate = options.endDate;
				dv[i].businessName = companyName;
				// glSetup must not be null here.
				dv[i].preparedBy = glSetup.preparedBy;
				dv[i].closingStatement = glSetup.closingStatement;
			}

			//return data for this report
			return dv;
		}

		private void createTheReport(string reportName, string reportFileXml, List<HistoryRpt> dataForReports)
		{
			generateTheReport(reportName, reportFileXml, dataForReports);
		}

		private void generateTheReport(string reportName, string reportFileXml, List<HistoryRpt> reportData)
		{
			var cPrintPreviewControl = new CoolPrintPreviewControl();

			using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
			{
				C1Report c1r = new C1Report();
				// Looks for the preview control inside the dialog. If none is found, the handlers
				// below attach to the unused control created above.
				foreach (Control control in dlg.Controls)
				{
					if (control is CoolPrintPreviewControl)
					{
						cPrintPreviewControl = (CoolPrintPreviewControl)control;
						break;
					}
				}

				cPrintPreviewControl.AutoScroll = false;
				// Each wheel turn resets the scroll position and allows scrolling only above 100%
				// zoom. Wheel up moves back one page, not below page zero, and wheel down moves
				// forward.
				cPrintPreviewControl.MouseWheel += delegate (Object sender, MouseEventArgs e)
				{
					cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);

					//if zoom > 100% enable autoscroll, else disable auto scroll
					double zoom = cPrintPreviewControl.Zoom;
					if (zoom > 1)
						cPrintPreviewControl.AutoScroll = true;
					else
						cPrintPreviewControl.AutoScroll = false;

					//move to the right or left.
					if (e.Delta > 0)
					{
						if (cPrintPreviewControl.StartPage > 0)
						{
							cPrintPreviewControl.StartPage--;
						}
					}
					else
					{
						cPrintPreviewControl.StartPage++;
					}
				};
				// The definition loads first, then the list is set as its recordset before the
				// document is handed to the dialog.
				c1r.Load(reportFileXml, reportName);
				c1r.DataSource.Recordset = reportData;
				dlg.Document = c1r.Document;
				dlg.WindowState = FormWindowState.Maximized;
				dlg.ShowDialog();
			}
		}

		private void InitializeComponent()
		{
			this.SuspendLayout();
			this.AutoScaleDimensions = new SizeF(9F, 20F);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new Size(449, 244);
			this.Name = "rptHistory";
			this.Text = "rptHistory";
			this.ResumeLayout(false);
		}
		#endregion
	}
}
