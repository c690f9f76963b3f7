Partial Class PR_ATFEntriesNew
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom; the
    ' grids have the columns the code reads (the employee and locality grids a single data row).

    Private Sub InitializeComponent()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid5 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid7 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid8 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CheckBox1 = New CheckBox()
        Me.ComboBox1 = New ComboBox()
        Me.ComboBox2 = New ComboBox()
        Me.ComboBox4 = New ComboBox()
        Me.ComboBox6 = New ComboBox()
        Me.ComboBox7 = New ComboBox()
        Me.ComboBox8 = New ComboBox()
        Me.ComboBox9 = New ComboBox()
        Me.GroupBox1 = New GroupBox()
        Me.Label1 = New Label()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.Label4 = New Label()
        Me.Label5 = New Label()
        Me.Label6 = New Label()
        Me.Label7 = New Label()
        Me.Label8 = New Label()
        Me.Label9 = New Label()
        Me.Label10 = New Label()
        Me.Label12 = New Label()
        Me.Label13 = New Label()
        Me.Label14 = New Label()
        Me.Label15 = New Label()
        Me.Label16 = New Label()
        Me.Label18 = New Label()
        Me.Label19 = New Label()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.TextBox5 = New TextBox()
        Me.pnlFields = New Panel()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.SuspendLayout()
        Me.pnlFields.Dock = DockStyle.Fill
        Me.pnlFields.AutoScroll = True
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.Size = New Size(90, 28)
        Me.ActCancel.DialogResult = DialogResult.Cancel
        Me.pnlButtons.Controls.Add(Me.ActCancel)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Text = "Ok"
        Me.ActOk.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActOk)
        Me.C1DateEdit1.Name = "C1DateEdit1"
        Me.C1DateEdit1.SetBounds(10, 10, 150, 22)
        Me.pnlFields.Controls.Add(Me.C1DateEdit1)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.SetBounds(170, 10, 150, 22)
        Me.pnlFields.Controls.Add(Me.C1DateEdit2)
        Me.C1DateEdit3.Name = "C1DateEdit3"
        Me.C1DateEdit3.SetBounds(330, 10, 150, 22)
        Me.pnlFields.Controls.Add(Me.C1DateEdit3)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.SetBounds(10, 38, 640, 200)
        Me.C1FlexGrid1.ColumnInfo = "12,0,0,0,0,70,Columns:0{Caption:""Pay Type"";Width:140;}" & vbTab & "1{Caption:""Rate"";}" & vbTab & "2{Caption:""Regular"";}" & vbTab & "3{Caption:""Overtime"";}" & vbTab & "4{Caption:""Other"";}" & vbTab & "5{Caption:""Hours"";}" & vbTab & "6{Caption:""OT Hours"";}" & vbTab & "7{Caption:""Other Hours"";}" & vbTab & "8{Visible:False;}" & vbTab & "9{Caption:""Total"";}" & vbTab & "10{Caption:""WC Rate"";}" & vbTab & "11{Caption:""Billing"";}"
        Me.pnlFields.Controls.Add(Me.C1FlexGrid1)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.SetBounds(10, 246, 640, 200)
        Me.C1FlexGrid2.ColumnInfo = "2,0,0,0,0,140,Columns:0{Caption:""Tax"";}" & vbTab & "1{Caption:""Amount"";}"
        Me.pnlFields.Controls.Add(Me.C1FlexGrid2)
        Me.C1FlexGrid3.Name = "C1FlexGrid3"
        Me.C1FlexGrid3.SetBounds(10, 454, 640, 200)
        Me.C1FlexGrid3.ColumnInfo = "3,0,0,0,0,140,Columns:0{Caption:""Pre-Tax Deduction"";}" & vbTab & "1{Caption:""Amount"";}" & vbTab & "2{Caption:""Handling"";}"
        Me.pnlFields.Controls.Add(Me.C1FlexGrid3)
        Me.C1FlexGrid4.Name = "C1FlexGrid4"
        Me.C1FlexGrid4.SetBounds(10, 662, 640, 200)
        Me.C1FlexGrid4.ColumnInfo = "2,0,0,0,0,140,Columns:0{Caption:""Misc. Deduction"";}" & vbTab & "1{Caption:""Amount"";}"
        Me.pnlFields.Controls.Add(Me.C1FlexGrid4)
        Me.C1FlexGrid5.Name = "C1FlexGrid5"
        Me.C1FlexGrid5.SetBounds(10, 870, 640, 200)
        Me.C1FlexGrid5.ColumnInfo = "2,0,0,0,0,140,Columns:0{Visible:False;}" & vbTab & "1{Caption:""Previous Check"";Width:300;}"
        Me.pnlFields.Controls.Add(Me.C1FlexGrid5)
        Me.C1FlexGrid6.Name = "C1FlexGrid6"
        Me.C1FlexGrid6.SetBounds(10, 1078, 640, 200)
        Me.C1FlexGrid6.ColumnInfo = "3,0,0,0,0,200,Columns:0{Visible:False;}" & vbTab & "1{Caption:""Employee"";}" & vbTab & "2{Caption:""Employee ID"";}"
        Me.C1FlexGrid6.Rows.Fixed = 0
        Me.C1FlexGrid6.Rows.Count = 1
        Me.pnlFields.Controls.Add(Me.C1FlexGrid6)
        Me.C1FlexGrid7.Name = "C1FlexGrid7"
        Me.C1FlexGrid7.SetBounds(10, 1286, 640, 200)
        Me.C1FlexGrid7.ColumnInfo = "1,0,0,0,0,140,Columns:0{Caption:""Local"";}"
        Me.C1FlexGrid7.Rows.Fixed = 0
        Me.C1FlexGrid7.Rows.Count = 1
        Me.pnlFields.Controls.Add(Me.C1FlexGrid7)
        Me.C1FlexGrid8.Name = "C1FlexGrid8"
        Me.C1FlexGrid8.SetBounds(10, 1494, 640, 200)
        Me.C1FlexGrid8.ColumnInfo = "1,0,0,0,0,140,Columns:0{Caption:""Other Local"";}"
        Me.C1FlexGrid8.Rows.Fixed = 0
        Me.C1FlexGrid8.Rows.Count = 1
        Me.pnlFields.Controls.Add(Me.C1FlexGrid8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(10, 1702, 150, 22)
        Me.CheckBox1.Text = "CheckBox1"
        Me.pnlFields.Controls.Add(Me.CheckBox1)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(170, 1702, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox1)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.SetBounds(330, 1702, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox2)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.SetBounds(490, 1702, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox4)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.SetBounds(10, 1730, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox6)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.SetBounds(170, 1730, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox7)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.SetBounds(330, 1730, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox8)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.SetBounds(490, 1730, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.SetBounds(10, 1758, 640, 200)
        Me.pnlFields.Controls.Add(Me.GroupBox1)
        Me.Label1.Name = "Label1"
        Me.Label1.SetBounds(10, 1966, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label1)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(170, 1966, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label2)
        Me.Label3.Name = "Label3"
        Me.Label3.SetBounds(330, 1966, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label3)
        Me.Label4.Name = "Label4"
        Me.Label4.SetBounds(490, 1966, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        Me.Label5.SetBounds(10, 1994, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label5)
        Me.Label6.Name = "Label6"
        Me.Label6.SetBounds(170, 1994, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label6)
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(330, 1994, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label7)
        Me.Label8.Name = "Label8"
        Me.Label8.SetBounds(490, 1994, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label8)
        Me.Label9.Name = "Label9"
        Me.Label9.SetBounds(10, 2022, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label9)
        Me.Label10.Name = "Label10"
        Me.Label10.SetBounds(170, 2022, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label10)
        Me.Label12.Name = "Label12"
        Me.Label12.SetBounds(330, 2022, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label12)
        Me.Label13.Name = "Label13"
        Me.Label13.SetBounds(490, 2022, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label13)
        Me.Label14.Name = "Label14"
        Me.Label14.SetBounds(10, 2050, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        Me.Label15.SetBounds(170, 2050, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label15)
        Me.Label16.Name = "Label16"
        Me.Label16.SetBounds(330, 2050, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label16)
        Me.Label18.Name = "Label18"
        Me.Label18.SetBounds(490, 2050, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        Me.Label19.SetBounds(10, 2078, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(170, 2078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(330, 2078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox2)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(490, 2078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(10, 2106, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox5)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.pnlButtons)
        Me.CancelButton = Me.ActCancel
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "PR_ATFEntriesNew"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pnlFields As Panel
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
