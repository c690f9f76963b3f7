/*
 * Lets the user load a signature image from disk, save it under a signer name through
 * GLController, pick a stored signature from a combo box, and preview or export the image shown.
 * The signatures list is filled once in the constructor. It backs the combo, and selection and
 * printing search it by description. The picture box is the working surface that loading, saving,
 * selecting and exporting all read or write.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using C1.C1Report;
using CoolPrintPreview;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmAddSignatures : C1.Win.C1Ribbon.C1RibbonForm
    {
        private GLController glc = new GLController();
        /// <summary>
        /// Stays null until initCmbSignature runs, and is not reloaded after btnSave adds a record.
        /// </summary>
        private List<MainSignatureTable> signatures = null;

        public frmAddSignatures()
        {
            InitializeComponent();
            initCmbSignature();
        }

        private void initCmbSignature()
        {
            signatures = glc.populateSignatures();

            // With no stored signatures the combo is left unbound, because the column setup below
            // needs the signatureImage and description columns to exist.
            if (signatures.Count == 0) return;

            cmbSignature.DataSource = signatures;
            cmbSignature.BackColor = Color.White;
            cmbSignature.Splits[0].DisplayColumns["signatureImage"].Visible = false;
            cmbSignature.ValueMember = "id";
            cmbSignature.DisplayMember = "description";
            cmbSignature.ColumnHeaders = false;
            cmbSignature.ExtendRightColumn = true;
            cmbSignature.Splits[0].DisplayColumns["description"].Width = 200;
        }

        private void btnLoad_Click(object sender, EventArgs e)
        {
            if (openFileDialog1.ShowDialog() != DialogResult.OK) return;

            string filePath = openFileDialog1.FileName;
            Image temp = Image.FromFile(filePath);

            //** To display the image in the picture box
            pBoxSignature.Image = temp;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            Image temp = pBoxSignature.Image;

            //** This one adds a new record to the MainSginature Table
            glc.saveSignature(temp, txtSigneeName.Text, false);

            MessageBox.Show("Signature for " + txtSigneeName.Text + " was successfully saved!",
                            "Successfull",
                            MessageBoxButtons.OK, MessageBoxIcon.Information);

            pBoxSignature.Image = null;
            txtSigneeName.Text = String.Empty;
        }

        private void cmbSignature_SelectionChangeCommitted(object sender, EventArgs e)
        {
            // Matches on the displayed text, so when two signatures share a description the first
            // one in the list is used.
            var temp = signatures.Find(i => i.description == cmbSignature.Text);
            if (temp != null)
            {
                pBoxSignature.Image = temp.signatureImage;
            }
        }

        private void btnPrintSignature_Click(object sender, EventArgs e)
        {
            //** This one is to call the dialog just to see if 
            //** is printing the signature correctly, or at least
            //** being called with it
            var temp = signatures.Find(i => i.description == cmbSignature.Text);
            if (temp != null)
            {
                // Passes the selected signature's id together with an empty check list.
                frmPrintTest rpt = new frmPrintTest(temp.id, new List<GLPrintChecksTable>());
            }
        }

        private void c1Button1_Click(object sender, EventArgs e)
        {
            // There is nothing to export until an image has been loaded or selected.
            if (pBoxSignature.Image == null) return;

            string path = @"C:\Users\user\Documents\Signatures\signature.png";
            // Creates the target folder if it is absent, so that Save does not fail on a missing
            // directory.
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            pBoxSignature.Image.Save(path);
        }
    }
}
