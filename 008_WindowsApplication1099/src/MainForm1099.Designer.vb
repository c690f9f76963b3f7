Imports System.Runtime.CompilerServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm1099
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm1099))
        Me.c1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.appMenu = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.configToolBar = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.helpConfigButton = New C1.Win.C1Ribbon.RibbonButton()
        Me.qat = New C1.Win.C1Ribbon.RibbonQat()
        Me.FORM1099RibbonTab = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup5 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonNumericBox1 = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ActNew1099 = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActQuick1099Entry = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator3 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonMenu1 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton4 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton5 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton6 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton23 = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActPrint1096 = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActPrint1099 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton25 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.c1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonLabel3 = New C1.Win.C1Ribbon.RibbonLabel()
        CType(Me.c1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1Ribbon1
        '
        Me.c1Ribbon1.ApplicationMenuHolder = Me.appMenu
        Me.c1Ribbon1.ConfigToolBarHolder = Me.configToolBar
        Me.c1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.c1Ribbon1.MinimumWidth = 250
        Me.c1Ribbon1.Name = "c1Ribbon1"
        Me.c1Ribbon1.QatHolder = Me.qat
        Me.c1Ribbon1.RestrictedGroupSizing = True
        Me.c1Ribbon1.Size = New System.Drawing.Size(1193, 152)
        Me.c1Ribbon1.Tabs.Add(Me.FORM1099RibbonTab)
        '
        'appMenu
        '
        Me.appMenu.DropDownWidth = 394
        Me.appMenu.LargeImage = My.Resources.Resources.AmeNew
        Me.appMenu.Name = "appMenu"
        Me.appMenu.ToolTip = "File menu"
        '
        'configToolBar
        '
        Me.configToolBar.Items.Add(Me.helpConfigButton)
        Me.configToolBar.Name = "configToolBar"
        '
        'helpConfigButton
        '
        Me.helpConfigButton.Name = "helpConfigButton"
        Me.helpConfigButton.SmallImage = CType(resources.GetObject("helpConfigButton.SmallImage"), System.Drawing.Image)
        Me.helpConfigButton.ToolTip = "Help file"
        '
        'qat
        '
        Me.qat.Enabled = False
        Me.qat.Name = "qat"
        Me.qat.ToolTip = ""
        Me.qat.Visible = False
        '
        'FORM1099RibbonTab
        '
        Me.FORM1099RibbonTab.Groups.Add(Me.RibbonGroup5)
        Me.FORM1099RibbonTab.Groups.Add(Me.RibbonGroup2)
        Me.FORM1099RibbonTab.Groups.Add(Me.RibbonGroup1)
        Me.FORM1099RibbonTab.Name = "FORM1099RibbonTab"
        Me.FORM1099RibbonTab.Text = "1099"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.RibbonNumericBox1)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        '
        'RibbonNumericBox1
        '
        Me.RibbonNumericBox1.CanBeAddedToQat = False
        Me.RibbonNumericBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonNumericBox1.ForeColorTextBox = System.Drawing.Color.Red
        Me.RibbonNumericBox1.Format = "###0"
        Me.RibbonNumericBox1.Label = "1099"
        Me.RibbonNumericBox1.Maximum = New Decimal(New Integer() {2020, 0, 0, 0})
        Me.RibbonNumericBox1.Minimum = New Decimal(New Integer() {2020, 0, 0, 0})
        Me.RibbonNumericBox1.Name = "RibbonNumericBox1"
        Me.RibbonNumericBox1.Value = New Decimal(New Integer() {2020, 0, 0, 0})
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.ActNew1099)
        Me.RibbonGroup2.Items.Add(Me.ActQuick1099Entry)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton3)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator3)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton1)
        Me.RibbonGroup2.Items.Add(Me.RibbonMenu1)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        '
        'ActNew1099
        '
        Me.ActNew1099.LargeImage = CType(resources.GetObject("ActNew1099.LargeImage"), System.Drawing.Image)
        Me.ActNew1099.Name = "ActNew1099"
        Me.ActNew1099.Text = "Add New 1099 / Entry"
        Me.ActNew1099.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'ActQuick1099Entry
        '
        Me.ActQuick1099Entry.LargeImage = CType(resources.GetObject("ActQuick1099Entry.LargeImage"), System.Drawing.Image)
        Me.ActQuick1099Entry.Name = "ActQuick1099Entry"
        Me.ActQuick1099Entry.Text = "Quick 1099 Entry"
        Me.ActQuick1099Entry.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonButton3
        '
        Me.RibbonButton3.LargeImage = CType(resources.GetObject("RibbonButton3.LargeImage"), System.Drawing.Image)
        Me.RibbonButton3.Name = "RibbonButton3"
        Me.RibbonButton3.Text = "Entries"
        Me.RibbonButton3.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Name = "RibbonSeparator3"
        '
        'RibbonButton1
        '
        Me.RibbonButton1.LargeImage = CType(resources.GetObject("RibbonButton1.LargeImage"), System.Drawing.Image)
        Me.RibbonButton1.Name = "RibbonButton1"
        Me.RibbonButton1.Text = "Vendors"
        Me.RibbonButton1.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonMenu1
        '
        Me.RibbonMenu1.Items.Add(Me.RibbonButton4)
        Me.RibbonMenu1.Items.Add(Me.RibbonButton5)
        Me.RibbonMenu1.Items.Add(Me.RibbonButton6)
        Me.RibbonMenu1.LargeImage = CType(resources.GetObject("RibbonMenu1.LargeImage"), System.Drawing.Image)
        Me.RibbonMenu1.Name = "RibbonMenu1"
        Me.RibbonMenu1.Text = "Process From..."
        Me.RibbonMenu1.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonButton4
        '
        Me.RibbonButton4.Name = "RibbonButton4"
        Me.RibbonButton4.Text = "Process Documents from General Ledger"
        '
        'RibbonButton5
        '
        Me.RibbonButton5.Name = "RibbonButton5"
        Me.RibbonButton5.Text = "Process Payments from Payroll"
        Me.RibbonButton5.Visible = False
        '
        'RibbonButton6
        '
        Me.RibbonButton6.Name = "RibbonButton6"
        Me.RibbonButton6.Text = "Process Vendor from old 1099 Program"
        Me.RibbonButton6.Visible = False
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.RibbonButton23)
        Me.RibbonGroup1.Items.Add(Me.ActPrint1096)
        Me.RibbonGroup1.Items.Add(Me.ActPrint1099)
        Me.RibbonGroup1.Items.Add(Me.RibbonButton25)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator2)
        Me.RibbonGroup1.Items.Add(Me.RibbonButton2)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        '
        'RibbonButton23
        '
        Me.RibbonButton23.LargeImage = CType(resources.GetObject("RibbonButton23.LargeImage"), System.Drawing.Image)
        Me.RibbonButton23.Name = "RibbonButton23"
        Me.RibbonButton23.Text = "Company Info"
        Me.RibbonButton23.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'ActPrint1096
        '
        Me.ActPrint1096.LargeImage = My.Resources.Resources.pdficon_large
        Me.ActPrint1096.Name = "ActPrint1096"
        Me.ActPrint1096.Text = "1096"
        Me.ActPrint1096.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextAboveImage
        '
        'ActPrint1099
        '
        Me.ActPrint1099.LargeImage = My.Resources.Resources.pdficon_large
        Me.ActPrint1099.Name = "ActPrint1099"
        Me.ActPrint1099.Text = "1099"
        Me.ActPrint1099.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextAboveImage
        '
        'RibbonButton25
        '
        Me.RibbonButton25.LargeImage = CType(resources.GetObject("RibbonButton25.LargeImage"), System.Drawing.Image)
        Me.RibbonButton25.Name = "RibbonButton25"
        Me.RibbonButton25.Text = "Adjustment"
        Me.RibbonButton25.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        '
        'RibbonButton2
        '
        Me.RibbonButton2.LargeImage = CType(resources.GetObject("RibbonButton2.LargeImage"), System.Drawing.Image)
        Me.RibbonButton2.Name = "RibbonButton2"
        Me.RibbonButton2.Text = "Exit"
        Me.RibbonButton2.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonLabel2
        '
        Me.RibbonLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RibbonLabel2.Name = "RibbonLabel2"
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.RibbonLabel1.Name = "RibbonLabel1"
        Me.RibbonLabel1.Text = "Company : "
        '
        'c1StatusBar1
        '
        Me.c1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.c1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel2)
        Me.c1StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.c1StatusBar1.Name = "c1StatusBar1"
        Me.c1StatusBar1.RightPaneItems.Add(Me.RibbonLabel3)
        Me.c1StatusBar1.Size = New System.Drawing.Size(1193, 23)
        '
        'RibbonLabel3
        '
        Me.RibbonLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.RibbonLabel3.Name = "RibbonLabel3"
        '
        'MainForm1099
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(1193, 644)
        Me.Controls.Add(Me.c1StatusBar1)
        Me.Controls.Add(Me.c1Ribbon1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(882, 561)
        Me.Name = "MainForm1099"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AME 1099"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.c1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents c1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents appMenu As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents configToolBar As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents qat As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents helpConfigButton As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup5 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButton23 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton25 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ActNew1099 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ActPrint1096 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ActPrint1099 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ActQuick1099Entry As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonNumericBox1 As C1.Win.C1Ribbon.RibbonNumericBox
    Friend WithEvents FORM1099RibbonTab As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonMenu1 As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents RibbonButton4 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton5 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton6 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents c1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabel3 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonSeparator3 As C1.Win.C1Ribbon.RibbonSeparator
End Class
