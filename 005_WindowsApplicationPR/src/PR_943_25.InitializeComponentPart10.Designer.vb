Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        TextBox250.Location = New System.Drawing.Point(71, 182)
        TextBox250.Margin = New System.Windows.Forms.Padding(4)
        TextBox250.MaxLength = 20
        TextBox250.Name = "TextBox250"
        TextBox250.Size = New System.Drawing.Size(99, 17)
        TextBox250.TabIndex = 615
        TextBox250.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox251
        '
        TextBox251.BackColor = System.Drawing.SystemColors.Info
        TextBox251.Enabled = False
        TextBox251.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox251.ForeColor = System.Drawing.Color.Black
        TextBox251.Location = New System.Drawing.Point(71, 199)
        TextBox251.Margin = New System.Windows.Forms.Padding(4)
        TextBox251.MaxLength = 20
        TextBox251.Name = "TextBox251"
        TextBox251.Size = New System.Drawing.Size(99, 17)
        TextBox251.TabIndex = 614
        TextBox251.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox252
        '
        TextBox252.BackColor = System.Drawing.SystemColors.Info
        TextBox252.Enabled = False
        TextBox252.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox252.ForeColor = System.Drawing.Color.Black
        TextBox252.Location = New System.Drawing.Point(71, 216)
        TextBox252.Margin = New System.Windows.Forms.Padding(4)
        TextBox252.MaxLength = 20
        TextBox252.Name = "TextBox252"
        TextBox252.Size = New System.Drawing.Size(99, 17)
        TextBox252.TabIndex = 613
        TextBox252.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox253
        '
        TextBox253.BackColor = System.Drawing.SystemColors.Info
        TextBox253.Enabled = False
        TextBox253.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox253.ForeColor = System.Drawing.Color.Black
        TextBox253.Location = New System.Drawing.Point(71, 233)
        TextBox253.Margin = New System.Windows.Forms.Padding(4)
        TextBox253.MaxLength = 20
        TextBox253.Name = "TextBox253"
        TextBox253.Size = New System.Drawing.Size(99, 17)
        TextBox253.TabIndex = 612
        TextBox253.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox254
        '
        TextBox254.BackColor = System.Drawing.SystemColors.Info
        TextBox254.Enabled = False
        TextBox254.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox254.ForeColor = System.Drawing.Color.Black
        TextBox254.Location = New System.Drawing.Point(71, 250)
        TextBox254.Margin = New System.Windows.Forms.Padding(4)
        TextBox254.MaxLength = 20
        TextBox254.Name = "TextBox254"
        TextBox254.Size = New System.Drawing.Size(99, 17)
        TextBox254.TabIndex = 611
        TextBox254.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox255
        '
        TextBox255.BackColor = System.Drawing.SystemColors.Info
        TextBox255.Enabled = False
        TextBox255.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox255.ForeColor = System.Drawing.Color.Black
        TextBox255.Location = New System.Drawing.Point(71, 267)
        TextBox255.Margin = New System.Windows.Forms.Padding(4)
        TextBox255.MaxLength = 20
        TextBox255.Name = "TextBox255"
        TextBox255.Size = New System.Drawing.Size(99, 17)
        TextBox255.TabIndex = 610
        TextBox255.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox256
        '
        TextBox256.BackColor = System.Drawing.SystemColors.Info
        TextBox256.Enabled = False
        TextBox256.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox256.ForeColor = System.Drawing.Color.Black
        TextBox256.Location = New System.Drawing.Point(71, 284)
        TextBox256.Margin = New System.Windows.Forms.Padding(4)
        TextBox256.MaxLength = 20
        TextBox256.Name = "TextBox256"
        TextBox256.Size = New System.Drawing.Size(99, 17)
        TextBox256.TabIndex = 609
        TextBox256.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox257
        '
        TextBox257.BackColor = System.Drawing.SystemColors.Info
        TextBox257.Enabled = False
        TextBox257.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox257.ForeColor = System.Drawing.Color.Black
        TextBox257.Location = New System.Drawing.Point(71, 301)
        TextBox257.Margin = New System.Windows.Forms.Padding(4)
        TextBox257.MaxLength = 20
        TextBox257.Name = "TextBox257"
        TextBox257.Size = New System.Drawing.Size(99, 17)
        TextBox257.TabIndex = 608
        TextBox257.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox258
        '
        TextBox258.BackColor = System.Drawing.SystemColors.Info
        TextBox258.Enabled = False
        TextBox258.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox258.ForeColor = System.Drawing.Color.Black
        TextBox258.Location = New System.Drawing.Point(71, 318)
        TextBox258.Margin = New System.Windows.Forms.Padding(4)
        TextBox258.MaxLength = 20
        TextBox258.Name = "TextBox258"
        TextBox258.Size = New System.Drawing.Size(99, 17)
        TextBox258.TabIndex = 607
        TextBox258.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox6
        '
        C1PictureBox6.BackgroundImage = My.Resources.Resources._24_f943a_2
        C1PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        C1PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        C1PictureBox6.Location = New System.Drawing.Point(0, 0)
        C1PictureBox6.Name = "C1PictureBox6"
        C1PictureBox6.Size = New System.Drawing.Size(843, 829)
        C1PictureBox6.TabIndex = 606
        C1PictureBox6.TabStop = False
        '
        'ActPrint
        '
        ActPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ActPrint.Location = New System.Drawing.Point(17, 11)
        ActPrint.Margin = New System.Windows.Forms.Padding(4)
        ActPrint.Name = "ActPrint"
        ActPrint.Size = New System.Drawing.Size(110, 35)
        ActPrint.TabIndex = 0
        ActPrint.Text = "列印"
        ActPrint.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ActCancel.Location = New System.Drawing.Point(17, 54)
        ActCancel.Margin = New System.Windows.Forms.Padding(4)
        ActCancel.Name = "ActCancel"
        ActCancel.Size = New System.Drawing.Size(110, 35)
        ActCancel.TabIndex = 3
        ActCancel.Text = "關閉"
        ActCancel.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.ImageQuality = C1.C1Pdf.ImageQualityEnum.High
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'CheckBox12
        '
        CheckBox12.AutoSize = True
        CheckBox12.BackColor = System.Drawing.SystemColors.Window
        CheckBox12.Location = New System.Drawing.Point(549, 969)
        CheckBox12.Name = "CheckBox12"
        CheckBox12.Size = New System.Drawing.Size(15, 14)
        CheckBox12.TabIndex = 472
        CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        CheckBox13.AutoSize = True
        CheckBox13.BackColor = System.Drawing.SystemColors.Window
        CheckBox13.Location = New System.Drawing.Point(467, 969)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New System.Drawing.Size(15, 14)
        CheckBox13.TabIndex = 471
        CheckBox13.UseVisualStyleBackColor = False
        '
        'TextBox457
        '
        TextBox457.BackColor = System.Drawing.SystemColors.Info
        TextBox457.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox457.ForeColor = System.Drawing.Color.Black
        TextBox457.Location = New System.Drawing.Point(189, 986)
        TextBox457.Margin = New System.Windows.Forms.Padding(4)
        TextBox457.MaxLength = 17
        TextBox457.Name = "TextBox457"
        TextBox457.Size = New System.Drawing.Size(330, 21)
        TextBox457.TabIndex = 470
        '
        'TextBox458
        '
        TextBox458.BackColor = System.Drawing.SystemColors.Info
        TextBox458.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox458.ForeColor = System.Drawing.Color.Black
        TextBox458.Location = New System.Drawing.Point(189, 964)
        TextBox458.Margin = New System.Windows.Forms.Padding(4)
        TextBox458.MaxLength = 9
        TextBox458.Name = "TextBox458"
        TextBox458.Size = New System.Drawing.Size(173, 21)
        TextBox458.TabIndex = 469
        '
        'PR_943_25
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1012, 691)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_943_25"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.C1PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.C1PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.C1PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.C1PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
