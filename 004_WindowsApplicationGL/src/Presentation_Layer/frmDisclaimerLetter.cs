/*
 * Shows a disclaimer letter in a multiline text box that the user can edit, save as XML, or
 * preview for a chosen report date. On construction, the letter is loaded from
 * AMEDisclaimerLetter.xml under VeltaTec.bankRecPath if that file exists. Otherwise a new letter
 * is built from placeholder defaults, the business name and address returned by GLController, and
 * preparer fields read from a template under VeltaTec.programPath. In both cases the letter is one
 * paragraph string that is split on line breaks and appended to txtEditor. Save serializes the
 * editor text back to the same bankRecPath file, so the next opening loads it instead of
 * rebuilding.
 */
using System;
using System.Xml;
using System.Xml.Serialization;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.Globalization;
using System.Security.Permissions;
using WindowsApplication_GL.Presentation_Layer;
using C1.Win.C1Input;
using C1.Win.C1Ribbon;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmDisclaimerLetter : C1.Win.C1Ribbon.C1RibbonForm
    {
        private System.ComponentModel.IContainer components;
        private C1.Win.C1Input.C1Button btnPreview;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1Input.C1Button btnCancel;
        /// <summary>
        /// Holds the whole letter; its Text is what Save writes and what Preview passes on, so
        /// edits the user makes here are the ones kept.
        /// </summary>
        private System.Windows.Forms.TextBox txtEditor;
        private C1.Win.C1Input.C1DateEdit rptDate;
        private System.Windows.Forms.Label lblReportDate;

        public frmDisclaimerLetter()
        {
            components = null;
            InitializeComponent();

            // Must follow InitializeComponent, which sets Value to new DateTime(0); clearing it
            // makes the date start empty, so the user has to pick one before btnPreview_Click will
            // preview.
            rptDate.Value = DBNull.Value;

            // Runs after InitializeComponent because it appends to txtEditor, which must already
            // exist.
            disclaimerLetterHandler();

        }

        private void disclaimerLetterHandler()
        {
            // saveDisclaimerLetter writes to this same bankRecPath location with the same
            // backslash separator, so a saved letter is the one reopened here.
            string DLFileName = VeltaTec.bankRecPath + "\\" + "AMEDisclaimerLetter.xml";

            // A saved letter takes priority over rebuilding, so later changes to business or
            // preparer data do not reach the letter while this file exists.
            if (File.Exists(DLFileName))
            {
                DisclaimerLetter DlIn = readFile(DLFileName);
                displaydisclaimerLetter(DlIn);
            }
            else
            {
                DisclaimerLetter DlIn = disclaimerLetterFillInfo();
                displaydisclaimerLetter(DlIn);
            }
        }

        /// <summary>
        /// Starts from placeholder values, replaces the client fields with what GLController
        /// returns, then takes the preparer fields from the template. If populateMainBusinessInfo
        /// returns null, every field keeps its placeholder. If idAddressInfo is 0 or no address is
        /// found, only the company name is replaced.
        /// </summary>
        private DisclaimerLetter disclaimerLetterFillInfo()
        {
            GLController glctrlrref = new GLController();

            MainBusinessInfoTable mbi = glctrlrref.populateMainBusinessInfo();
            // This template file has the same name as the saved letter but lives in the program's
            // folder (programPath, joined as for Reports/). It is read with XmlDocument for the
            // preparer fields only, not deserialized as a DisclaimerLetter.
            string ADLFileName = VeltaTec.programPath + "AMEDisclaimerLetter.xml";

            DisclaimerLetter dlin = new DisclaimerLetter();
            DisclaimerLetterTable dlt = new DisclaimerLetterTable();

            //set defaults
            dlt = setDisclaimerLetterDefaultValues();

            if (mbi != null)
            {
                dlt.companyName = mbi.businessName;

                //get company address info
                if (mbi.idAddressInfo != 0)
                {
                    MainAddressInfoTable mai = glctrlrref.populateMainAddresInfo(mbi.idAddressInfo);
                    if (mai != null)
                    {
                        dlt.companyAddress = mai.address1;
                        // Example: city Springfield, state IL and zip 62701 give "Springfield, IL
                        // 62701", the same order as the "City, State zip" placeholder.
                        dlt.companyStateCityZipCode = mai.city + ", " + mai.state + " " + mai.zip;
                    }
                }

                //read preparer name and title from the application's default xml file
                DisclaimerLetterTable dlttemp = readXmlFile(ADLFileName); //get default values
                // The template is read only when business info exists; without business info the
                // preparer placeholders remain. XmlDocument.Load throws if the template cannot be
                // read, and that exception leaves this method and the constructor.
                dlt.preparerName = dlttemp.preparerName;
                dlt.preparerTitle = dlttemp.preparerTitle;
            }

            dlin.paragraph = buildDisclaimerLetterParagraph(dlt);

            return dlin;
        }

        /// <summary>
        /// Joins the lines in order: preparer block, client block, two blank lines, tabbed date,
        /// client name, Re: line, fixed disclaimer text, then preparer name and title. Lines end in
        /// '\n' only, and displaydisclaimerLetter converts them for the TextBox. With placeholders
        /// the Re: line reads "Re: Their Company Name's Credit Card account as of (month/day/year)
        /// including monthly activity since (4 Months)".
        /// </summary>
        private string buildDisclaimerLetterParagraph(DisclaimerLetterTable dlt)
        {
            string paragraph = dlt.preparerCompanyName + "\n";
            paragraph = paragraph + dlt.preparerCompanyAddress + "\n";
            paragraph = paragraph + dlt.preparerCompanyCityStateZipCode + "\n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + dlt.companyName + "\n";
            paragraph = paragraph + dlt.companyAddress + "\n";
            paragraph = paragraph + dlt.companyStateCityZipCode + "\n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + "\t\t" + dlt.currenDate + "\n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + "\t\t" + dlt.companyName + "\n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + "\t\t" + "Re: " + dlt.companyName + "'s Credit Card account as of " + dlt.reportDate + " including monthly activity since " + dlt.numOfMonths + "\n";
            paragraph = paragraph + "\n";
            // The disclaimer text carries its own '\n' breaks and ends in a space rather than a
            // break; the next line adds the break.
            paragraph = paragraph + "Due to time constraints, policies and procedures of the Bank, we have not followed the guidelines of Generally Accepted Accounting Principles or\n"
                + "of Regulation Statements on Auditing in preparing the financial statements. As such, the reported information has a high degree of uncertainty of accuracy of\n"
                + "occurrence and completeness of monetary transactions that actually occurred during that period that should have been reported for the periods presented in\n"
                + "the financial statements. Additionally, this communication is not to be considered as an audit or review of the businesses financial records nor in anyway be\n"
                + "assumed that our branch personnel are qualified to conduct audits or reviews of financial records. ";
            paragraph = paragraph + "\n";
            paragraph = paragraph + "Printed names below is evidence by the following signatures \n";
            paragraph = paragraph + "\n";
            paragraph = paragraph + dlt.preparerName + "\n";
            paragraph = paragraph + dlt.preparerTitle + "\n";

            return paragraph;
        }

        /// <summary>
        /// The XPath matches only a root element named DisclaimerLetter, so the loop runs at most
        /// once. With any other root name, the returned table keeps its initial field values. A
        /// matching root that lacks either child makes the indexer return null, and reading
        /// InnerText then throws.
        /// </summary>
        private DisclaimerLetterTable readXmlFile(string fileName)
        {
            DisclaimerLetterTable dl = new DisclaimerLetterTable();

            XmlDocument doc = new XmlDocument();
            doc.Load(fileName);
            XmlNodeList nodeList = doc.SelectNodes("/DisclaimerLetter");

            foreach (XmlNode node in nodeList)
            {
                dl.preparerName = node["preparerName"].InnerText;
                dl.preparerTitle = node["preparerTitle"].InnerText;
            }

            return dl;
        }

        private void displayDisclaimerLetter(DisclaimerLetterTable dlt)
        {
            txtEditor.AppendText(dlt.preparerCompanyName + "\n");
            txtEditor.AppendText(dlt.preparerCompanyAddress + "\n");
            txtEditor.AppendText(dlt.preparerCompanyCityStateZipCode + "\n");
            txtEditor.AppendText("\n");
            txtEditor.AppendText(dlt.companyName + "\n");
            txtEditor.AppendText(dlt.companyAddress + "\n");
            txtEditor.AppendText(dlt.companyStateCityZipCode + "\n");
            txtEditor.AppendText("\n");
            txtEditor.AppendText("\n");

            txtEditor.AppendText("\t\t" + dlt.currenDate + "\n");
            txtEditor.AppendText("\n");
            txtEditor.AppendText("\t\t" + dlt.companyName + "\n");
            txtEditor.AppendText("\n");
            txtEditor.AppendText("\t\t" + "Re: " + dlt.companyName + "'s Credit Card account as of " + dlt.reportDate + " including monthly activity since " + dlt.numOfMonths + "\n");
            txtEditor.AppendText("\n");

            txtEditor.AppendText("Due to time constraints, policies and procedures of the Bank, we have not followed the guidelines of Generally Accepted Accounting Principles or\n"
                + "of Regulation Statements on Auditing in preparing the financial statements. As such, the reported information has a high degree of uncertainty of accuracy of\n"
                + "occurrence and completeness of monetary transactions that actually occurred during that period that should have been reported for the periods presented in\n"
                + "the financial statements. Additionally, this communication is not to be considered as an audit or review of the businesses financial records nor in anyway be\n"
                + "assumed that our branch personnel are qualified to conduct audits or reviews of financial records. ");
            txtEditor.AppendText("\n");
            txtEditor.AppendText("Printed names below is evidence by the following signatures \n");
            txtEditor.AppendText("\n");
            txtEditor.AppendText(dlt.preparerName + "\n");
            txtEditor.AppendText(dlt.preparerTitle + "\n");

        }

        /// <summary>
        /// Line breaks are normalised to '\n', split, and rejoined with "\r\n" so the multiline
        /// TextBox shows them. Example: "a\nb\n" splits into "a", "b", "" and is displayed as
        /// "a\r\nb\r\n".
        /// </summary>
        private void displaydisclaimerLetter(DisclaimerLetter dl)
        {
            // AppendText adds to whatever the box already holds; the constructor calls this once,
            // while the box is still empty.
            string[] x = dl.paragraph.Replace("\r\n", "\n").Split('\n');
            for (int i = 0; i < x.Length; i++)
            {
                txtEditor.AppendText(x[i] + (i < x.Length - 1 ? "\r\n" : ""));
            }
        }

        /// <summary>
        /// Nothing in this form sets the bracketed date and month placeholders or the preparer
        /// company fields, so those stay for the user to overwrite in the editor.
        /// </summary>
        private DisclaimerLetterTable setDisclaimerLetterDefaultValues()
        {
            DisclaimerLetterTable dlt = new DisclaimerLetterTable();

            dlt.preparerCompanyName = "Your Company Name";
            dlt.preparerCompanyAddress = "Your Company Address";
            dlt.preparerCompanyCityStateZipCode = "City, State zip";
            dlt.companyName = "Their Company Name";
            dlt.companyAddress = "Their Company Address";
            dlt.companyStateCityZipCode = "City, State zip";
            dlt.reportDate = "(month/day/year)";
            dlt.currenDate = "(month/day/year)";
            dlt.numOfMonths = "(4 Months)";
            dlt.preparerName = "(preparer name)";
            dlt.preparerTitle = "(preparer title)";

            return dlt;
        }

        /**
         * deserialize object from xml file
        */
        private DisclaimerLetter readFile(string fileName)
        {
            // Expects the shape written by saveDisclaimerLetter; FileShare.Read lets other readers
            // open the file while it is being read.
            XmlSerializer x = new XmlSerializer(typeof(DisclaimerLetter));
            FileStream fs = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
            DisclaimerLetter DlIn = (DisclaimerLetter)x.Deserialize(fs);
            fs.Close();

            return DlIn;
        }

        private void saveDisclaimerLetter()
        {
            // Only paragraph is set, so the saved file holds exactly the editor text, including
            // any user edits.
            DisclaimerLetter dl = new DisclaimerLetter();

            dl.paragraph = txtEditor.Text;

            // The leading backslash matches the separator that disclaimerLetterHandler inserts, so
            // both methods name the same file.
            string path = "\\AMEDisclaimerLetter.xml";

            XmlSerializer x = new XmlSerializer(typeof(DisclaimerLetter));
            // The StreamWriter creates or overwrites the file before serialization begins.
            // Serialization errors are shown in a message box, and Close runs after the try/catch
            // in either case.
            TextWriter tx = new StreamWriter(VeltaTec.bankRecPath + path);
            try
            {
                x.Serialize(tx, dl);
            }
            catch (System.Exception error)
            {
                MessageBox.Show(error.ToString());
            }
            tx.Close();
        }

        /// <summary>
        /// Closes without confirmation. An exception from opening the StreamWriter is raised
        /// outside saveDisclaimerLetter's try, so it propagates and Close here is not reached.
        /// </summary>
        private void btnSave_Click(object sender, System.EventArgs e)
        {
            saveDisclaimerLetter();
            this.Close();
        }

        private void btnPreview_Click(object sender, EventArgs e)
        {
            DisclaimerLetter dl = new DisclaimerLetter();

            // Checks Text rather than Value, so a blank date field blocks the preview; the cast
            // below relies on Value being a DateTime once Text is non-empty.
            if (rptDate.Text != String.Empty)
            {
                dl.paragraph = txtEditor.Text;
                // Passes the current editor text, not the saved file, so unsaved edits are what
                // the report form receives.
                frmReportDisclaimerLetter frrdl = new frmReportDisclaimerLetter(dl, (DateTime)rptDate.Value);

            }
            else
            {
                MessageBox.Show("Please Enter The Report Date\n", "Disclaimer Letter", MessageBoxButtons.OK, MessageBoxIcon.Error);
                rptDate.Focus();
            }
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void rptDate_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the date field moves focus to Preview; setting Handled stops the control
            // from processing the key further.
            if (e.KeyChar == 13) // enter key
            {
                btnPreview.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// components is set to null in the constructor and InitializeComponent creates none, so in
        /// practice only base disposal runs.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout: rptDate gets ShortDate formats with EmptyAsNull and a KeyPress handler,
        /// and each of the three buttons is wired to its Click handler here.
        /// </summary>
        private void InitializeComponent()
        {
            this.btnPreview = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.txtEditor = new System.Windows.Forms.TextBox();
            this.rptDate = new C1.Win.C1Input.C1DateEdit();
            this.lblReportDate = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)(this.rptDate)).BeginInit();
            this.SuspendLayout();
            // 
            // btnPreview
            // 
            this.btnPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnPreview.Font = new System.Drawing.Font("Arial", 9F);
            this.btnPreview.Location = new System.Drawing.Point(20, 546);
            this.btnPreview.Name = "btnPreview";
            this.btnPreview.Size = new System.Drawing.Size(75, 28);
            this.btnPreview.TabIndex = 152;
            this.btnPreview.Text = "Preview";
            this.btnPreview.UseVisualStyleBackColor = true;
            this.btnPreview.Click += new System.EventHandler(this.btnPreview_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font("Arial", 9F);
            this.btnSave.Location = new System.Drawing.Point(516, 546);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 28);
            this.btnSave.TabIndex = 151;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCancel.Font = new System.Drawing.Font("Arial", 9F);
            this.btnCancel.Location = new System.Drawing.Point(597, 546);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 28);
            this.btnCancel.TabIndex = 150;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // txtEditor
            // 
            this.txtEditor.Font = new System.Drawing.Font("Arial", 9.75F);
            this.txtEditor.Location = new System.Drawing.Point(21, 29);
            this.txtEditor.Multiline = true;
            this.txtEditor.Name = "txtEditor";
            this.txtEditor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtEditor.Size = new System.Drawing.Size(652, 511);
            this.txtEditor.TabIndex = 153;
            // 
            // rptDate
            // 
            this.rptDate.AutoSize = false;
            this.rptDate.BackColor = System.Drawing.Color.White;
            this.rptDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.rptDate.Calendar.Font = new System.Drawing.Font("Tahoma", 8F);
            this.rptDate.Calendar.VisualStyle = C1.Win.C1Input.VisualStyle.System;
            this.rptDate.Calendar.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.rptDate.DisplayFormat.EmptyAsNull = true;
            this.rptDate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.rptDate.DisplayFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.rptDate.EditFormat.EmptyAsNull = true;
            this.rptDate.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.rptDate.EditFormat.Inherit = ((C1.Win.C1Input.FormatInfoInheritFlags)((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat | C1.Win.C1Input.FormatInfoInheritFlags.NullText) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) 
            | C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd)));
            this.rptDate.Font = new System.Drawing.Font("Arial", 9F);
            this.rptDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate;
            this.rptDate.Location = new System.Drawing.Point(218, 552);
            this.rptDate.Name = "rptDate";
            this.rptDate.Size = new System.Drawing.Size(77, 20);
            this.rptDate.TabIndex = 154;
            this.rptDate.Tag = null;
            this.rptDate.Value = new System.DateTime(((long)(0)));
            this.rptDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown;
            this.rptDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.rptDate.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.rptDate_KeyPress);
            // 
            // lblReportDate
            // 
            this.lblReportDate.BackColor = System.Drawing.Color.Transparent;
            this.lblReportDate.Font = new System.Drawing.Font("Arial", 9F);
            this.lblReportDate.Location = new System.Drawing.Point(129, 547);
            this.lblReportDate.Name = "lblReportDate";
            this.lblReportDate.Size = new System.Drawing.Size(80, 28);
            this.lblReportDate.TabIndex = 155;
            this.lblReportDate.Text = "Report Date:";
            this.lblReportDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // frmDisclaimerLetter
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(698, 593);
            this.Controls.Add(this.lblReportDate);
            this.Controls.Add(this.rptDate);
            this.Controls.Add(this.txtEditor);
            this.Controls.Add(this.btnPreview);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnCancel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmDisclaimerLetter";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Disclaimer Letter";
            ((System.ComponentModel.ISupportInitialize)(this.rptDate)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
