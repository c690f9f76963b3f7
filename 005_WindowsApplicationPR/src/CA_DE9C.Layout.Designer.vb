Partial Class CA_DE9C
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        Me.CheckBox1 = New CheckBox()
        Me.CheckBox2 = New CheckBox()
        Me.ComboBox1 = New ComboBox()
        Me.SplitContainer1 = New SplitContainer()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox3 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.TextBox5 = New TextBox()
        Me.TextBox7 = New TextBox()
        Me.TextBox8 = New TextBox()
        Me.TextBox9 = New TextBox()
        Me.TextBox10 = New TextBox()
        Me.TextBox11 = New TextBox()
        Me.TextBox12 = New TextBox()
        Me.TextBox13 = New TextBox()
        Me.TextBox21 = New TextBox()
        Me.TextBox22 = New TextBox()
        Me.TextBox23 = New TextBox()
        Me.TextBox24 = New TextBox()
        Me.TextBox25 = New TextBox()
        Me.TextBox26 = New TextBox()
        Me.TextBox27 = New TextBox()
        Me.TextBox30 = New TextBox()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.SuspendLayout()
        Me.SplitContainer1.Dock = DockStyle.Fill
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.Size = New Size(90, 28)
        Me.ActCancel.DialogResult = DialogResult.Cancel
        Me.pnlButtons.Controls.Add(Me.ActCancel)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Text = "Print"
        Me.ActPrint.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActPrint)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.SetBounds(10, 10, 640, 200)
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1FlexGrid1)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.SetBounds(10, 218, 320, 240)
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1PictureBox1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(10, 466, 150, 22)
        Me.CheckBox1.Text = "CheckBox1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.SetBounds(170, 466, 150, 22)
        Me.CheckBox2.Text = "CheckBox2"
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(330, 466, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox1)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(490, 466, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(10, 494, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(170, 494, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(330, 494, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(490, 494, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(10, 522, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox7)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.SetBounds(170, 522, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox8)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(330, 522, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox9)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.SetBounds(490, 522, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox10)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(10, 550, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.SetBounds(170, 550, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(330, 550, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox13)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.SetBounds(490, 550, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.SetBounds(10, 578, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.SetBounds(170, 578, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox23)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.SetBounds(330, 578, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox24)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.SetBounds(490, 578, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.SetBounds(10, 606, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox26)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.SetBounds(170, 606, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox27)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.SetBounds(330, 606, 150, 22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox30)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlButtons)
        Me.CancelButton = Me.ActCancel
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "CA_DE9C"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
