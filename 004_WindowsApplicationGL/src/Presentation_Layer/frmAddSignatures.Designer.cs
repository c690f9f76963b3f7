namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmAddSignatures
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmAddSignatures));
            this.txtSigneeName = new C1.Win.C1Input.C1TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.btnLoad = new C1.Win.C1Input.C1Button();
            this.label3 = new System.Windows.Forms.Label();
            this.cmbSignature = new C1.Win.C1List.C1Combo();
            this.btnSave = new C1.Win.C1Input.C1Button();
            this.pBoxSignature = new System.Windows.Forms.PictureBox();
            this.btnPrintSignature = new C1.Win.C1Input.C1Button();
            this.c1Button1 = new C1.Win.C1Input.C1Button();
            ((System.ComponentModel.ISupportInitialize)(this.txtSigneeName)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbSignature)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pBoxSignature)).BeginInit();
            this.SuspendLayout();
            // 
            // txtSigneeName
            // 
            this.txtSigneeName.AutoSize = false;
            this.txtSigneeName.BackColor = System.Drawing.Color.White;
            this.txtSigneeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtSigneeName.Location = new System.Drawing.Point(147, 45);
            this.txtSigneeName.Name = "txtSigneeName";
            this.txtSigneeName.Size = new System.Drawing.Size(198, 20);
            this.txtSigneeName.TabIndex = 90;
            this.txtSigneeName.Tag = null;
            this.txtSigneeName.TextDetached = true;
            this.txtSigneeName.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Location = new System.Drawing.Point(144, 20);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(97, 20);
            this.label1.TabIndex = 91;
            this.label1.Text = "Signer Name:";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Location = new System.Drawing.Point(28, 20);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(110, 20);
            this.label2.TabIndex = 92;
            this.label2.Text = "Signature File:";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // openFileDialog1
            // 
            this.openFileDialog1.FileName = "openFileDialog1";
            // 
            // btnLoad
            // 
            this.btnLoad.Location = new System.Drawing.Point(31, 43);
            this.btnLoad.Name = "btnLoad";
            this.btnLoad.Size = new System.Drawing.Size(96, 20);
            this.btnLoad.TabIndex = 93;
            this.btnLoad.Text = "Search";
            this.btnLoad.UseVisualStyleBackColor = true;
            this.btnLoad.Click += new System.EventHandler(this.btnLoad_Click);
            // 
            // label3
            // 
            this.label3.BackColor = System.Drawing.Color.Transparent;
            this.label3.Location = new System.Drawing.Point(25, 379);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(97, 20);
            this.label3.TabIndex = 94;
            this.label3.Text = "Load Signature:";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // cmbSignature
            // 
            this.cmbSignature.AddItemSeparator = ';';
            this.cmbSignature.AutoCompletion = true;
            this.cmbSignature.AutoDropDown = true;
            this.cmbSignature.AutoSize = false;
            this.cmbSignature.Caption = "";
            this.cmbSignature.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.cmbSignature.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.cmbSignature.ContentHeight = 14;
            this.cmbSignature.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.cmbSignature.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.LeftDown;
            this.cmbSignature.DropMode = C1.Win.C1List.DropModeEnum.Manual;
            this.cmbSignature.EditorBackColor = System.Drawing.Color.White;
            this.cmbSignature.EditorFont = new System.Drawing.Font("Verdana", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cmbSignature.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.cmbSignature.ExtendRightColumn = true;
            this.cmbSignature.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.cmbSignature.Location = new System.Drawing.Point(128, 379);
            this.cmbSignature.MatchEntryTimeout = ((long)(2000));
            this.cmbSignature.MaxDropDownItems = ((short)(5));
            this.cmbSignature.MaxLength = 32767;
            this.cmbSignature.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.cmbSignature.Name = "cmbSignature";
            this.cmbSignature.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None;
            this.cmbSignature.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.cmbSignature.Size = new System.Drawing.Size(181, 20);
            this.cmbSignature.TabIndex = 95;
            this.cmbSignature.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue;
            this.cmbSignature.SelectionChangeCommitted += new System.EventHandler(this.cmbSignature_SelectionChangeCommitted);
            this.cmbSignature.PropBag = "<?xml version=\"1.0\" encoding=\"utf-8\"?><Blob><DataSource>Signatures.description</Da" +
    "taSource><Levels><C1.Win.C1List.DataGridViewLevel GridLines=\"Vertical, Changed," +
    " Level\" /></Levels></Blob>";
            // 
            // btnSave
            // 
            this.btnSave.Location = new System.Drawing.Point(369, 45);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(96, 20);
            this.btnSave.TabIndex = 96;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // pBoxSignature
            // 
            this.pBoxSignature.Location = new System.Drawing.Point(31, 82);
            this.pBoxSignature.Name = "pBoxSignature";
            this.pBoxSignature.Size = new System.Drawing.Size(434, 265);
            this.pBoxSignature.TabIndex = 97;
            this.pBoxSignature.TabStop = false;
            // 
            // btnPrintSignature
            // 
            this.btnPrintSignature.Location = new System.Drawing.Point(315, 379);
            this.btnPrintSignature.Name = "btnPrintSignature";
            this.btnPrintSignature.Size = new System.Drawing.Size(96, 20);
            this.btnPrintSignature.TabIndex = 99;
            this.btnPrintSignature.Text = "Print Signature";
            this.btnPrintSignature.UseVisualStyleBackColor = true;
            this.btnPrintSignature.Click += new System.EventHandler(this.btnPrintSignature_Click);
            // 
            // c1Button1
            // 
            this.c1Button1.Location = new System.Drawing.Point(435, 379);
            this.c1Button1.Name = "c1Button1";
            this.c1Button1.Size = new System.Drawing.Size(96, 20);
            this.c1Button1.TabIndex = 100;
            this.c1Button1.Text = "Save Signature";
            this.c1Button1.UseVisualStyleBackColor = true;
            this.c1Button1.Click += new System.EventHandler(this.c1Button1_Click);
            // 
            // frmAddSignatures
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(649, 464);
            this.Controls.Add(this.c1Button1);
            this.Controls.Add(this.btnPrintSignature);
            this.Controls.Add(this.pBoxSignature);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.cmbSignature);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.btnLoad);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtSigneeName);
            this.Controls.Add(this.label1);
            this.Name = "frmAddSignatures";
            this.Text = "Add Signatures";
            ((System.ComponentModel.ISupportInitialize)(this.txtSigneeName)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbSignature)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pBoxSignature)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

        private C1.Win.C1Input.C1TextBox txtSigneeName;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.OpenFileDialog openFileDialog1;
        private C1.Win.C1Input.C1Button btnLoad;
        private System.Windows.Forms.Label label3;
        private C1.Win.C1List.C1Combo cmbSignature;
        private C1.Win.C1Input.C1Button btnSave;
        private System.Windows.Forms.PictureBox pBoxSignature;
        private C1.Win.C1Input.C1Button btnPrintSignature;
        private C1.Win.C1Input.C1Button c1Button1;

    }
}
