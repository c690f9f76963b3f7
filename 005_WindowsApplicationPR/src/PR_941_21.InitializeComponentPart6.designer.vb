Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.TextBox58.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox58.MaxLength = 20
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(121, 21)
        Me.TextBox58.TabIndex = 411
        Me.TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox57.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox57.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.ForeColor = System.Drawing.Color.Black
        Me.TextBox57.Location = New System.Drawing.Point(72, 375)
        Me.TextBox57.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox57.MaxLength = 20
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(121, 21)
        Me.TextBox57.TabIndex = 410
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox56.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox56.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.ForeColor = System.Drawing.Color.Black
        Me.TextBox56.Location = New System.Drawing.Point(72, 350)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox56.MaxLength = 20
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(121, 21)
        Me.TextBox56.TabIndex = 409
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox55.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox55.Enabled = False
        Me.TextBox55.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.ForeColor = System.Drawing.Color.Black
        Me.TextBox55.Location = New System.Drawing.Point(205, 192)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox55.MaxLength = 1
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(23, 21)
        Me.TextBox55.TabIndex = 405
        Me.TextBox54.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox54.Enabled = False
        Me.TextBox54.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.ForeColor = System.Drawing.Color.Black
        Me.TextBox54.Location = New System.Drawing.Point(181, 158)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox54.MaxLength = 0
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(349, 21)
        Me.TextBox54.TabIndex = 404
        Me.TextBox53.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox53.Enabled = False
        Me.TextBox53.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.ForeColor = System.Drawing.Color.Black
        Me.TextBox53.Location = New System.Drawing.Point(204, 126)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox53.MaxLength = 1
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(23, 21)
        Me.TextBox53.TabIndex = 403
        Me.C1PictureBox3.BackgroundImage = My.Resources.Resources.f941sb_17
        Me.C1PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox3.Name = "C1PictureBox3"
        Me.C1PictureBox3.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox3.TabIndex = 402
        Me.C1PictureBox3.TabStop = False
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "검송2"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.TextBox154)
        Me.Panel4.Controls.Add(Me.TextBox155)
        Me.Panel4.Controls.Add(Me.TextBox156)
        Me.Panel4.Controls.Add(Me.TextBox157)
        Me.Panel4.Controls.Add(Me.TextBox158)
        Me.Panel4.Controls.Add(Me.TextBox159)
        Me.Panel4.Controls.Add(Me.TextBox160)
        Me.Panel4.Controls.Add(Me.RadioButton5)
        Me.Panel4.Controls.Add(Me.RadioButton6)
        Me.Panel4.Controls.Add(Me.RadioButton7)
        Me.Panel4.Controls.Add(Me.RadioButton8)
        Me.Panel4.Controls.Add(Me.TextBox153)
        Me.Panel4.Controls.Add(Me.C1PictureBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(645, 954)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 0
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(102, 21)
        Me.TextBox154.TabIndex = 402
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(586, 954)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 2
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(54, 21)
        Me.TextBox155.TabIndex = 401
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(321, 953)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 0
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(260, 21)
        Me.TextBox156.TabIndex = 400
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(321, 928)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 0
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(427, 21)
        Me.TextBox157.TabIndex = 399
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(321, 903)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 0
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(427, 21)
        Me.TextBox158.TabIndex = 398
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(321, 878)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 0
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(427, 21)
        Me.TextBox159.TabIndex = 397
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(73, 849)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 0
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(211, 21)
        Me.TextBox160.TabIndex = 396
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton5.Enabled = False
        Me.RadioButton5.Location = New System.Drawing.Point(191, 949)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton5.TabIndex = 395
        Me.RadioButton5.UseVisualStyleBackColor = False
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton6.Enabled = False
        Me.RadioButton6.Location = New System.Drawing.Point(191, 907)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton6.TabIndex = 394
        Me.RadioButton6.UseVisualStyleBackColor = False
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton7.Enabled = False
        Me.RadioButton7.Location = New System.Drawing.Point(71, 949)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton7.TabIndex = 393
        Me.RadioButton7.UseVisualStyleBackColor = False
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Enabled = False
        Me.RadioButton8.Location = New System.Drawing.Point(71, 907)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton8.TabIndex = 392
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.UseVisualStyleBackColor = False
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(617, 847)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 0
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(176, 21)
        Me.TextBox153.TabIndex = 391
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources.f941_v_21
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = "C1PictureBox4"
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        Me.ActPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(17, 11)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 0
        Me.ActPrint.Text = "인쇄"
        Me.ActPrint.UseVisualStyleBackColor = True
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(17, 54)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 3
        Me.ActCancel.Text = "취소"
        Me.ActCancel.UseVisualStyleBackColor = True
        Me.C1PdfDocument1.ImageQuality = C1.C1Pdf.ImageQualityEnum.High
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.UseFileCaching = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1012, 691)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_941_21"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "원천세 신고서"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.C1PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.C1PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)

    End Sub
End Class
