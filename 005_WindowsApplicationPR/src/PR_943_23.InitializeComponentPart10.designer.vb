Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'TextBox271
        '
        TextBox271.BackColor = System.Drawing.SystemColors.Info
        TextBox271.Enabled = False
        TextBox271.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719260), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox271.ForeColor = System.Drawing.Color.Black
        TextBox271.Location = New System.Drawing.Point(190, 284)
        TextBox271.Margin = New System.Windows.Forms.Padding(4)
        TextBox271.MaxLength = 20
        TextBox271.Name = EncodedText.TextTable.Decode(719304)
        TextBox271.Size = New System.Drawing.Size(111, 17)
        TextBox271.TabIndex = 625
        TextBox271.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox272
        '
        TextBox272.BackColor = System.Drawing.SystemColors.Info
        TextBox272.Enabled = False
        TextBox272.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719328), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox272.ForeColor = System.Drawing.Color.Black
        TextBox272.Location = New System.Drawing.Point(190, 301)
        TextBox272.Margin = New System.Windows.Forms.Padding(4)
        TextBox272.MaxLength = 20
        TextBox272.Name = EncodedText.TextTable.Decode(719372)
        TextBox272.Size = New System.Drawing.Size(111, 17)
        TextBox272.TabIndex = 624
        TextBox272.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox273
        '
        TextBox273.BackColor = System.Drawing.SystemColors.Info
        TextBox273.Enabled = False
        TextBox273.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719396), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox273.ForeColor = System.Drawing.Color.Black
        TextBox273.Location = New System.Drawing.Point(190, 318)
        TextBox273.Margin = New System.Windows.Forms.Padding(4)
        TextBox273.MaxLength = 20
        TextBox273.Name = EncodedText.TextTable.Decode(719440)
        TextBox273.Size = New System.Drawing.Size(111, 17)
        TextBox273.TabIndex = 623
        TextBox273.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox274
        '
        TextBox274.BackColor = System.Drawing.SystemColors.Info
        TextBox274.Enabled = False
        TextBox274.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719464), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox274.ForeColor = System.Drawing.Color.Black
        TextBox274.Location = New System.Drawing.Point(190, 335)
        TextBox274.Margin = New System.Windows.Forms.Padding(4)
        TextBox274.MaxLength = 20
        TextBox274.Name = EncodedText.TextTable.Decode(719508)
        TextBox274.Size = New System.Drawing.Size(111, 17)
        TextBox274.TabIndex = 622
        TextBox274.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox244
        '
        TextBox244.BackColor = System.Drawing.SystemColors.Info
        TextBox244.Enabled = False
        TextBox244.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719532), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox244.ForeColor = System.Drawing.Color.Black
        TextBox244.Location = New System.Drawing.Point(71, 80)
        TextBox244.Margin = New System.Windows.Forms.Padding(4)
        TextBox244.MaxLength = 20
        TextBox244.Name = EncodedText.TextTable.Decode(719576)
        TextBox244.Size = New System.Drawing.Size(99, 17)
        TextBox244.TabIndex = 621
        TextBox244.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox245
        '
        TextBox245.BackColor = System.Drawing.SystemColors.Info
        TextBox245.Enabled = False
        TextBox245.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719600), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox245.ForeColor = System.Drawing.Color.Black
        TextBox245.Location = New System.Drawing.Point(71, 97)
        TextBox245.Margin = New System.Windows.Forms.Padding(4)
        TextBox245.MaxLength = 20
        TextBox245.Name = EncodedText.TextTable.Decode(719644)
        TextBox245.Size = New System.Drawing.Size(99, 17)
        TextBox245.TabIndex = 620
        TextBox245.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox246
        '
        TextBox246.BackColor = System.Drawing.SystemColors.Info
        TextBox246.Enabled = False
        TextBox246.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719668), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox246.ForeColor = System.Drawing.Color.Black
        TextBox246.Location = New System.Drawing.Point(71, 114)
        TextBox246.Margin = New System.Windows.Forms.Padding(4)
        TextBox246.MaxLength = 20
        TextBox246.Name = EncodedText.TextTable.Decode(719712)
        TextBox246.Size = New System.Drawing.Size(99, 17)
        TextBox246.TabIndex = 619
        TextBox246.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox247
        '
        TextBox247.BackColor = System.Drawing.SystemColors.Info
        TextBox247.Enabled = False
        TextBox247.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719736), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox247.ForeColor = System.Drawing.Color.Black
        TextBox247.Location = New System.Drawing.Point(71, 131)
        TextBox247.Margin = New System.Windows.Forms.Padding(4)
        TextBox247.MaxLength = 20
        TextBox247.Name = EncodedText.TextTable.Decode(719780)
        TextBox247.Size = New System.Drawing.Size(99, 17)
        TextBox247.TabIndex = 618
        TextBox247.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox248
        '
        TextBox248.BackColor = System.Drawing.SystemColors.Info
        TextBox248.Enabled = False
        TextBox248.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719804), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox248.ForeColor = System.Drawing.Color.Black
        TextBox248.Location = New System.Drawing.Point(71, 148)
        TextBox248.Margin = New System.Windows.Forms.Padding(4)
        TextBox248.MaxLength = 20
        TextBox248.Name = EncodedText.TextTable.Decode(719848)
        TextBox248.Size = New System.Drawing.Size(99, 17)
        TextBox248.TabIndex = 617
        TextBox248.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox249
        '
        TextBox249.BackColor = System.Drawing.SystemColors.Info
        TextBox249.Enabled = False
        TextBox249.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719872), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox249.ForeColor = System.Drawing.Color.Black
        TextBox249.Location = New System.Drawing.Point(71, 165)
        TextBox249.Margin = New System.Windows.Forms.Padding(4)
        TextBox249.MaxLength = 20
        TextBox249.Name = EncodedText.TextTable.Decode(719916)
        TextBox249.Size = New System.Drawing.Size(99, 17)
        TextBox249.TabIndex = 616
        TextBox249.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox250
        '
        TextBox250.BackColor = System.Drawing.SystemColors.Info
        TextBox250.Enabled = False
        TextBox250.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(719940), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox250.ForeColor = System.Drawing.Color.Black
        TextBox250.Location = New System.Drawing.Point(71, 182)
        TextBox250.Margin = New System.Windows.Forms.Padding(4)
        TextBox250.MaxLength = 20
        TextBox250.Name = EncodedText.TextTable.Decode(719984)
        TextBox250.Size = New System.Drawing.Size(99, 17)
        TextBox250.TabIndex = 615
        TextBox250.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox251
        '
        TextBox251.BackColor = System.Drawing.SystemColors.Info
        TextBox251.Enabled = False
        TextBox251.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720008), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox251.ForeColor = System.Drawing.Color.Black
        TextBox251.Location = New System.Drawing.Point(71, 199)
        TextBox251.Margin = New System.Windows.Forms.Padding(4)
        TextBox251.MaxLength = 20
        TextBox251.Name = EncodedText.TextTable.Decode(720052)
        TextBox251.Size = New System.Drawing.Size(99, 17)
        TextBox251.TabIndex = 614
        TextBox251.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox252
        '
        TextBox252.BackColor = System.Drawing.SystemColors.Info
        TextBox252.Enabled = False
        TextBox252.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720076), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox252.ForeColor = System.Drawing.Color.Black
        TextBox252.Location = New System.Drawing.Point(71, 216)
        TextBox252.Margin = New System.Windows.Forms.Padding(4)
        TextBox252.MaxLength = 20
        TextBox252.Name = EncodedText.TextTable.Decode(720120)
        TextBox252.Size = New System.Drawing.Size(99, 17)
        TextBox252.TabIndex = 613
        TextBox252.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox253
        '
        TextBox253.BackColor = System.Drawing.SystemColors.Info
        TextBox253.Enabled = False
        TextBox253.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720144), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox253.ForeColor = System.Drawing.Color.Black
        TextBox253.Location = New System.Drawing.Point(71, 233)
        TextBox253.Margin = New System.Windows.Forms.Padding(4)
        TextBox253.MaxLength = 20
        TextBox253.Name = EncodedText.TextTable.Decode(720188)
        TextBox253.Size = New System.Drawing.Size(99, 17)
        TextBox253.TabIndex = 612
        TextBox253.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox254
        '
        TextBox254.BackColor = System.Drawing.SystemColors.Info
        TextBox254.Enabled = False
        TextBox254.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720212), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox254.ForeColor = System.Drawing.Color.Black
        TextBox254.Location = New System.Drawing.Point(71, 250)
        TextBox254.Margin = New System.Windows.Forms.Padding(4)
        TextBox254.MaxLength = 20
        TextBox254.Name = EncodedText.TextTable.Decode(720256)
        TextBox254.Size = New System.Drawing.Size(99, 17)
        TextBox254.TabIndex = 611
        TextBox254.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox255
        '
        TextBox255.BackColor = System.Drawing.SystemColors.Info
        TextBox255.Enabled = False
        TextBox255.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720280), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox255.ForeColor = System.Drawing.Color.Black
        TextBox255.Location = New System.Drawing.Point(71, 267)
        TextBox255.Margin = New System.Windows.Forms.Padding(4)
        TextBox255.MaxLength = 20
        TextBox255.Name = EncodedText.TextTable.Decode(720324)
        TextBox255.Size = New System.Drawing.Size(99, 17)
        TextBox255.TabIndex = 610
        TextBox255.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox256
        '
        TextBox256.BackColor = System.Drawing.SystemColors.Info
        TextBox256.Enabled = False
        TextBox256.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720348), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox256.ForeColor = System.Drawing.Color.Black
        TextBox256.Location = New System.Drawing.Point(71, 284)
        TextBox256.Margin = New System.Windows.Forms.Padding(4)
        TextBox256.MaxLength = 20
        TextBox256.Name = EncodedText.TextTable.Decode(720392)
        TextBox256.Size = New System.Drawing.Size(99, 17)
        TextBox256.TabIndex = 609
        TextBox256.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox257
        '
        TextBox257.BackColor = System.Drawing.SystemColors.Info
        TextBox257.Enabled = False
        TextBox257.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720416), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox257.ForeColor = System.Drawing.Color.Black
        TextBox257.Location = New System.Drawing.Point(71, 301)
        TextBox257.Margin = New System.Windows.Forms.Padding(4)
        TextBox257.MaxLength = 20
        TextBox257.Name = EncodedText.TextTable.Decode(720460)
        TextBox257.Size = New System.Drawing.Size(99, 17)
        TextBox257.TabIndex = 608
        TextBox257.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox258
        '
        TextBox258.BackColor = System.Drawing.SystemColors.Info
        TextBox258.Enabled = False
        TextBox258.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720484), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox258.ForeColor = System.Drawing.Color.Black
        TextBox258.Location = New System.Drawing.Point(71, 318)
        TextBox258.Margin = New System.Windows.Forms.Padding(4)
        TextBox258.MaxLength = 20
        TextBox258.Name = EncodedText.TextTable.Decode(720528)
        TextBox258.Size = New System.Drawing.Size(99, 17)
        TextBox258.TabIndex = 607
        TextBox258.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox6
        '
        C1PictureBox6.BackgroundImage = My.Resources.Resources._20_f943a_2
        C1PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        C1PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        C1PictureBox6.Location = New System.Drawing.Point(0, 0)
        C1PictureBox6.Name = EncodedText.TextTable.Decode(720552)
        C1PictureBox6.Size = New System.Drawing.Size(843, 829)
        C1PictureBox6.TabIndex = 606
        C1PictureBox6.TabStop = False
        '
        'ActPrint
        '
        ActPrint.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720582), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ActPrint.Location = New System.Drawing.Point(17, 11)
        ActPrint.Margin = New System.Windows.Forms.Padding(4)
        ActPrint.Name = EncodedText.TextTable.Decode(720626)
        ActPrint.Size = New System.Drawing.Size(110, 35)
        ActPrint.TabIndex = 0
        ActPrint.Text = EncodedText.TextTable.Decode(720646)
        ActPrint.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ActCancel.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720660), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ActCancel.Location = New System.Drawing.Point(17, 54)
        ActCancel.Margin = New System.Windows.Forms.Padding(4)
        ActCancel.Name = EncodedText.TextTable.Decode(720704)
        ActCancel.Size = New System.Drawing.Size(110, 35)
        ActCancel.TabIndex = 3
        ActCancel.Text = EncodedText.TextTable.Decode(720726)
        ActCancel.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        C1PdfDocument1.ImageQuality = C1.C1Pdf.ImageQualityEnum.High
        C1PdfDocument1.RotateAngle = 0.0!
        C1PdfDocument1.UseFileCaching = False
        '
        'PR_943_23
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font(EncodedText.TextTable.Decode(720740), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1012, 691)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(EncodedText.TextTable.Decode(720784), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = EncodedText.TextTable.Decode(720828)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = EncodedText.TextTable.Decode(720850)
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
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.C1PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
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
