Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TextBox70)
        Me.Panel4.Controls.Add(Me.TextBox71)
        Me.Panel4.Controls.Add(Me.TextBox72)
        Me.Panel4.Controls.Add(Me.TextBox73)
        Me.Panel4.Controls.Add(Me.TextBox74)
        Me.Panel4.Controls.Add(Me.TextBox75)
        Me.Panel4.Controls.Add(Me.TextBox76)
        Me.Panel4.Controls.Add(Me.C1PictureBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox69.Enabled = False
        Me.TextBox69.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox69.ForeColor = System.Drawing.Color.Black
        Me.TextBox69.Location = New System.Drawing.Point(77, 867)
        Me.TextBox69.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox69.MaxLength = 0
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(194, 21)
        Me.TextBox69.TabIndex = 404
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox70.Enabled = False
        Me.TextBox70.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox70.ForeColor = System.Drawing.Color.Black
        Me.TextBox70.Location = New System.Drawing.Point(608, 867)
        Me.TextBox70.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox70.MaxLength = 0
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(176, 21)
        Me.TextBox70.TabIndex = 403
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox71
        '
        Me.TextBox71.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox71.Enabled = False
        Me.TextBox71.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox71.ForeColor = System.Drawing.Color.Black
        Me.TextBox71.Location = New System.Drawing.Point(313, 907)
        Me.TextBox71.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox71.MaxLength = 0
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(429, 21)
        Me.TextBox71.TabIndex = 402
        '
        'TextBox72
        '
        Me.TextBox72.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox72.Enabled = False
        Me.TextBox72.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox72.ForeColor = System.Drawing.Color.Black
        Me.TextBox72.Location = New System.Drawing.Point(313, 928)
        Me.TextBox72.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox72.MaxLength = 0
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(429, 21)
        Me.TextBox72.TabIndex = 401
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox73.Enabled = False
        Me.TextBox73.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox73.ForeColor = System.Drawing.Color.Black
        Me.TextBox73.Location = New System.Drawing.Point(313, 949)
        Me.TextBox73.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox73.MaxLength = 0
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(429, 21)
        Me.TextBox73.TabIndex = 400
        '
        'TextBox74
        '
        Me.TextBox74.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox74.Enabled = False
        Me.TextBox74.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox74.ForeColor = System.Drawing.Color.Black
        Me.TextBox74.Location = New System.Drawing.Point(313, 970)
        Me.TextBox74.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox74.MaxLength = 0
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(223, 21)
        Me.TextBox74.TabIndex = 399
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox75.Enabled = False
        Me.TextBox75.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox75.ForeColor = System.Drawing.Color.Black
        Me.TextBox75.Location = New System.Drawing.Point(544, 970)
        Me.TextBox75.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox75.MaxLength = 2
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(51, 21)
        Me.TextBox75.TabIndex = 398
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox76.Enabled = False
        Me.TextBox76.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox76.ForeColor = System.Drawing.Color.Black
        Me.TextBox76.Location = New System.Drawing.Point(603, 970)
        Me.TextBox76.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox76.MaxLength = 0
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(139, 21)
        Me.TextBox76.TabIndex = 397
        '
        'C1PictureBox4
        '
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = "C1PictureBox4"
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        '
        'ActPrint
        '
        Me.ActPrint.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(17, 11)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 0
        Me.ActPrint.Text = "인쇄(&P)"
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(17, 54)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 3
        Me.ActCancel.Text = "취소(&X)"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.Security.AllowCopyContent = False
        Me.C1PdfDocument1.Security.AllowEditAnnotations = False
        Me.C1PdfDocument1.Security.AllowEditContent = False
        Me.C1PdfDocument1.Security.OwnerPassword = System.Guid.NewGuid().ToString("N")
        Me.C1PdfDocument1.Security.UserPassword = "orange"
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'PR_940_25
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1012, 691)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_940_25"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payroll - 직종별수당 신청서"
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
        Me.ResumeLayout(False)

    End Sub


End Class
