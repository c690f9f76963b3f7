/*
 * Shows a form for editing a report cover sheet: six text boxes on the right feed a preview of
 * matching labels on the left. On construction it loads a saved sheet from an XML file under
 * VeltaTec.bankRecPath if that file exists. Otherwise it builds a sheet from the business and
 * address records read through GLController, a prepared-by name from an XML file under
 * programPath, and the built-in default title and date. Save writes the text box values back as
 * XML and closes the form, and Reset puts the defaults back on screen.
 */
using System;
using System.Windows.Forms;

namespace WindowsApplication_GL.Presentation_Layer
{
    public class frmCoverSheet : C1.Win.C1Ribbon.C1RibbonForm
    {
        WindowsApplication_GL.Business_Layer.GLController glc;
        System.ComponentModel.IContainer components;
        public frmCoverSheet()
        {
            eljVCki4RCIphhpcFQ.ehFdbIBevspSFipajo.wVic4jYzLH7f5();
            glc = new WindowsApplication_GL.Business_Layer.GLController();
            components = null;

            // Must run before coverSheetHandler and coverSheetDisplay, because those write to text
            // boxes and labels that only exist once InitializeComponent has created them.
            InitializeComponent();

            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = coverSheetHandler();
            coverSheetDisplay(cs);
        }

        /// <summary>
        /// Returns the sheet to show at startup: the saved file wins whenever it exists, and
        /// otherwise a sheet is assembled from several sources.
        /// </summary>
        WindowsApplication_GL.Business_Layer.CoverSheetTable coverSheetHandler()
        {
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = null;

            string coverSheetPathName = WindowsApplication_GL.Business_Layer.VeltaTec.bankRecPath +
                                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(112916);

            string xmlPathName = WindowsApplication_GL.Business_Layer.VeltaTec.programPath +
                                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(112950);

            if (System.IO.File.Exists(coverSheetPathName) == true)
            {
                cs = readFile(coverSheetPathName);
                coverSheetDisplay(cs);
            }
            else
            {
                // Only the title and report date come from the defaults, and the company fields
                // and preparedBy come from coverSheetFillInfo. So the default company name,
                // address and prepared-by text are never seen at startup; only Reset shows them.
                WindowsApplication_GL.Business_Layer.CoverSheetTable defaults = initCoverSheetDefaultValues();
                cs = coverSheetFillInfo();
                cs.coverSheetTitle = defaults.coverSheetTitle;
                cs.reportDate = defaults.reportDate;
            }

            return cs;
        }

        /// <summary>
        /// Builds a sheet from stored business data. When populateMainBusinessInfo returns null, it
        /// returns a fresh CoverSheetTable with none of its fields assigned here.
        /// </summary>
        WindowsApplication_GL.Business_Layer.CoverSheetTable coverSheetFillInfo()
        {
            WindowsApplication_GL.Business_Layer.GLController glHandler = new WindowsApplication_GL.Business_Layer.GLController();
            WindowsApplication_GL.Business_Layer.MainBusinessInfoTable mbiTable = glHandler.populateMainBusinessInfo();

            string xmlPathName = WindowsApplication_GL.Business_Layer.VeltaTec.programPath +
                                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113002);

            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = new WindowsApplication_GL.Business_Layer.CoverSheetTable();

            if (mbiTable != null)
            {
                cs.companyName = mbiTable.businessName;

                // An idAddressInfo of 0 skips the address lookup, leaving both address fields
                // unassigned.
                if (mbiTable.idAddressInfo != 0)
                {
                    WindowsApplication_GL.Business_Layer.MainAddressInfoTable addressTable = glHandler.populateMainAddresInfo(mbiTable.idAddressInfo);

                    if (addressTable != null)
                    {
                        cs.companyAddress = addressTable.address1;
                        // Joins city, state and zip with two separator strings into the one line
                        // shown as the city/state/zip row.
                        cs.companyCityStateZip = addressTable.city +
                                                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113054) + addressTable.state +
                                                    eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113060) + addressTable.zip;
                    }
                }

                // Reached only when business info exists; XmlDocument.Load throws if this file is
                // missing, and nothing here catches it.
                WindowsApplication_GL.Business_Layer.CoverSheetTable tempTable = readXmlFile(xmlPathName);

                cs.preparedBy = tempTable.preparedBy;
            }

            return cs;
        }

        /// <summary>
        /// Builds a sheet whose only set field is preparedBy, taken from first and last name
        /// elements in the given XML file.
        /// </summary>
        WindowsApplication_GL.Business_Layer.CoverSheetTable readXmlFile(string fileName)
        {
            WindowsApplication_GL.Business_Layer.CoverSheetTable csTable = new WindowsApplication_GL.Business_Layer.CoverSheetTable();

            string firstName = string.Empty;
            string lastName = string.Empty;

            System.Xml.XmlDocument xmldoc = new System.Xml.XmlDocument();
            // With no resolver, external DTDs and entities referenced by the file are not fetched.
            xmldoc.XmlResolver = null;
            xmldoc.Load(fileName);

            System.Xml.XmlNodeList nodeList = xmldoc.SelectNodes(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113066));
            // Each matching node overwrites both names, so the last node wins. With no match both
            // stay empty and preparedBy is just the separator string. A matching node that lacks
            // either child element makes the indexer return null, and reading InnerText then
            // throws.
            foreach (System.Xml.XmlNode nl in nodeList)
            {
                firstName = nl[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113088)].InnerText;
                lastName = nl[eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113114)].InnerText;

            }

            csTable.preparedBy = firstName + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113142) + lastName;

            return csTable;
        }

        /// <summary>
        /// Supplies fixed text for all six fields. Used for the title and date at startup and for
        /// every field on Reset.
        /// </summary>
        WindowsApplication_GL.Business_Layer.CoverSheetTable initCoverSheetDefaultValues()
        {
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = new WindowsApplication_GL.Business_Layer.CoverSheetTable();

            cs.coverSheetTitle = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113148);
            cs.companyName = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113190);
            cs.companyAddress = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113222);
            cs.companyCityStateZip = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113264);
            cs.reportDate = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113332);
            cs.preparedBy = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113374);

            return cs;
        }

        /// <summary>
        /// Each chained assignment puts the same value in the text box and its preview label, so
        /// the two start in step before any KeyUp handler runs.
        /// </summary>
        void coverSheetDisplay(WindowsApplication_GL.Business_Layer.CoverSheetTable cs)
        {
            lblTitleDisplay.Text = txtTitle.Text = cs.coverSheetTitle;
            lblCompanyName.Text = txtCompanyName.Text = cs.companyName;
            lblCompanyAddress1.Text = txtAddress1.Text = cs.companyAddress;
            lblCityStateZipCode.Text = txtCityStateZipCode.Text = cs.companyCityStateZip;
            lblReportDateDisplay.Text = txtAsOfReportDate.Text = cs.reportDate;
            lblFooterDisplay.Text = txtFooter.Text = cs.preparedBy;
        }

        /// <summary>
        /// Each KeyUp handler copies one text box into its preview label after every key release.
        /// </summary>
        private void txtTitle_KeyUp(object sender, KeyEventArgs e)
        {
            lblTitleDisplay.Text = txtTitle.Text;
        }

        private void txtCompanyName_KeyUp(object sender, KeyEventArgs e)
        {
            lblCompanyName.Text = txtCompanyName.Text;
        }

        private void txtAddress1_KeyUp(object sender, KeyEventArgs e)
        {
            lblCompanyAddress1.Text = txtAddress1.Text;
        }

        private void txtCityStateZipCode_KeyUp(object sender, KeyEventArgs e)
        {
            lblCityStateZipCode.Text = txtCityStateZipCode.Text;
        }

        private void txtFooter_KeyUp(object sender, KeyEventArgs e)
        {
            lblFooterDisplay.Text = txtFooter.Text;
        }

        private void txtAsOfReportDate_KeyUp(object sender, KeyEventArgs e)
        {
            lblReportDateDisplay.Text = txtAsOfReportDate.Text;
        }

        /// <summary>
        /// The snapshot is taken from the text boxes rather than the labels, using the same
        /// six-field mapping as saveCoverSheet, and is passed to a new frmReportCoverSheet.
        /// </summary>
        private void btnPreview_Click(object sender, EventArgs e)
        {
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = new WindowsApplication_GL.Business_Layer.CoverSheetTable();

            cs.coverSheetTitle = txtTitle.Text;
            cs.companyName = txtCompanyName.Text;
            cs.companyAddress = txtAddress1.Text;
            cs.companyCityStateZip = txtCityStateZipCode.Text;
            cs.reportDate = txtAsOfReportDate.Text;
            cs.preparedBy = txtFooter.Text;

            frmReportCoverSheet frmReportCoverSheet = new frmReportCoverSheet(cs);
        }

        /// <summary>
        /// Opens the file read-only while still letting other readers share it. It deserializes a
        /// CoverSheetTable, the same type saveCoverSheet serializes, so a saved sheet comes back
        /// field for field.
        /// </summary>
        WindowsApplication_GL.Business_Layer.CoverSheetTable readFile(string fileName)
        {
            System.Xml.Serialization.XmlSerializer dSerializer = new System.Xml.Serialization.XmlSerializer(typeof(WindowsApplication_GL.Business_Layer.CoverSheetTable));
            System.IO.FileStream dStream = new System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read);
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = (WindowsApplication_GL.Business_Layer.CoverSheetTable)dSerializer.Deserialize(dStream);

            dStream.Close();

            return cs;
        }

        /// <summary>
        /// Collects the six text box values and serializes them as a CoverSheetTable to a file
        /// under VeltaTec.bankRecPath.
        /// </summary>
        void saveCoverSheet()
        {
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = new WindowsApplication_GL.Business_Layer.CoverSheetTable();

            cs.coverSheetTitle = txtTitle.Text;
            cs.companyName = txtCompanyName.Text;
            cs.companyAddress = txtAddress1.Text;
            cs.companyCityStateZip = txtCityStateZipCode.Text;
            cs.reportDate = txtAsOfReportDate.Text;
            cs.preparedBy = txtFooter.Text;

            string path = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113474);

            System.Xml.Serialization.XmlSerializer writer =
            new System.Xml.Serialization.XmlSerializer(typeof(WindowsApplication_GL.Business_Layer.CoverSheetTable));

            // StreamWriter creates the file or overwrites an existing one before serialization
            // starts.
            System.IO.TextWriter textWriter = new System.IO.StreamWriter(
                WindowsApplication_GL.Business_Layer.VeltaTec.bankRecPath + path);
            try
            {
                // Serialize the cover sheet info to XML format and save the file
                writer.Serialize(textWriter, cs);
            }
            catch (Exception err)
            {
                // Serialization errors are shown to the user rather than rethrown, so the writer
                // is still closed below and btnSave_Click still closes the form.
                System.Windows.Forms.MessageBox.Show(err.ToString());
            }

            textWriter.Close();
        }

        private void btnSave_Click(System.Object sender, System.EventArgs e)
        {
            saveCoverSheet();
            // Closes even after a failed save, since saveCoverSheet reports errors itself and
            // returns normally.
            this.Close();
        }

        private void btnReset_Click(System.Object sender, System.EventArgs e)
        {
            // Changes only what is on screen; the saved file keeps its old contents until Save is
            // pressed.
            WindowsApplication_GL.Business_Layer.CoverSheetTable cs = initCoverSheetDefaultValues();
            coverSheetDisplay(cs);
        }

        private void btnCancel_Click(System.Object sender, System.EventArgs e)
        {
            this.Close();
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// The constructor sets components to null and InitializeComponent never assigns it, so in
        /// practice only base.Dispose runs.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private C1.Win.C1InputPanel.C1InputPanel inputPanelVerifyGLEntriesAccounts;
        private System.Windows.Forms.Label lblTitle;
        private System.Windows.Forms.Label lblFooter;
        private System.Windows.Forms.Label lblReportDate;
        private System.Windows.Forms.Label lblCompanyInfo;
        private C1.Win.C1Input.C1TextBox txtAddress1;
        private C1.Win.C1Input.C1TextBox txtCompanyName;
        private C1.Win.C1Input.C1TextBox txtTitle;
        private C1.Win.C1Input.C1TextBox txtCityStateZipCode;
        private C1.Win.C1Input.C1TextBox txtFooter;
        private C1.Win.C1Input.C1Button btnCancel;
        private C1.Win.C1Input.C1Button btnReset;
        private C1.Win.C1Input.C1Button btnSave;
        private C1.Win.C1Input.C1Button btnPreview;
        private System.Windows.Forms.Label lblTitleDisplay;
        private System.Windows.Forms.Label lblCompanyAddress1;
        private System.Windows.Forms.Label lblCityStateZipCode;
        private System.Windows.Forms.Label lblFooterDisplay;
        private System.Windows.Forms.Label lblCompanyName;
        private System.Windows.Forms.Label lblReportDateDisplay;
        private C1.Win.C1Input.C1TextBox txtAsOfReportDate;
        /// <summary>
        /// Lays out the form at 750 by 524. On the left, a white input panel at (28, 44) sits
        /// behind the preview labels; on the right are the captions, the text boxes at x 409 and
        /// the four buttons along y 381. Each text box's KeyUp and each button's Click is wired to
        /// its handler above.
        /// </summary>
        private void InitializeComponent()
        {
            this.inputPanelVerifyGLEntriesAccounts = new C1.Win.C1InputPanel.C1InputPanel();
            this.lblTitle = new System.Windows.Forms.Label();
            this.lblFooter = new System.Windows.Forms.Label();
            this.lblReportDate = new System.Windows.Forms.Label();
            this.lblCompanyInfo = new System.Windows.Forms.Label();
            this.txtAddress1 = new C1.Win.C1Input.C1TextBox();
            this.txtCompanyName = new C1.Win.C1Input.C1TextBox();
            this.txtTitle = new C1.Win.C1Input.C1TextBox();
            this.txtCityStateZipCode = new C1.Win.C1Input.C1TextBox();
            this.txtFooter = new C1.Win.C1Input.C1TextBox();
            this.btnCancel = new C1.Win.C1Input.C1Button();
            this.btnReset = new C1.Win.C1Input.C1Button();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.btnPreview = new C1.Win.C1Input.C1Button();
            this.lblTitleDisplay = new System.Windows.Forms.Label();
            this.lblCompanyAddress1 = new System.Windows.Forms.Label();
            this.lblCityStateZipCode = new System.Windows.Forms.Label();
            this.lblFooterDisplay = new System.Windows.Forms.Label();
            this.lblCompanyName = new System.Windows.Forms.Label();
            this.lblReportDateDisplay = new System.Windows.Forms.Label();
            this.txtAsOfReportDate = new C1.Win.C1Input.C1TextBox();
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddress1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCompanyName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCityStateZipCode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFooter)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAsOfReportDate)).BeginInit();
            this.SuspendLayout();
            // 
            // inputPanelVerifyGLEntriesAccounts
            // 
            this.inputPanelVerifyGLEntriesAccounts.BackColor = System.Drawing.Color.White;
            this.inputPanelVerifyGLEntriesAccounts.BorderColor = System.Drawing.Color.Black;
            this.inputPanelVerifyGLEntriesAccounts.BorderThickness = 10;
            this.inputPanelVerifyGLEntriesAccounts.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113506), 9F);
            this.inputPanelVerifyGLEntriesAccounts.Location = new System.Drawing.Point(28, 44);
            this.inputPanelVerifyGLEntriesAccounts.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113526);
            this.inputPanelVerifyGLEntriesAccounts.Size = new System.Drawing.Size(358, 468);
            this.inputPanelVerifyGLEntriesAccounts.TabIndex = 125;
            this.inputPanelVerifyGLEntriesAccounts.TabStop = false;
            // 
            // lblTitle
            // 
            this.lblTitle.BackColor = System.Drawing.Color.Transparent;
            this.lblTitle.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113596), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(406, 44);
            this.lblTitle.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113640);
            this.lblTitle.Size = new System.Drawing.Size(191, 24);
            this.lblTitle.TabIndex = 132;
            this.lblTitle.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113660);
            // 
            // lblFooter
            // 
            this.lblFooter.BackColor = System.Drawing.Color.Transparent;
            this.lblFooter.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113674), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFooter.Location = new System.Drawing.Point(406, 265);
            this.lblFooter.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113718);
            this.lblFooter.Size = new System.Drawing.Size(191, 24);
            this.lblFooter.TabIndex = 135;
            this.lblFooter.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113740);
            // 
            // lblReportDate
            // 
            this.lblReportDate.BackColor = System.Drawing.Color.Transparent;
            this.lblReportDate.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113756), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportDate.Location = new System.Drawing.Point(406, 208);
            this.lblReportDate.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113800);
            this.lblReportDate.Size = new System.Drawing.Size(191, 24);
            this.lblReportDate.TabIndex = 136;
            this.lblReportDate.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113830);
            // 
            // lblCompanyInfo
            // 
            this.lblCompanyInfo.BackColor = System.Drawing.Color.Transparent;
            this.lblCompanyInfo.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113868), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompanyInfo.Location = new System.Drawing.Point(406, 94);
            this.lblCompanyInfo.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113912);
            this.lblCompanyInfo.Size = new System.Drawing.Size(191, 24);
            this.lblCompanyInfo.TabIndex = 138;
            this.lblCompanyInfo.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113944);
            // 
            // txtAddress1
            // 
            this.txtAddress1.AutoSize = false;
            this.txtAddress1.BackColor = System.Drawing.Color.White;
            this.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAddress1.Location = new System.Drawing.Point(409, 137);
            this.txtAddress1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(113990);
            this.txtAddress1.Size = new System.Drawing.Size(317, 20);
            this.txtAddress1.TabIndex = 140;
            this.txtAddress1.TabStop = false;
            this.txtAddress1.Tag = null;
            this.txtAddress1.TextDetached = true;
            this.txtAddress1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAddress1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtAddress1_KeyUp);
            // 
            // txtCompanyName
            // 
            this.txtCompanyName.AutoSize = false;
            this.txtCompanyName.BackColor = System.Drawing.Color.White;
            this.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCompanyName.Location = new System.Drawing.Point(409, 111);
            this.txtCompanyName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114016);
            this.txtCompanyName.Size = new System.Drawing.Size(317, 20);
            this.txtCompanyName.TabIndex = 141;
            this.txtCompanyName.TabStop = false;
            this.txtCompanyName.Tag = null;
            this.txtCompanyName.TextDetached = true;
            this.txtCompanyName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCompanyName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtCompanyName_KeyUp);
            // 
            // txtTitle
            // 
            this.txtTitle.AutoSize = false;
            this.txtTitle.BackColor = System.Drawing.Color.White;
            this.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtTitle.Location = new System.Drawing.Point(409, 62);
            this.txtTitle.MaxLength = 1000;
            this.txtTitle.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114048);
            this.txtTitle.Size = new System.Drawing.Size(317, 20);
            this.txtTitle.TabIndex = 143;
            this.txtTitle.TabStop = false;
            this.txtTitle.Tag = null;
            this.txtTitle.TextDetached = true;
            this.txtTitle.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtTitle.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtTitle_KeyUp);
            // 
            // txtCityStateZipCode
            // 
            this.txtCityStateZipCode.AutoSize = false;
            this.txtCityStateZipCode.BackColor = System.Drawing.Color.White;
            this.txtCityStateZipCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCityStateZipCode.Location = new System.Drawing.Point(409, 165);
            this.txtCityStateZipCode.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114068);
            this.txtCityStateZipCode.Size = new System.Drawing.Size(317, 20);
            this.txtCityStateZipCode.TabIndex = 144;
            this.txtCityStateZipCode.TabStop = false;
            this.txtCityStateZipCode.Tag = null;
            this.txtCityStateZipCode.TextDetached = true;
            this.txtCityStateZipCode.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtCityStateZipCode.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtCityStateZipCode_KeyUp);
            // 
            // txtFooter
            // 
            this.txtFooter.AutoSize = false;
            this.txtFooter.BackColor = System.Drawing.Color.White;
            this.txtFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtFooter.Location = new System.Drawing.Point(409, 281);
            this.txtFooter.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114110);
            this.txtFooter.Size = new System.Drawing.Size(317, 20);
            this.txtFooter.TabIndex = 145;
            this.txtFooter.TabStop = false;
            this.txtFooter.Tag = null;
            this.txtFooter.TextDetached = true;
            this.txtFooter.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtFooter.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtFooter_KeyUp);
            // 
            // btnCancel
            // 
            this.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnCancel.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114132), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(651, 381);
            this.btnCancel.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114176);
            this.btnCancel.Size = new System.Drawing.Size(75, 35);
            this.btnCancel.TabIndex = 146;
            this.btnCancel.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114198);
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnReset
            // 
            this.btnReset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnReset.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114214), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnReset.Location = new System.Drawing.Point(570, 381);
            this.btnReset.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114258);
            this.btnReset.Size = new System.Drawing.Size(75, 35);
            this.btnReset.TabIndex = 147;
            this.btnReset.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114278);
            this.btnReset.UseVisualStyleBackColor = true;
            this.btnReset.Click += new System.EventHandler(this.btnReset_Click);
            // 
            // btnSave
            // 
            this.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnSave.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114292), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnSave.Location = new System.Drawing.Point(489, 381);
            this.btnSave.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114336);
            this.btnSave.Size = new System.Drawing.Size(75, 35);
            this.btnSave.TabIndex = 148;
            this.btnSave.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114354);
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // btnPreview
            // 
            this.btnPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnPreview.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114366), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPreview.Location = new System.Drawing.Point(409, 381);
            this.btnPreview.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114410);
            this.btnPreview.Size = new System.Drawing.Size(75, 35);
            this.btnPreview.TabIndex = 149;
            this.btnPreview.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114434);
            this.btnPreview.UseVisualStyleBackColor = true;
            this.btnPreview.Click += new System.EventHandler(this.btnPreview_Click);
            // 
            // lblTitleDisplay
            // 
            this.lblTitleDisplay.BackColor = System.Drawing.Color.White;
            this.lblTitleDisplay.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114452), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitleDisplay.Location = new System.Drawing.Point(47, 185);
            this.lblTitleDisplay.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114496);
            this.lblTitleDisplay.Size = new System.Drawing.Size(317, 24);
            this.lblTitleDisplay.TabIndex = 150;
            this.lblTitleDisplay.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114530);
            this.lblTitleDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // lblCompanyAddress1
            // 
            this.lblCompanyAddress1.BackColor = System.Drawing.Color.White;
            this.lblCompanyAddress1.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114544), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompanyAddress1.Location = new System.Drawing.Point(48, 236);
            this.lblCompanyAddress1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114588);
            this.lblCompanyAddress1.Size = new System.Drawing.Size(317, 24);
            this.lblCompanyAddress1.TabIndex = 151;
            this.lblCompanyAddress1.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114628);
            this.lblCompanyAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblCityStateZipCode
            // 
            this.lblCityStateZipCode.BackColor = System.Drawing.Color.White;
            this.lblCityStateZipCode.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114642), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCityStateZipCode.Location = new System.Drawing.Point(48, 262);
            this.lblCityStateZipCode.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114686);
            this.lblCityStateZipCode.Size = new System.Drawing.Size(317, 24);
            this.lblCityStateZipCode.TabIndex = 153;
            this.lblCityStateZipCode.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114728);
            this.lblCityStateZipCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblFooterDisplay
            // 
            this.lblFooterDisplay.BackColor = System.Drawing.Color.White;
            this.lblFooterDisplay.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114742), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblFooterDisplay.Location = new System.Drawing.Point(48, 465);
            this.lblFooterDisplay.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114786);
            this.lblFooterDisplay.Size = new System.Drawing.Size(317, 24);
            this.lblFooterDisplay.TabIndex = 154;
            this.lblFooterDisplay.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114822);
            this.lblFooterDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblCompanyName
            // 
            this.lblCompanyName.BackColor = System.Drawing.Color.White;
            this.lblCompanyName.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114836), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCompanyName.Location = new System.Drawing.Point(48, 213);
            this.lblCompanyName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114880);
            this.lblCompanyName.Size = new System.Drawing.Size(317, 24);
            this.lblCompanyName.TabIndex = 155;
            this.lblCompanyName.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114912);
            this.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblReportDateDisplay
            // 
            this.lblReportDateDisplay.BackColor = System.Drawing.Color.White;
            this.lblReportDateDisplay.Font = new System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114926), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblReportDateDisplay.Location = new System.Drawing.Point(48, 286);
            this.lblReportDateDisplay.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(114970);
            this.lblReportDateDisplay.Size = new System.Drawing.Size(317, 24);
            this.lblReportDateDisplay.TabIndex = 156;
            this.lblReportDateDisplay.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(115014);
            this.lblReportDateDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // txtAsOfReportDate
            // 
            this.txtAsOfReportDate.AutoSize = false;
            this.txtAsOfReportDate.BackColor = System.Drawing.Color.White;
            this.txtAsOfReportDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtAsOfReportDate.Location = new System.Drawing.Point(409, 225);
            this.txtAsOfReportDate.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(115028);
            this.txtAsOfReportDate.Size = new System.Drawing.Size(317, 20);
            this.txtAsOfReportDate.TabIndex = 157;
            this.txtAsOfReportDate.TabStop = false;
            this.txtAsOfReportDate.Tag = null;
            this.txtAsOfReportDate.TextDetached = true;
            this.txtAsOfReportDate.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            this.txtAsOfReportDate.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtAsOfReportDate_KeyUp);
            // 
            // frmCoverSheet
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.CausesValidation = false;
            this.ClientSize = new System.Drawing.Size(750, 524);
            this.Controls.Add(this.txtAsOfReportDate);
            this.Controls.Add(this.lblReportDateDisplay);
            this.Controls.Add(this.lblCompanyName);
            this.Controls.Add(this.lblFooterDisplay);
            this.Controls.Add(this.lblCityStateZipCode);
            this.Controls.Add(this.lblCompanyAddress1);
            this.Controls.Add(this.lblTitleDisplay);
            this.Controls.Add(this.btnPreview);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnReset);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.txtFooter);
            this.Controls.Add(this.txtCityStateZipCode);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.txtCompanyName);
            this.Controls.Add(this.txtAddress1);
            this.Controls.Add(this.lblCompanyInfo);
            this.Controls.Add(this.lblReportDate);
            this.Controls.Add(this.lblFooter);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.inputPanelVerifyGLEntriesAccounts);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(115066);
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(115096);
            ((System.ComponentModel.ISupportInitialize)(this.inputPanelVerifyGLEntriesAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddress1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCompanyName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCityStateZipCode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFooter)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAsOfReportDate)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
    }
}
