<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1098_E_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.txtVendorState = New System.Windows.Forms.TextBox
        Me.txtCompanyState = New System.Windows.Forms.TextBox
        Me.txtVendorZip = New System.Windows.Forms.TextBox
        Me.txtCompanyZip = New System.Windows.Forms.TextBox
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtField1 = New System.Windows.Forms.TextBox
        Me.txtVendorID = New System.Windows.Forms.TextBox
        Me.txtVendorCity = New System.Windows.Forms.TextBox
        Me.txtVendorRoom = New System.Windows.Forms.TextBox
        Me.txtVendorStreet = New System.Windows.Forms.TextBox
        Me.txtVendorName = New System.Windows.Forms.TextBox
        Me.txtVendorTIN = New System.Windows.Forms.TextBox
        Me.txtCompanyCity = New System.Windows.Forms.TextBox
        Me.txtCompanyRoom = New System.Windows.Forms.TextBox
        Me.txtCompanyStreet = New System.Windows.Forms.TextBox
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.chkCorrected = New System.Windows.Forms.CheckBox
        Me.chkVoid = New System.Windows.Forms.CheckBox
        Me.txtCompanyTIN = New System.Windows.Forms.TextBox
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.ActOK = New C1.Win.C1Input.C1Button
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1098e_26
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorTIN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkCorrected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyTIN)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOK)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 472)
        Me.SplitContainer1.SplitterDistance = 406
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'txtVendorState
        '
        Me.txtVendorState.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorState.Enabled = False
        Me.txtVendorState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorState.Location = New System.Drawing.Point(194, 278)
        Me.txtVendorState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorState.MaxLength = 20
        Me.txtVendorState.Name = "txtVendorState"
        Me.txtVendorState.ReadOnly = True
        Me.txtVendorState.Size = New System.Drawing.Size(66, 21)
        Me.txtVendorState.TabIndex = 79
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyState.Enabled = False
        Me.txtCompanyState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyState.Location = New System.Drawing.Point(194, 129)
        Me.txtCompanyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyState.MaxLength = 20
        Me.txtCompanyState.Name = "txtCompanyState"
        Me.txtCompanyState.ReadOnly = True
        Me.txtCompanyState.Size = New System.Drawing.Size(66, 21)
        Me.txtCompanyState.TabIndex = 78
        '
        'txtVendorZip
        '
        Me.txtVendorZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorZip.Enabled = False
        Me.txtVendorZip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorZip.Location = New System.Drawing.Point(324, 278)
        Me.txtVendorZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorZip.MaxLength = 20
        Me.txtVendorZip.Name = "txtVendorZip"
        Me.txtVendorZip.ReadOnly = True
        Me.txtVendorZip.Size = New System.Drawing.Size(75, 21)
        Me.txtVendorZip.TabIndex = 77
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyZip.Enabled = False
        Me.txtCompanyZip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyZip.Location = New System.Drawing.Point(324, 129)
        Me.txtCompanyZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyZip.MaxLength = 20
        Me.txtCompanyZip.Name = "txtCompanyZip"
        Me.txtCompanyZip.ReadOnly = True
        Me.txtCompanyZip.Size = New System.Drawing.Size(75, 21)
        Me.txtCompanyZip.TabIndex = 76
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 16)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 19)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 75
        Me.Label12.Text = "Box Number"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(671, 319)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 74
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(427, 161)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(118, 21)
        Me.txtField1.TabIndex = 0
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(236, 307)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(163, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'txtVendorCity
        '
        Me.txtVendorCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorCity.Enabled = False
        Me.txtVendorCity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorCity.Location = New System.Drawing.Point(79, 278)
        Me.txtVendorCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCity.MaxLength = 20
        Me.txtVendorCity.Name = "txtVendorCity"
        Me.txtVendorCity.ReadOnly = True
        Me.txtVendorCity.Size = New System.Drawing.Size(107, 21)
        Me.txtVendorCity.TabIndex = 72
        '
        'txtVendorRoom
        '
        Me.txtVendorRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorRoom.Enabled = False
        Me.txtVendorRoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorRoom.Location = New System.Drawing.Point(324, 245)
        Me.txtVendorRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorRoom.MaxLength = 20
        Me.txtVendorRoom.Name = "txtVendorRoom"
        Me.txtVendorRoom.ReadOnly = True
        Me.txtVendorRoom.Size = New System.Drawing.Size(75, 21)
        Me.txtVendorRoom.TabIndex = 71
        '
        'txtVendorStreet
        '
        Me.txtVendorStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorStreet.Enabled = False
        Me.txtVendorStreet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorStreet.Location = New System.Drawing.Point(79, 245)
        Me.txtVendorStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorStreet.MaxLength = 20
        Me.txtVendorStreet.Name = "txtVendorStreet"
        Me.txtVendorStreet.ReadOnly = True
        Me.txtVendorStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtVendorStreet.TabIndex = 70
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(79, 213)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(320, 21)
        Me.txtVendorName.TabIndex = 69
        '
        'txtVendorTIN
        '
        Me.txtVendorTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorTIN.Enabled = False
        Me.txtVendorTIN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorTIN.Location = New System.Drawing.Point(246, 178)
        Me.txtVendorTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTIN.MaxLength = 20
        Me.txtVendorTIN.Name = "txtVendorTIN"
        Me.txtVendorTIN.ReadOnly = True
        Me.txtVendorTIN.Size = New System.Drawing.Size(153, 21)
        Me.txtVendorTIN.TabIndex = 68
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCity.Enabled = False
        Me.txtCompanyCity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyCity.Location = New System.Drawing.Point(79, 129)
        Me.txtCompanyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyCity.MaxLength = 20
        Me.txtCompanyCity.Name = "txtCompanyCity"
        Me.txtCompanyCity.ReadOnly = True
        Me.txtCompanyCity.Size = New System.Drawing.Size(107, 21)
        Me.txtCompanyCity.TabIndex = 66
        '
        'txtCompanyRoom
        '
        Me.txtCompanyRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyRoom.Enabled = False
        Me.txtCompanyRoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyRoom.Location = New System.Drawing.Point(324, 95)
        Me.txtCompanyRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyRoom.MaxLength = 20
        Me.txtCompanyRoom.Name = "txtCompanyRoom"
        Me.txtCompanyRoom.ReadOnly = True
        Me.txtCompanyRoom.Size = New System.Drawing.Size(75, 21)
        Me.txtCompanyRoom.TabIndex = 65
        '
        'txtCompanyStreet
        '
        Me.txtCompanyStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyStreet.Enabled = False
        Me.txtCompanyStreet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyStreet.Location = New System.Drawing.Point(79, 95)
        Me.txtCompanyStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyStreet.MaxLength = 20
        Me.txtCompanyStreet.Name = "txtCompanyStreet"
        Me.txtCompanyStreet.ReadOnly = True
        Me.txtCompanyStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtCompanyStreet.TabIndex = 64
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Enabled = False
        Me.txtCompanyName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(79, 62)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(320, 21)
        Me.txtCompanyName.TabIndex = 63
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(340, 35)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 58
        Me.chkCorrected.TabStop = False
        Me.chkCorrected.UseVisualStyleBackColor = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkVoid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(261, 35)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 56
        Me.chkVoid.TabStop = False
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'txtCompanyTIN
        '
        Me.txtCompanyTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyTIN.Enabled = False
        Me.txtCompanyTIN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyTIN.Location = New System.Drawing.Point(79, 178)
        Me.txtCompanyTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyTIN.MaxLength = 20
        Me.txtCompanyTIN.Name = "txtCompanyTIN"
        Me.txtCompanyTIN.ReadOnly = True
        Me.txtCompanyTIN.Size = New System.Drawing.Size(159, 21)
        Me.txtCompanyTIN.TabIndex = 62
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 14)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOK
        '
        Me.ActOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOK.Location = New System.Drawing.Point(609, 14)
        Me.ActOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOK.Name = "ActOK"
        Me.ActOK.Size = New System.Drawing.Size(110, 35)
        Me.ActOK.TabIndex = 0
        Me.ActOK.Text = "OK"
        Me.ActOK.UseVisualStyleBackColor = True
        '
        'Form_1098_E_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(850, 472)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1098_E_26"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrivaVio 1099 Processing eSmart"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOK As C1.Win.C1Input.C1Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorID As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorCity As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorTIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents txtCompanyTIN As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVendorZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyZip As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorState As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyState As System.Windows.Forms.TextBox
End Class
