Partial Class PR_Employee_Template
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid7 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid8 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CheckBox1 = New CheckBox()
        Me.CheckBox2 = New CheckBox()
        Me.CheckBox3 = New CheckBox()
        Me.CheckBox4 = New CheckBox()
        Me.CheckBox5 = New CheckBox()
        Me.CheckBox6 = New CheckBox()
        Me.CheckBox7 = New CheckBox()
        Me.CheckBox8 = New CheckBox()
        Me.CheckBox9 = New CheckBox()
        Me.CheckBox10 = New CheckBox()
        Me.CheckBox11 = New CheckBox()
        Me.CheckBox12 = New CheckBox()
        Me.CheckBox13 = New CheckBox()
        Me.CheckBox14 = New CheckBox()
        Me.CheckBox15 = New CheckBox()
        Me.CheckBox22 = New CheckBox()
        Me.ComboBox1 = New ComboBox()
        Me.ComboBox2 = New ComboBox()
        Me.ComboBox3 = New ComboBox()
        Me.ComboBox4 = New ComboBox()
        Me.ComboBox9 = New ComboBox()
        Me.ComboBox10 = New ComboBox()
        Me.ComboBox11 = New ComboBox()
        Me.ComboBox15 = New ComboBox()
        Me.ComboBox16 = New ComboBox()
        Me.cmbBoxNumber = New ComboBox()
        Me.Label11 = New Label()
        Me.Label12 = New Label()
        Me.Label22 = New Label()
        Me.Label35 = New Label()
        Me.Label38 = New Label()
        Me.Label39 = New Label()
        Me.Label40 = New Label()
        Me.MaskedTextBox2 = New MaskedTextBox()
        Me.RadioButton1 = New RadioButton()
        Me.RadioButton2 = New RadioButton()
        Me.TextBox7 = New TextBox()
        Me.TextBox9 = New TextBox()
        Me.TextBox11 = New TextBox()
        Me.TextBox13 = New TextBox()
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
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.SetBounds(10, 10, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid1)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.SetBounds(10, 218, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid2)
        Me.C1FlexGrid4.Name = "C1FlexGrid4"
        Me.C1FlexGrid4.SetBounds(10, 426, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid4)
        Me.C1FlexGrid7.Name = "C1FlexGrid7"
        Me.C1FlexGrid7.SetBounds(10, 634, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid7)
        Me.C1FlexGrid8.Name = "C1FlexGrid8"
        Me.C1FlexGrid8.SetBounds(10, 842, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(10, 1050, 150, 22)
        Me.CheckBox1.Text = "CheckBox1"
        Me.pnlFields.Controls.Add(Me.CheckBox1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.SetBounds(170, 1050, 150, 22)
        Me.CheckBox2.Text = "CheckBox2"
        Me.pnlFields.Controls.Add(Me.CheckBox2)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.SetBounds(330, 1050, 150, 22)
        Me.CheckBox3.Text = "CheckBox3"
        Me.pnlFields.Controls.Add(Me.CheckBox3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.SetBounds(490, 1050, 150, 22)
        Me.CheckBox4.Text = "CheckBox4"
        Me.pnlFields.Controls.Add(Me.CheckBox4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.SetBounds(10, 1078, 150, 22)
        Me.CheckBox5.Text = "CheckBox5"
        Me.pnlFields.Controls.Add(Me.CheckBox5)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.SetBounds(170, 1078, 150, 22)
        Me.CheckBox6.Text = "CheckBox6"
        Me.pnlFields.Controls.Add(Me.CheckBox6)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.SetBounds(330, 1078, 150, 22)
        Me.CheckBox7.Text = "CheckBox7"
        Me.pnlFields.Controls.Add(Me.CheckBox7)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.SetBounds(490, 1078, 150, 22)
        Me.CheckBox8.Text = "CheckBox8"
        Me.pnlFields.Controls.Add(Me.CheckBox8)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.SetBounds(10, 1106, 150, 22)
        Me.CheckBox9.Text = "CheckBox9"
        Me.pnlFields.Controls.Add(Me.CheckBox9)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.SetBounds(170, 1106, 150, 22)
        Me.CheckBox10.Text = "CheckBox10"
        Me.pnlFields.Controls.Add(Me.CheckBox10)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.SetBounds(330, 1106, 150, 22)
        Me.CheckBox11.Text = "CheckBox11"
        Me.pnlFields.Controls.Add(Me.CheckBox11)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.SetBounds(490, 1106, 150, 22)
        Me.CheckBox12.Text = "CheckBox12"
        Me.pnlFields.Controls.Add(Me.CheckBox12)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.SetBounds(10, 1134, 150, 22)
        Me.CheckBox13.Text = "CheckBox13"
        Me.pnlFields.Controls.Add(Me.CheckBox13)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.SetBounds(170, 1134, 150, 22)
        Me.CheckBox14.Text = "CheckBox14"
        Me.pnlFields.Controls.Add(Me.CheckBox14)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.SetBounds(330, 1134, 150, 22)
        Me.CheckBox15.Text = "CheckBox15"
        Me.pnlFields.Controls.Add(Me.CheckBox15)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.SetBounds(490, 1134, 150, 22)
        Me.CheckBox22.Text = "CheckBox22"
        Me.pnlFields.Controls.Add(Me.CheckBox22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(10, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox1)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.SetBounds(170, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox2)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.SetBounds(330, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox3)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.SetBounds(490, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox4)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.SetBounds(10, 1190, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox9)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.SetBounds(170, 1190, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox10)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.SetBounds(330, 1190, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox11)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.SetBounds(490, 1190, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox15)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.SetBounds(10, 1218, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox16)
        Me.Label11.Name = "Label11"
        Me.Label11.SetBounds(170, 1218, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label11)
        Me.Label12.Name = "Label12"
        Me.Label12.SetBounds(330, 1218, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label12)
        Me.Label22.Name = "Label22"
        Me.Label22.SetBounds(490, 1218, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label22)
        Me.Label35.Name = "Label35"
        Me.Label35.SetBounds(10, 1246, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label35)
        Me.Label38.Name = "Label38"
        Me.Label38.SetBounds(170, 1246, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label38)
        Me.Label39.Name = "Label39"
        Me.Label39.SetBounds(330, 1246, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label39)
        Me.Label40.Name = "Label40"
        Me.Label40.SetBounds(490, 1246, 150, 22)
        Me.pnlFields.Controls.Add(Me.Label40)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.SetBounds(10, 1274, 150, 22)
        Me.RadioButton1.Text = "RadioButton1"
        Me.pnlFields.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.SetBounds(170, 1274, 150, 22)
        Me.RadioButton2.Text = "RadioButton2"
        Me.pnlFields.Controls.Add(Me.RadioButton2)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(330, 1274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox7)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(490, 1274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox9)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(10, 1302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox11)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(170, 1302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox13)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.SetBounds(330, 1302, 150, 22)
        Me.pnlFields.Controls.Add(Me.cmbBoxNumber)
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.SetBounds(490, 1302, 150, 22)
        Me.pnlFields.Controls.Add(Me.MaskedTextBox2)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SetBounds(10, 1330, 640, 22)
        Me.pnlFields.Controls.Add(Me.C1DockingTab1)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.pnlButtons)
        Me.CancelButton = Me.ActCancel
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "PR_Employee_Template"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pnlFields As Panel
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
