/*
 * Collects a business's identification, address, contact and signer details in a WinForms dialog
 * and checks each text box in its own Validating handler, using an ErrorProvider to mark failures.
 * On submit, it turns validation back on, runs ValidateChildren, and copies the trimmed values
 * into a PIN struct. CreateXML writes that struct to an XML file. FileUtilities then bundles the
 * file, encrypts the bundle and deletes the intermediates before the encrypted file's path goes to
 * frmUploadfile. Two FTP methods send a file to an address and account taken from the string table
 * and report the server status or the caught exception in a message box.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Windows.Forms;
using System.Text.RegularExpressions;

namespace TorsaVan
{
    /// <summary>
    /// Every input box is a direct child of the form, so loops over this.Controls reach each box
    /// without recursion.
    /// </summary>
    public class frmPIN : Form
    {
        private System.Windows.Forms.Label label3;
        /// <summary>
        /// Shared by every Validating handler. Each handler calls Clear before setting its own
        /// error, so only the box that validated most recently can show an icon.
        /// </summary>
        private System.Windows.Forms.ErrorProvider errorProvider1;
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Button btnPrevious;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox txtEmail2;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox txtEmail1;
        /// <summary>
        /// A Label despite its prefix. The signer title text itself is typed into textBox2.
        /// </summary>
        private System.Windows.Forms.Label txtSignerTitle;
        /// <summary>
        /// Holds the authorized signer's title: its validator requires it, and the submit handler
        /// copies it into AuthorizedSignerTitle.
        /// </summary>
        private System.Windows.Forms.TextBox textBox2;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtSignerName;
        private System.Windows.Forms.Label lblAdditional3;
        private System.Windows.Forms.Label lblAdditional2;
        private System.Windows.Forms.TextBox txtSignerSSN;
        private System.Windows.Forms.TextBox txtPhone;
        private System.Windows.Forms.Label lblAdditional1;
        private System.Windows.Forms.TextBox txtContactTitle;
        private System.Windows.Forms.Label lblAdditional;
        private System.Windows.Forms.TextBox txtContactName;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox txtBusiness2;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox txtEIN;
        private System.Windows.Forms.TextBox txtZip;
        private System.Windows.Forms.TextBox txtState;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox txtCity;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox txtAddress2;
        private System.Windows.Forms.TextBox txtAddress1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.FolderBrowserDialog folderBrowserDialog1;
        private System.Windows.Forms.TextBox txtBusiness1;

        /// <summary>
        /// All controls, event wiring and input limits come from InitializeComponent. The form
        /// keeps no other state until submit.
        /// </summary>
        public frmPIN()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Carries the form's values into CreateXML. Because it is a struct, it is copied on each
        /// call, so CreateXML's own assignments never reach the caller's instance.
        /// </summary>
        public struct PIN
        {
            /// <summary>
            /// Never filled from the form. CreateXML assigns it on its own copy just before
            /// writing.
            /// </summary>
            public string EFIN;
            public string EIN;
            public string BusinessName1;
            public string BusinessName2;
            public string AddressLine1;
            public string AddressLine2;
            public string City;
            public string Zip;
            public string State;
            public string ContactName;
            public string ContactPersonTitle;
            public string ContactPersonPhone;
            public string AuthorizedSignerName;
            public string AuthorizedSignerTitle;
            public string AuthorizedSignerSSN;
            public string AuthorizedSignerEmail1;
            public string AuthorizedSignerEmail2;
            /// <summary>
            /// Built in the submit handler from the first line of the business name, cut to at most
            /// four characters. CreateXML upper-cases it when writing.
            /// </summary>
            public string strBusinessNameControl;

        }

        /// <summary>
        /// Rejects the EIN when it is empty, shorter than 9 characters, contains a table string, or
        /// matches a table pattern. Setting e.Cancel keeps focus in the box until the text passes.
        /// </summary>
        private void txtEIN_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string digits = txtEIN.Text;
            // Clear drops every error icon on the form, not only this box's, before the checks
            // below set new ones.
            errorProvider1.Clear();

            // Ensure that the EIN field is not empty.
            if (digits.Length == 0)
            {
                // For empty text this message never shows: length 0 is also below 9, and the next
                // SetError on the same box replaces it.
                errorMsg = StringTable.LabelStrings.eHJNYN113(27524);
                errorProvider1.SetError(txtEIN, errorMsg);
                e.Cancel = true;
            }
            // Ensure that the EIN is correct length.
            if (digits.Length < 9)
            {
                // txtEIN has MaxLength 9, so together with this check only exactly 9 characters
                // pass. For example, "12345" stops here.
                errorMsg = StringTable.LabelStrings.eHJNYN113(27564);
                errorProvider1.SetError(txtEIN, errorMsg);
                e.Cancel = true;
            }
            else if (!digits.Replace(StringTable.LabelStrings.eHJNYN113(27612), "").Equals(digits, StringComparison.OrdinalIgnoreCase))
            {
                // Reached only when the length is at least 9 and Replace removed something. A
                // changed string means the text contains the table string, and that is enough to
                // fail.
                errorMsg = StringTable.LabelStrings.eHJNYN113(27618);
                errorProvider1.SetError(txtEIN, errorMsg);
                e.Cancel = true;
            }

            // The pattern is rebuilt from the table on every call. A match counts as a failure,
            // and its message replaces any earlier one because it is set last.
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(27670));
            if (specialChart.IsMatch(txtEIN.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(27678);
                errorProvider1.SetError(txtEIN, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// First business-name line: required, then checked against a table pattern. Either failure
        /// cancels the focus change.
        /// </summary>
        private void txtBusiness1_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtBusiness1.Text;

            errorProvider1.Clear();
            // Ensure that the Business1 field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(27720);
                errorProvider1.SetError(txtBusiness1, errorMsg);
                e.Cancel = true;
            }

            // Runs even when the empty check already failed, so for an empty box the pattern's
            // message, if it matches, is the one left showing.
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(27780));
            if (specialChart.IsMatch(txtBusiness1.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(27818);
                errorProvider1.SetError(txtBusiness1, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Second business-name line is optional. Only the pattern check applies, so an empty box
        /// always passes.
        /// </summary>
        private void txtBusiness2_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtBusiness2.Text;

            errorProvider1.Clear();

            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(27944));
            if (specialChart.IsMatch(txtBusiness2.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(27982);
                errorProvider1.SetError(txtBusiness2, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// First address line: required, plus the same kind of pattern check as the name boxes.
        /// </summary>
        private void txtAddress1_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtAddress1.Text;

            errorProvider1.Clear();
            // Ensure that the address field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28108);
                errorProvider1.SetError(txtAddress1, errorMsg);
                e.Cancel = true;
            }
            // A match on this table pattern rejects the address and overwrites the empty-field
            // message if both fail.
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(28156));
            if (specialChart.IsMatch(txtAddress1.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28194);
                errorProvider1.SetError(txtAddress1, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Second address line is optional. Empty text passes unless the pattern itself matches an
        /// empty string.
        /// </summary>
        private void txtAddress2_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtAddress2.Text;

            errorProvider1.Clear();
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(28308));
            if (specialChart.IsMatch(txtAddress2.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28346);
                errorProvider1.SetError(txtAddress2, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// City is required and pattern-checked. Both checks run in sequence, and the last failing
        /// one sets the visible message.
        /// </summary>
        private void txtCity_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtCity.Text;

            errorProvider1.Clear();
            // Ensure that the city field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28460);
                errorProvider1.SetError(txtCity, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(28502));
            if (specialChart.IsMatch(txtCity.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28534);
                errorProvider1.SetError(txtCity, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// State is required and must reach 2 characters. With MaxLength 2 set in
        /// InitializeComponent, only exactly two characters get through.
        /// </summary>
        private void txtState_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string digits = txtState.Text;
            errorProvider1.Clear();

            // Ensure that the field is not empty.
            if (digits.Length == 0)

            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28628);
                errorProvider1.SetError(txtState, errorMsg);
                e.Cancel = true;
            }
            // Ensure that the field length is long enough.
            if (digits.Length < 2)
            {
                // Empty text fails both this check and the one above. Since both call SetError on
                // txtState, this message replaces the empty-field one.
                errorMsg = StringTable.LabelStrings.eHJNYN113(28672);
                errorProvider1.SetError(txtState, errorMsg);
                e.Cancel = true;
            }
            // A pattern match cancels even when the two-character length is right.
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(28728));
            if (specialChart.IsMatch(txtState.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28760);
                errorProvider1.SetError(txtState, errorMsg);
                e.Cancel = true;
            }

        }

        /// <summary>
        /// ZIP must have 5 to 9 characters (MaxLength 9). For example, "1234" fails here, while
        /// "12345" and "123456789" go on to the content check.
        /// </summary>
        private void txtZip_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string digits = txtZip.Text;

            errorProvider1.Clear();
            // Ensure that the ZIP field is not empty.
            if (digits.Length == 0)

            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28856);
                errorProvider1.SetError(txtZip, errorMsg);
                e.Cancel = true;
            }
            // Ensure that the ZIP code is long enough.
            if (digits.Length < 5)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(28906);
                errorProvider1.SetError(txtZip, errorMsg);
                e.Cancel = true;
            }
            else if (!digits.Replace(StringTable.LabelStrings.eHJNYN113(28982), "").Equals(digits, StringComparison.OrdinalIgnoreCase))
            {
                // Fails when the text contains the table string, since removing it changed the
                // value. As with EIN, this is only tested once the length passes.
                errorMsg = StringTable.LabelStrings.eHJNYN113(28988);
                errorProvider1.SetError(txtZip, errorMsg);
                e.Cancel = true;
            }
            // The last check, so a pattern match decides the final message.
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(29050));
            if (specialChart.IsMatch(txtZip.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29058);
                errorProvider1.SetError(txtZip, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Contact name is required and pattern-checked, the same sequence as the signer name.
        /// </summary>
        private void txtContactName_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtContactName.Text;

            errorProvider1.Clear();
            // Ensure that the name field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29110);
                errorProvider1.SetError(txtContactName, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(29168));
            if (specialChart.IsMatch(txtContactName.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29200);
                errorProvider1.SetError(txtContactName, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Contact title is required and pattern-checked. The empty check and the pattern check can
        /// both fire, and the later message wins.
        /// </summary>
        private void txtContactTitle_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtContactTitle.Text;

            errorProvider1.Clear();
            // Ensure that the title field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29310);
                errorProvider1.SetError(txtContactTitle, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(29370));
            if (specialChart.IsMatch(txtContactTitle.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29402);
                errorProvider1.SetError(txtContactTitle, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Phone must reach 10 characters, and MaxLength 10 caps it, so exactly 10 pass. For
        /// example, "555123456" (9 characters) stops at the length check.
        /// </summary>
        private void txtPhone_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string digits = txtPhone.Text;
            errorProvider1.Clear();

            // Ensure that the phone field is not empty.
            if (digits.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29514);
                errorProvider1.SetError(txtPhone, errorMsg);
                e.Cancel = true;
            }
            // Ensure that the phone number is complete.
            if (digits.Length < 10)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29588);
                errorProvider1.SetError(txtPhone, errorMsg);
                e.Cancel = true;
            }
            else if (!digits.Replace(StringTable.LabelStrings.eHJNYN113(29658), "").Equals(digits, StringComparison.OrdinalIgnoreCase))
            {
                // Only tested for a full 10-character entry: any occurrence of the table string
                // rejects it.
                errorMsg = StringTable.LabelStrings.eHJNYN113(29664);
                errorProvider1.SetError(txtPhone, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(29736));
            if (specialChart.IsMatch(txtPhone.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29744);
                errorProvider1.SetError(txtPhone, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Signer SSN follows the EIN rules: required, exactly 9 characters given MaxLength 9, then
        /// the table-string and pattern checks.
        /// </summary>
        private void txtSignerSSN_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string digits = txtSignerSSN.Text;
            errorProvider1.Clear();

            // Ensure that the SSN field is not empty.
            if (digits.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29806);
                errorProvider1.SetError(txtSignerSSN, errorMsg);
                e.Cancel = true;
            }
            // Ensure that the SSN is complete.
            if (digits.Length < 9)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29860);
                errorProvider1.SetError(txtSignerSSN, errorMsg);
                e.Cancel = true;
            }
            else if (!digits.Replace(StringTable.LabelStrings.eHJNYN113(29908), "").Equals(digits, StringComparison.OrdinalIgnoreCase))
            {
                // Fails when Replace changed the text, meaning the table string occurs somewhere
                // in the SSN.
                errorMsg = StringTable.LabelStrings.eHJNYN113(29914);
                errorProvider1.SetError(txtSignerSSN, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(29966));
            if (specialChart.IsMatch(txtSignerSSN.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(29974);
                errorProvider1.SetError(txtSignerSSN, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Signer name is required, then tested against a table pattern whose match is a failure.
        /// </summary>
        private void txtSignerName_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtSignerName.Text;

            errorProvider1.Clear();
            // Ensure that the name field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30016);
                errorProvider1.SetError(txtSignerName, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(30072));
            if (specialChart.IsMatch(txtSignerName.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30104);
                errorProvider1.SetError(txtSignerName, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Signer title, held in textBox2, is required and pattern-checked like the other name
        /// boxes.
        /// </summary>
        private void textBox2_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = textBox2.Text;


            errorProvider1.Clear();
            // Ensure that the signer title field is not empty.
            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30212);
                errorProvider1.SetError(textBox2, errorMsg);
                e.Cancel = true;
            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(30270));
            if (specialChart.IsMatch(textBox2.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30302);
                errorProvider1.SetError(textBox2, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// First e-mail is required. Unlike the name boxes, the pattern here must match for the
        /// address to pass, so the test is inverted.
        /// </summary>
        private void txtEmail1_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtEmail1.Text;

            errorProvider1.Clear();

            if (name.Length == 0)
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30412);
                errorProvider1.SetError(txtEmail1, errorMsg);
                e.Cancel = true;

            }
            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(30458));
            // A non-match is the failure. Its message replaces the empty-field message whenever
            // both apply.
            if (!specialChart.IsMatch(txtEmail1.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30696);
                errorProvider1.SetError(txtEmail1, errorMsg);
                e.Cancel = true;
            }
          
        }

        /// <summary>
        /// Second e-mail is optional and is checked against the pattern only when something is
        /// typed.
        /// </summary>
        private void txtEmail2_Validating_1(object sender, System.ComponentModel.CancelEventArgs e)
        {
            string errorMsg = "";
            string name = txtEmail2.Text;
            errorProvider1.Clear();

            Regex specialChart = new Regex(StringTable.LabelStrings.eHJNYN113(30726));

            // The length test comes first, so an empty box is never matched and never fails.
            if (name.Length > 0 && !specialChart.IsMatch(txtEmail2.Text))
            {
                errorMsg = StringTable.LabelStrings.eHJNYN113(30964);
                errorProvider1.SetError(txtEmail2, errorMsg);
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Acts as the submit step despite its name. It must undo the CausesValidation=false that
        /// hovering over Cancel sets, or ValidateChildren would skip every box.
        /// </summary>
        private void btnPrevious_Click_1(object sender, EventArgs e)
        {
            foreach (Control c in this.Controls)
            {
                c.CausesValidation = true;
            }
            // ValidateChildren raises Validating on each child and returns false if any handler
            // set e.Cancel. On false, nothing is built or written, and the error icons stay up.
            if (!this.ValidateChildren())
            {
                return;
            }

            // Each text field below is trimmed, then has one table string replaced with another.
            // EIN, State, Zip, phone, SSN and e-mails are copied as typed, without either step.
            PIN _pin = new PIN();
            _pin.EIN = txtEIN.Text;
            _pin.BusinessName1 = txtBusiness1.Text;
            _pin.BusinessName1 = txtBusiness1.Text.Trim();
            _pin.BusinessName1 = _pin.BusinessName1.Replace(StringTable.LabelStrings.eHJNYN113(30994), StringTable.LabelStrings.eHJNYN113(31002));
            _pin.BusinessName2 = txtBusiness2.Text;
            _pin.BusinessName2 = txtBusiness2.Text.Trim();
            _pin.BusinessName2 = _pin.BusinessName2.Replace(StringTable.LabelStrings.eHJNYN113(31008), StringTable.LabelStrings.eHJNYN113(31016));
            _pin.AddressLine1 = txtAddress1.Text;
            _pin.AddressLine1 = _pin.AddressLine1.Trim();
            _pin.AddressLine1 = _pin.AddressLine1.Replace(StringTable.LabelStrings.eHJNYN113(31022), StringTable.LabelStrings.eHJNYN113(31030));
            _pin.AddressLine2 = txtAddress2.Text;
            _pin.AddressLine2 = txtAddress2.Text.Trim();
            _pin.AddressLine2 = _pin.AddressLine2.Replace(StringTable.LabelStrings.eHJNYN113(31036), StringTable.LabelStrings.eHJNYN113(31044));
            _pin.City = txtCity.Text;
            _pin.City = txtCity.Text.Trim();
            _pin.City = _pin.City.Replace(StringTable.LabelStrings.eHJNYN113(31050), StringTable.LabelStrings.eHJNYN113(31058));
            _pin.State = txtState.Text;
            _pin.Zip = txtZip.Text;
            _pin.ContactName = txtContactName.Text;
            _pin.ContactName = _pin.ContactName.Trim();
            _pin.ContactName = _pin.ContactName.Replace(StringTable.LabelStrings.eHJNYN113(31064), StringTable.LabelStrings.eHJNYN113(31072));
            _pin.ContactPersonTitle = txtContactTitle.Text;
            _pin.ContactPersonTitle = txtContactTitle.Text.Trim();
            _pin.ContactPersonTitle = _pin.ContactPersonTitle.Replace(StringTable.LabelStrings.eHJNYN113(31078), StringTable.LabelStrings.eHJNYN113(31086));
            _pin.ContactPersonPhone = txtPhone.Text;
            _pin.AuthorizedSignerSSN = txtSignerSSN.Text;
            _pin.AuthorizedSignerName = txtSignerName.Text;
            _pin.AuthorizedSignerName = txtSignerName.Text.Trim();
            _pin.AuthorizedSignerName = _pin.AuthorizedSignerName.Replace(StringTable.LabelStrings.eHJNYN113(31092), StringTable.LabelStrings.eHJNYN113(31100));
            _pin.AuthorizedSignerTitle = textBox2.Text;
            _pin.AuthorizedSignerTitle = textBox2.Text.Trim();
            _pin.AuthorizedSignerTitle = _pin.AuthorizedSignerTitle.Replace(StringTable.LabelStrings.eHJNYN113(31106), StringTable.LabelStrings.eHJNYN113(31114));
            _pin.AuthorizedSignerEmail1 = txtEmail1.Text;
            _pin.AuthorizedSignerEmail2 = txtEmail2.Text;
            // The control value is taken from the untrimmed box text, with every occurrence of a
            // table string removed before cutting.
            string businessname = txtBusiness1.Text;
            businessname = businessname.Replace(StringTable.LabelStrings.eHJNYN113(31120), "");
            // A remainder of 9 characters keeps its first 4. One of 3 characters is kept whole,
            // which also avoids a Substring exception on text shorter than 4.
            _pin.strBusinessNameControl = businessname.Length > 4 ? businessname.Substring(0, 4) : businessname;


            // FileUtilities, PublicVariables and WinRegistry supply the customer id, output
            // folder, archiving, encryption and deletion used below.
            FileUtilities objFiles = new FileUtilities();
            List<string> objFileList = new List<string>();
            PublicVariables objPublicVariables = new PublicVariables();

            WinRegistry objWinRegistry = new WinRegistry();

            string strSourcePath = "";
            string strDestPath = "";
            string customerId = "";

            //Get CustomerId
            objWinRegistry.readCustomerId(ref customerId);

            //Get EFilePath           
            strDestPath = objPublicVariables.GetEfileLogPath1();

            // The XML path is the e-file folder, a table prefix, the registry customer id and a
            // table suffix. An empty customer id leaves just the two table strings around it.
            string filePath = strDestPath + StringTable.LabelStrings.eHJNYN113(31126) + customerId + StringTable.LabelStrings.eHJNYN113(31146);

            // The list holds only this one XML file. The same list drives both archiving and
            // deletion.
            objFileList.Add(filePath);

            // The XML must be written before AddFileList runs, because that call works on the file
            // named in the list.
            CreateXML(_pin, filePath);

            // The archive path uses the same folder and customer id with a different table prefix
            // and suffix, so it stays separate from the XML path.
            string strCabFile = strDestPath + StringTable.LabelStrings.eHJNYN113(31158) + customerId + StringTable.LabelStrings.eHJNYN113(31178);
            // Only after this call is the XML no longer needed, which is why deleting the list
            // comes next and not earlier.
            objFiles.AddFileList(objFileList, strCabFile);


            // Delete Existing file
            objFiles.deleteFiles(objFileList);


             string sourceFile = strCabFile;
            // The encrypted file's name comes from the archive path with one table string
            // replaced. If the path does not contain it, destFile equals sourceFile.
            string destFile = sourceFile.Replace(StringTable.LabelStrings.eHJNYN113(31190), StringTable.LabelStrings.eHJNYN113(31200));
            // EncryptFile reads the archive and writes the result to destFile. Deleting the
            // archive next leaves only the encrypted file on disk.
            objFiles.EncryptFile(sourceFile,destFile);

            string encryptedFileName = destFile;

            objFiles.deleteFile(strCabFile);

            // The upload form receives the encrypted path and opens modelessly, so this form stays
            // open behind it.
            frmUploadfile fff = new frmUploadfile(encryptedFileName);
             fff.Show();

        }

        /// <summary>
        /// Disabling AutoValidate stops the focus change caused by the click from raising
        /// Validating. Dispose then closes the form and releases its controls, including the
        /// ErrorProvider.
        /// </summary>
        private void btnCancel_Click_1(object sender, EventArgs e)
        {
            this.AutoValidate = AutoValidate.Disable;
            btnCancel.CausesValidation = false;
            this.Dispose();
        }

        /// <summary>
        /// The mouse moves over Cancel before the click. Turning off CausesValidation on every
        /// control at that point stops the focused box from validating and locking focus when
        /// Cancel is pressed. Validation stays off until the submit button turns it back on.
        /// </summary>
        private void btnCancel_MouseMove(object sender, MouseEventArgs e)
        {
            foreach (Control c in this.Controls)
            {
                c.CausesValidation = false;
            }
        }

        /// <summary>
        /// Builds the target URI from a table address plus the bare file name (the folder is
        /// dropped). It sends the whole file in binary mode with a table-supplied method and
        /// account.
        /// </summary>
        public void UploadFileToFtpServer(string fileName)
        {
            try
            {
                FtpWebRequest request = (FtpWebRequest)WebRequest.Create(StringTable.LabelStrings.eHJNYN113(31210) + Path.GetFileName(fileName));
                request.UseBinary = true;
                request.Method = StringTable.LabelStrings.eHJNYN113(31274);

                request.Credentials = new NetworkCredential(StringTable.LabelStrings.eHJNYN113(31286), StringTable.LabelStrings.eHJNYN113(31340));

                // The file is read fully into memory first so ContentLength can be set before the
                // request stream opens.
                byte[] fileContents = File.ReadAllBytes(fileName);
                request.ContentLength = fileContents.Length;

                FtpWebResponse response;
                // The request stream is disposed before GetResponse, which completes the upload so
                // the server's status can be read.
                using (Stream requestStream = request.GetRequestStream())
                {
                    requestStream.Write(fileContents, 0, fileContents.Length);
                }
                response = (FtpWebResponse)request.GetResponse();

                if (response != null)
                {
                    // Shows the table prefix followed by the server's status description text.
                    MessageBox.Show(StringTable.LabelStrings.eHJNYN113(31366) + response.StatusDescription);
                }


            }
            catch (Exception ex)
            {
                // Any failure, whether a missing file, network error or server refusal, lands here
                // and shows the full exception text. Nothing is rethrown to the caller.
                MessageBox.Show(StringTable.LabelStrings.eHJNYN113(31394) + ex.ToString());
            }
        }

        /// <summary>
        /// Same flow as UploadFileToFtpServer, but the address, method and credentials come from
        /// different table entries.
        /// </summary>
        public void UploadFileToFtpServer1(string fileName)
        {
            try
            {
                FtpWebRequest request = (FtpWebRequest)WebRequest.Create(StringTable.LabelStrings.eHJNYN113(31426) + Path.GetFileName(fileName));
                request.UseBinary = true;
                request.Method = StringTable.LabelStrings.eHJNYN113(31490);

                request.Credentials = new NetworkCredential(StringTable.LabelStrings.eHJNYN113(31502), StringTable.LabelStrings.eHJNYN113(31576));

                byte[] fileContents = File.ReadAllBytes(fileName);
                request.ContentLength = fileContents.Length;

                FtpWebResponse response;
                using (Stream requestStream = request.GetRequestStream())
                {
                    requestStream.Write(fileContents, 0, fileContents.Length);
                }
                response = (FtpWebResponse)request.GetResponse();

                if (response != null)
                {
                    MessageBox.Show(StringTable.LabelStrings.eHJNYN113(31602) + response.StatusDescription);
                }


            }
            catch (Exception ex)
            {
                MessageBox.Show(StringTable.LabelStrings.eHJNYN113(31630) + ex.ToString());
            }
        }

        /// <summary>
        /// Always uses UploadFileToFtpServer; the second upload method is not reached through this
        /// wrapper.
        /// </summary>
        public void UploadFileToFtp(String fileName)
        {
            UploadFileToFtpServer(fileName);            
        }

        /// <summary>
        /// Writes the PIN as an indented XML document in a fixed order. Sibling order and nesting
        /// depend on the sequence of Start and End calls below, so moving one call changes the
        /// structure.
        /// </summary>
        private void CreateXML(PIN _pin, string strFileName)
        {

            // This assignment changes only the local copy of the struct; the submit handler's
            // value is untouched.
            _pin.EFIN = StringTable.LabelStrings.eHJNYN113(31662);

            string strday = DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(31678));
            // Today's text gets a suffix formatted from a fixed DateTimeOffset with a +05:00
            // offset, so the suffix does not follow the machine's clock or time zone.
            string currentdate = strday + new DateTimeOffset(2008, 5, 1, 6, 30, 00, new TimeSpan(5, 00, 00)).ToString(StringTable.LabelStrings.eHJNYN113(31720));
            // UTF8Encoding(false) writes UTF-8 without a byte-order mark. The file is created or
            // overwritten at strFileName.
            System.Xml.XmlTextWriter textWritter = new System.Xml.XmlTextWriter(strFileName, new System.Text.UTF8Encoding(false));


            //Start XML File
            textWritter.Formatting = System.Xml.Formatting.Indented;
            textWritter.WriteProcessingInstruction(StringTable.LabelStrings.eHJNYN113(31728), StringTable.LabelStrings.eHJNYN113(31738));
            // Root element with five table-defined attributes. It is the one element still open
            // when Close runs.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(31802));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(31818), StringTable.LabelStrings.eHJNYN113(31858));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(31958), StringTable.LabelStrings.eHJNYN113(31972));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(32024), StringTable.LabelStrings.eHJNYN113(32050));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(32102), StringTable.LabelStrings.eHJNYN113(32124));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(32210), StringTable.LabelStrings.eHJNYN113(32240));
            // Header group: closed at the second of the two consecutive End calls after the
            // address block.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(32256));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32284), StringTable.LabelStrings.eHJNYN113(32312));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32334), currentdate);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32354), StringTable.LabelStrings.eHJNYN113(32378));

            String hostName = System.Net.Dns.GetHostName();
            // Takes the first entry of the address list resolved for the local host name. If that
            // list were empty, indexing it would throw and the exception would leave CreateXML.
            string ipAddress = System.Net.Dns.GetHostByName(hostName).AddressList[0].ToString();
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(32398));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32420), ipAddress);
            textWritter.WriteEndElement();

            // Two elements stamped from the current local time with separate table formats.
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32452), DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(32464)));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32488), DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(32500)));

            TimeZone curTimeZone = TimeZone.CurrentTimeZone;
            string timezone = curTimeZone.StandardName.ToString();

            // The local standard time-zone name is compared with six table names in turn. The
            // first match picks the element, and any other name falls to the final default branch.
            if (timezone == StringTable.LabelStrings.eHJNYN113(32520))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32566), StringTable.LabelStrings.eHJNYN113(32594));
            }
            else if (timezone == StringTable.LabelStrings.eHJNYN113(32602))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32648), StringTable.LabelStrings.eHJNYN113(32676));
            }
            else if (timezone == StringTable.LabelStrings.eHJNYN113(32684))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32730), StringTable.LabelStrings.eHJNYN113(32758));
            }
            else if (timezone == StringTable.LabelStrings.eHJNYN113(32766))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32814), StringTable.LabelStrings.eHJNYN113(32842));
            }
            else if (timezone == StringTable.LabelStrings.eHJNYN113(32850))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32896), StringTable.LabelStrings.eHJNYN113(32924));
            }
            else if (timezone == StringTable.LabelStrings.eHJNYN113(32932))
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(32980), StringTable.LabelStrings.eHJNYN113(33008));
            }
            else
            {
                textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33016), StringTable.LabelStrings.eHJNYN113(33044));
            }

            // Wrapper holding only the EFIN value set above.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33052));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33082), _pin.EFIN);
            textWritter.WriteEndElement();

            // Opens a group containing the EIN, a nested name element, the upper-cased control
            // text and an address group. The End calls that follow close name, address, this group
            // and the header in that order.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33094));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33108), _pin.EIN);
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33118));

            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33146), _pin.BusinessName1);
            textWritter.WriteEndElement();

            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33190), _pin.strBusinessNameControl.ToUpper());

            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33238));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33260), _pin.AddressLine1);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33294), _pin.City);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33310), _pin.State);

            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33352), _pin.Zip);

            textWritter.WriteEndElement();

            textWritter.WriteEndElement();
            textWritter.WriteEndElement();

            // Second top-level section under the root. Its attribute value and those of the next
            // element come from the table.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33366));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(33390), StringTable.LabelStrings.eHJNYN113(33416));

            // Builds the timestamp attribute from the current local time in a table format,
            // followed by a table suffix.
            string date = DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(33422)) + StringTable.LabelStrings.eHJNYN113(33450);
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33456));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(33502), date);
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(33526), StringTable.LabelStrings.eHJNYN113(33550));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(33570), StringTable.LabelStrings.eHJNYN113(33610));
            textWritter.WriteAttributeString(StringTable.LabelStrings.eHJNYN113(33616), StringTable.LabelStrings.eHJNYN113(33644));
            // Contact group with name, title and phone, closed right after the phone element.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33690));

            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33726), _pin.ContactName);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33746), _pin.ContactPersonTitle);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33778), _pin.ContactPersonPhone);
            textWritter.WriteEndElement();

            // Signer group with name, title, SSN and the first e-mail. The End call after it
            // closes the element opened just before the contact group.
            textWritter.WriteStartElement(StringTable.LabelStrings.eHJNYN113(33798));
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33852), _pin.AuthorizedSignerName);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33872), _pin.AuthorizedSignerTitle);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33904), _pin.AuthorizedSignerSSN);
            textWritter.WriteElementString(StringTable.LabelStrings.eHJNYN113(33914), _pin.AuthorizedSignerEmail1);
            textWritter.WriteEndElement();
            textWritter.WriteEndElement();

            //Close XML File
            textWritter.WriteEndElement();

            // Close flushes the writer, ends the elements still open (the root), and releases the
            // file. The archive step in the submit handler needs the finished file.
            textWritter.Close();
        }

        /// <summary>
        /// Creates and places every control. It caps EIN, SSN and ZIP at 9 characters, phone at 10
        /// and state at 2, makes most boxes upper-case their input, and wires each box's Validating
        /// handler plus Cancel's Click and MouseMove. The BeginInit/EndInit and
        /// SuspendLayout/ResumeLayout pairs keep the ErrorProvider and the layout from updating
        /// until every control is added.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmPIN));
            this.label3 = new System.Windows.Forms.Label();
            this.errorProvider1 = new System.Windows.Forms.ErrorProvider(this.components);
            this.btnPrevious = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.label10 = new System.Windows.Forms.Label();
            this.txtEmail2 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.txtEmail1 = new System.Windows.Forms.TextBox();
            this.txtSignerTitle = new System.Windows.Forms.Label();
            this.textBox2 = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtSignerName = new System.Windows.Forms.TextBox();
            this.lblAdditional3 = new System.Windows.Forms.Label();
            this.lblAdditional2 = new System.Windows.Forms.Label();
            this.txtSignerSSN = new System.Windows.Forms.TextBox();
            this.txtPhone = new System.Windows.Forms.TextBox();
            this.lblAdditional1 = new System.Windows.Forms.Label();
            this.txtContactTitle = new System.Windows.Forms.TextBox();
            this.lblAdditional = new System.Windows.Forms.Label();
            this.txtContactName = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.txtBusiness2 = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.txtEIN = new System.Windows.Forms.TextBox();
            this.txtZip = new System.Windows.Forms.TextBox();
            this.txtState = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.txtCity = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.txtAddress2 = new System.Windows.Forms.TextBox();
            this.txtAddress1 = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtBusiness1 = new System.Windows.Forms.TextBox();
            this.folderBrowserDialog1 = new System.Windows.Forms.FolderBrowserDialog();
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).BeginInit();
            this.SuspendLayout();
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(33948), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label3.ForeColor = System.Drawing.Color.Red;
            this.label3.Location = new System.Drawing.Point(17, 404);
            this.label3.Name = StringTable.LabelStrings.eHJNYN113(33992);
            this.label3.Size = new System.Drawing.Size(659, 15);
            this.label3.TabIndex = 82;
            this.label3.Text = StringTable.LabelStrings.eHJNYN113(34008);
            // 
            // errorProvider1
            // 
            this.errorProvider1.ContainerControl = this;
            // 
            // btnPrevious
            // 
            this.btnPrevious.BackColor = System.Drawing.Color.LightSteelBlue;
            this.btnPrevious.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34210), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnPrevious.Location = new System.Drawing.Point(204, 436);
            this.btnPrevious.Name = StringTable.LabelStrings.eHJNYN113(34254);
            this.btnPrevious.Size = new System.Drawing.Size(113, 28);
            this.btnPrevious.TabIndex = 66;
            this.btnPrevious.Text = StringTable.LabelStrings.eHJNYN113(34280);
            this.btnPrevious.UseVisualStyleBackColor = false;
            this.btnPrevious.Click += new System.EventHandler(this.btnPrevious_Click_1);
            // 
            // btnCancel
            // 
            this.btnCancel.BackColor = System.Drawing.Color.LightSteelBlue;
            this.btnCancel.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34296), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(329, 436);
            this.btnCancel.Name = StringTable.LabelStrings.eHJNYN113(34340);
            this.btnCancel.Size = new System.Drawing.Size(113, 28);
            this.btnCancel.TabIndex = 67;
            this.btnCancel.Text = StringTable.LabelStrings.eHJNYN113(34362);
            this.btnCancel.UseVisualStyleBackColor = false;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click_1);
            this.btnCancel.MouseMove += new System.Windows.Forms.MouseEventHandler(this.btnCancel_MouseMove);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34378), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label10.Location = new System.Drawing.Point(20, 377);
            this.label10.Name = StringTable.LabelStrings.eHJNYN113(34422);
            this.label10.Size = new System.Drawing.Size(99, 15);
            this.label10.TabIndex = 81;
            this.label10.Text = StringTable.LabelStrings.eHJNYN113(34440);
            // 
            // txtEmail2
            // 
            this.txtEmail2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtEmail2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34476), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEmail2.Location = new System.Drawing.Point(204, 371);
            this.txtEmail2.Name = StringTable.LabelStrings.eHJNYN113(34520);
            this.txtEmail2.Size = new System.Drawing.Size(238, 21);
            this.txtEmail2.TabIndex = 65;
            this.txtEmail2.Validating += new System.ComponentModel.CancelEventHandler(this.txtEmail2_Validating_1);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34542), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label9.Location = new System.Drawing.Point(20, 350);
            this.label9.Name = StringTable.LabelStrings.eHJNYN113(34586);
            this.label9.Size = new System.Drawing.Size(111, 15);
            this.label9.TabIndex = 80;
            this.label9.Text = StringTable.LabelStrings.eHJNYN113(34602);
            // 
            // txtEmail1
            // 
            this.txtEmail1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtEmail1.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34636), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEmail1.Location = new System.Drawing.Point(204, 344);
            this.txtEmail1.Name = StringTable.LabelStrings.eHJNYN113(34680);
            this.txtEmail1.Size = new System.Drawing.Size(238, 21);
            this.txtEmail1.TabIndex = 64;
            this.txtEmail1.Validating += new System.ComponentModel.CancelEventHandler(this.txtEmail1_Validating_1);
            // 
            // txtSignerTitle
            // 
            this.txtSignerTitle.AutoSize = true;
            this.txtSignerTitle.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34702), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSignerTitle.Location = new System.Drawing.Point(20, 323);
            this.txtSignerTitle.Name = StringTable.LabelStrings.eHJNYN113(34746);
            this.txtSignerTitle.Size = new System.Drawing.Size(157, 15);
            this.txtSignerTitle.TabIndex = 79;
            this.txtSignerTitle.Text = StringTable.LabelStrings.eHJNYN113(34778);
            // 
            // textBox2
            // 
            this.textBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.textBox2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34830), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBox2.Location = new System.Drawing.Point(204, 317);
            this.textBox2.Name = StringTable.LabelStrings.eHJNYN113(34874);
            this.textBox2.Size = new System.Drawing.Size(238, 21);
            this.textBox2.TabIndex = 63;
            this.textBox2.Validating += new System.ComponentModel.CancelEventHandler(this.textBox2_Validating_1);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(34894), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(20, 296);
            this.label2.Name = StringTable.LabelStrings.eHJNYN113(34938);
            this.label2.Size = new System.Drawing.Size(167, 15);
            this.label2.TabIndex = 78;
            this.label2.Text = StringTable.LabelStrings.eHJNYN113(34954);
            // 
            // txtSignerName
            // 
            this.txtSignerName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtSignerName.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35004), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSignerName.Location = new System.Drawing.Point(204, 290);
            this.txtSignerName.Name = StringTable.LabelStrings.eHJNYN113(35048);
            this.txtSignerName.Size = new System.Drawing.Size(238, 21);
            this.txtSignerName.TabIndex = 62;
            this.txtSignerName.Validating += new System.ComponentModel.CancelEventHandler(this.txtSignerName_Validating_1);
            // 
            // lblAdditional3
            // 
            this.lblAdditional3.AutoSize = true;
            this.lblAdditional3.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35078), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional3.Location = new System.Drawing.Point(20, 269);
            this.lblAdditional3.Name = StringTable.LabelStrings.eHJNYN113(35122);
            this.lblAdditional3.Size = new System.Drawing.Size(157, 15);
            this.lblAdditional3.TabIndex = 77;
            this.lblAdditional3.Text = StringTable.LabelStrings.eHJNYN113(35154);
            // 
            // lblAdditional2
            // 
            this.lblAdditional2.AutoSize = true;
            this.lblAdditional2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35202), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional2.Location = new System.Drawing.Point(20, 242);
            this.lblAdditional2.Name = StringTable.LabelStrings.eHJNYN113(35246);
            this.lblAdditional2.Size = new System.Drawing.Size(104, 15);
            this.lblAdditional2.TabIndex = 76;
            this.lblAdditional2.Text = StringTable.LabelStrings.eHJNYN113(35278);
            // 
            // txtSignerSSN
            // 
            this.txtSignerSSN.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35310), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSignerSSN.Location = new System.Drawing.Point(204, 263);
            this.txtSignerSSN.MaxLength = 9;
            this.txtSignerSSN.Name = StringTable.LabelStrings.eHJNYN113(35354);
            this.txtSignerSSN.Size = new System.Drawing.Size(238, 21);
            this.txtSignerSSN.TabIndex = 61;
            this.txtSignerSSN.Validating += new System.ComponentModel.CancelEventHandler(this.txtSignerSSN_Validating_1);
            // 
            // txtPhone
            // 
            this.txtPhone.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35382), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtPhone.Location = new System.Drawing.Point(204, 236);
            this.txtPhone.MaxLength = 10;
            this.txtPhone.Name = StringTable.LabelStrings.eHJNYN113(35426);
            this.txtPhone.Size = new System.Drawing.Size(238, 21);
            this.txtPhone.TabIndex = 60;
            this.txtPhone.Validating += new System.ComponentModel.CancelEventHandler(this.txtPhone_Validating_1);
            // 
            // lblAdditional1
            // 
            this.lblAdditional1.AutoSize = true;
            this.lblAdditional1.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35446), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional1.Location = new System.Drawing.Point(20, 215);
            this.lblAdditional1.Name = StringTable.LabelStrings.eHJNYN113(35490);
            this.lblAdditional1.Size = new System.Drawing.Size(87, 15);
            this.lblAdditional1.TabIndex = 75;
            this.lblAdditional1.Text = StringTable.LabelStrings.eHJNYN113(35522);
            // 
            // txtContactTitle
            // 
            this.txtContactTitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtContactTitle.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35552), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContactTitle.Location = new System.Drawing.Point(204, 209);
            this.txtContactTitle.Name = StringTable.LabelStrings.eHJNYN113(35596);
            this.txtContactTitle.Size = new System.Drawing.Size(237, 21);
            this.txtContactTitle.TabIndex = 59;
            this.txtContactTitle.Validating += new System.ComponentModel.CancelEventHandler(this.txtContactTitle_Validating_1);
            // 
            // lblAdditional
            // 
            this.lblAdditional.AutoSize = true;
            this.lblAdditional.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35630), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblAdditional.Location = new System.Drawing.Point(20, 188);
            this.lblAdditional.Name = StringTable.LabelStrings.eHJNYN113(35674);
            this.lblAdditional.Size = new System.Drawing.Size(101, 15);
            this.lblAdditional.TabIndex = 74;
            this.lblAdditional.Text = StringTable.LabelStrings.eHJNYN113(35704);
            // 
            // txtContactName
            // 
            this.txtContactName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtContactName.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35734), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtContactName.Location = new System.Drawing.Point(204, 182);
            this.txtContactName.Name = StringTable.LabelStrings.eHJNYN113(35778);
            this.txtContactName.Size = new System.Drawing.Size(238, 21);
            this.txtContactName.TabIndex = 58;
            this.txtContactName.Validating += new System.ComponentModel.CancelEventHandler(this.txtContactName_Validating_1);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35810), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label1.Location = new System.Drawing.Point(20, 80);
            this.label1.Name = StringTable.LabelStrings.eHJNYN113(35854);
            this.label1.Size = new System.Drawing.Size(109, 15);
            this.label1.TabIndex = 73;
            this.label1.Text = StringTable.LabelStrings.eHJNYN113(35870);
            // 
            // txtBusiness2
            // 
            this.txtBusiness2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtBusiness2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35906), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness2.Location = new System.Drawing.Point(204, 74);
            this.txtBusiness2.Name = StringTable.LabelStrings.eHJNYN113(35950);
            this.txtBusiness2.Size = new System.Drawing.Size(237, 21);
            this.txtBusiness2.TabIndex = 52;
            this.txtBusiness2.Validating += new System.ComponentModel.CancelEventHandler(this.txtBusiness2_Validating_1);
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(35978), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label8.Location = new System.Drawing.Point(20, 22);
            this.label8.Name = StringTable.LabelStrings.eHJNYN113(36022);
            this.label8.Size = new System.Drawing.Size(38, 15);
            this.label8.TabIndex = 72;
            this.label8.Text = StringTable.LabelStrings.eHJNYN113(36038);
            // 
            // txtEIN
            // 
            this.txtEIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtEIN.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36052), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEIN.Location = new System.Drawing.Point(204, 16);
            this.txtEIN.MaxLength = 9;
            this.txtEIN.Name = StringTable.LabelStrings.eHJNYN113(36096);
            this.txtEIN.Size = new System.Drawing.Size(147, 21);
            this.txtEIN.TabIndex = 50;
            this.txtEIN.Validating += new System.ComponentModel.CancelEventHandler(this.txtEIN_Validating_1);
            // 
            // txtZip
            // 
            this.txtZip.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36112), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtZip.Location = new System.Drawing.Point(356, 155);
            this.txtZip.MaxLength = 9;
            this.txtZip.Name = StringTable.LabelStrings.eHJNYN113(36156);
            this.txtZip.Size = new System.Drawing.Size(85, 21);
            this.txtZip.TabIndex = 57;
            this.txtZip.Validating += new System.ComponentModel.CancelEventHandler(this.txtZip_Validating_1);
            // 
            // txtState
            // 
            this.txtState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtState.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36172), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtState.Location = new System.Drawing.Point(315, 155);
            this.txtState.MaxLength = 2;
            this.txtState.Name = StringTable.LabelStrings.eHJNYN113(36216);
            this.txtState.Size = new System.Drawing.Size(35, 21);
            this.txtState.TabIndex = 56;
            this.txtState.Validating += new System.ComponentModel.CancelEventHandler(this.txtState_Validating_1);
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36236), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new System.Drawing.Point(20, 161);
            this.label7.Name = StringTable.LabelStrings.eHJNYN113(36280);
            this.label7.Size = new System.Drawing.Size(171, 15);
            this.label7.TabIndex = 71;
            this.label7.Text = StringTable.LabelStrings.eHJNYN113(36296);
            // 
            // txtCity
            // 
            this.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtCity.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36354), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCity.Location = new System.Drawing.Point(204, 155);
            this.txtCity.Name = StringTable.LabelStrings.eHJNYN113(36398);
            this.txtCity.Size = new System.Drawing.Size(106, 21);
            this.txtCity.TabIndex = 55;
            this.txtCity.Validating += new System.ComponentModel.CancelEventHandler(this.txtCity_Validating_1);
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36416), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label6.Location = new System.Drawing.Point(20, 134);
            this.label6.Name = StringTable.LabelStrings.eHJNYN113(36460);
            this.label6.Size = new System.Drawing.Size(146, 15);
            this.label6.TabIndex = 70;
            this.label6.Text = StringTable.LabelStrings.eHJNYN113(36476);
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36528), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label5.Location = new System.Drawing.Point(20, 107);
            this.label5.Name = StringTable.LabelStrings.eHJNYN113(36572);
            this.label5.Size = new System.Drawing.Size(170, 15);
            this.label5.TabIndex = 69;
            this.label5.Text = StringTable.LabelStrings.eHJNYN113(36588);
            // 
            // txtAddress2
            // 
            this.txtAddress2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtAddress2.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36640), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAddress2.Location = new System.Drawing.Point(204, 128);
            this.txtAddress2.Name = StringTable.LabelStrings.eHJNYN113(36684);
            this.txtAddress2.Size = new System.Drawing.Size(237, 21);
            this.txtAddress2.TabIndex = 54;
            this.txtAddress2.Validating += new System.ComponentModel.CancelEventHandler(this.txtAddress2_Validating_1);
            // 
            // txtAddress1
            // 
            this.txtAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtAddress1.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36710), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAddress1.Location = new System.Drawing.Point(204, 101);
            this.txtAddress1.Name = StringTable.LabelStrings.eHJNYN113(36754);
            this.txtAddress1.Size = new System.Drawing.Size(238, 21);
            this.txtAddress1.TabIndex = 53;
            this.txtAddress1.Validating += new System.ComponentModel.CancelEventHandler(this.txtAddress1_Validating_1);
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36780), 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label4.Location = new System.Drawing.Point(20, 48);
            this.label4.Name = StringTable.LabelStrings.eHJNYN113(36824);
            this.label4.Size = new System.Drawing.Size(125, 15);
            this.label4.TabIndex = 68;
            this.label4.Text = StringTable.LabelStrings.eHJNYN113(36840);
            // 
            // txtBusiness1
            // 
            this.txtBusiness1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtBusiness1.Font = new System.Drawing.Font(StringTable.LabelStrings.eHJNYN113(36876), 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtBusiness1.Location = new System.Drawing.Point(204, 45);
            this.txtBusiness1.Name = StringTable.LabelStrings.eHJNYN113(36920);
            this.txtBusiness1.Size = new System.Drawing.Size(237, 21);
            this.txtBusiness1.TabIndex = 51;
            this.txtBusiness1.Validating += new System.ComponentModel.CancelEventHandler(this.txtBusiness1_Validating_1);
            // 
            // frmPIN
            // 
            this.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.ClientSize = new System.Drawing.Size(712, 497);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.btnPrevious);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.txtEmail2);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.txtEmail1);
            this.Controls.Add(this.txtSignerTitle);
            this.Controls.Add(this.textBox2);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtSignerName);
            this.Controls.Add(this.lblAdditional3);
            this.Controls.Add(this.lblAdditional2);
            this.Controls.Add(this.txtSignerSSN);
            this.Controls.Add(this.txtPhone);
            this.Controls.Add(this.lblAdditional1);
            this.Controls.Add(this.txtContactTitle);
            this.Controls.Add(this.lblAdditional);
            this.Controls.Add(this.txtContactName);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.txtBusiness2);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.txtEIN);
            this.Controls.Add(this.txtZip);
            this.Controls.Add(this.txtState);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.txtCity);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.txtAddress2);
            this.Controls.Add(this.txtAddress1);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.txtBusiness1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject(StringTable.LabelStrings.eHJNYN113(36948))));
            this.Name = StringTable.LabelStrings.eHJNYN113(36972);
            ((System.ComponentModel.ISupportInitialize)(this.errorProvider1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

    }
}
