Partial Class NY_NYS_45_19
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.C1FlexGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        Me.C1PictureBox2 = New C1.Win.C1Input.C1PictureBox()
        Me.CheckBox1 = New CheckBox()
        Me.CheckBox2 = New CheckBox()
        Me.CheckBox3 = New CheckBox()
        Me.CheckBox4 = New CheckBox()
        Me.CheckBox5 = New CheckBox()
        Me.CheckBox6 = New CheckBox()
        Me.CheckBox7 = New CheckBox()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox3 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.TextBox5 = New TextBox()
        Me.TextBox6 = New TextBox()
        Me.TextBox7 = New TextBox()
        Me.TextBox8 = New TextBox()
        Me.TextBox9 = New TextBox()
        Me.TextBox10 = New TextBox()
        Me.TextBox11 = New TextBox()
        Me.TextBox12 = New TextBox()
        Me.TextBox13 = New TextBox()
        Me.TextBox14 = New TextBox()
        Me.TextBox15 = New TextBox()
        Me.TextBox16 = New TextBox()
        Me.TextBox17 = New TextBox()
        Me.TextBox18 = New TextBox()
        Me.TextBox19 = New TextBox()
        Me.TextBox20 = New TextBox()
        Me.TextBox21 = New TextBox()
        Me.TextBox22 = New TextBox()
        Me.TextBox23 = New TextBox()
        Me.TextBox24 = New TextBox()
        Me.TextBox25 = New TextBox()
        Me.TextBox26 = New TextBox()
        Me.TextBox27 = New TextBox()
        Me.TextBox28 = New TextBox()
        Me.TextBox29 = New TextBox()
        Me.TextBox30 = New TextBox()
        Me.TextBox31 = New TextBox()
        Me.TextBox32 = New TextBox()
        Me.TextBox33 = New TextBox()
        Me.TextBox34 = New TextBox()
        Me.TextBox35 = New TextBox()
        Me.TextBox36 = New TextBox()
        Me.TextBox37 = New TextBox()
        Me.TextBox38 = New TextBox()
        Me.TextBox39 = New TextBox()
        Me.TextBox40 = New TextBox()
        Me.TextBox41 = New TextBox()
        Me.TextBox42 = New TextBox()
        Me.TextBox43 = New TextBox()
        Me.TextBox44 = New TextBox()
        Me.TextBox45 = New TextBox()
        Me.TextBox46 = New TextBox()
        Me.TextBox47 = New TextBox()
        Me.TextBox48 = New TextBox()
        Me.TextBox49 = New TextBox()
        Me.TextBox50 = New TextBox()
        Me.TextBox51 = New TextBox()
        Me.TextBox52 = New TextBox()
        Me.TextBox53 = New TextBox()
        Me.TextBox54 = New TextBox()
        Me.TextBox55 = New TextBox()
        Me.TextBox56 = New TextBox()
        Me.TextBox57 = New TextBox()
        Me.TextBox58 = New TextBox()
        Me.TextBox59 = New TextBox()
        Me.TextBox60 = New TextBox()
        Me.TextBox61 = New TextBox()
        Me.TextBox62 = New TextBox()
        Me.pnlFields = New Panel()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.SuspendLayout()
        Me.pnlFields.Dock = DockStyle.Fill
        Me.pnlFields.AutoScroll = True
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Text = "Print"
        Me.ActPrint.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActPrint)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Text = "Exit"
        Me.ActCancel.DialogResult = DialogResult.Cancel
        Me.ActCancel.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActCancel)
        Me.C1FlexGrid.Name = "C1FlexGrid"
        Me.C1FlexGrid.SetBounds(10, 10, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.SetBounds(10, 218, 320, 240)
        Me.pnlFields.Controls.Add(Me.C1PictureBox1)
        Me.C1PictureBox2.Name = "C1PictureBox2"
        Me.C1PictureBox2.SetBounds(10, 466, 320, 240)
        Me.pnlFields.Controls.Add(Me.C1PictureBox2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(10, 714, 150, 22)
        Me.CheckBox1.Text = "CheckBox1"
        Me.pnlFields.Controls.Add(Me.CheckBox1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.SetBounds(170, 714, 150, 22)
        Me.CheckBox2.Text = "CheckBox2"
        Me.pnlFields.Controls.Add(Me.CheckBox2)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.SetBounds(330, 714, 150, 22)
        Me.CheckBox3.Text = "CheckBox3"
        Me.pnlFields.Controls.Add(Me.CheckBox3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.SetBounds(490, 714, 150, 22)
        Me.CheckBox4.Text = "CheckBox4"
        Me.pnlFields.Controls.Add(Me.CheckBox4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.SetBounds(10, 742, 150, 22)
        Me.CheckBox5.Text = "CheckBox5"
        Me.pnlFields.Controls.Add(Me.CheckBox5)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.SetBounds(170, 742, 150, 22)
        Me.CheckBox6.Text = "CheckBox6"
        Me.pnlFields.Controls.Add(Me.CheckBox6)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.SetBounds(330, 742, 150, 22)
        Me.CheckBox7.Text = "CheckBox7"
        Me.pnlFields.Controls.Add(Me.CheckBox7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(490, 742, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(10, 770, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(170, 770, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(330, 770, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(490, 770, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.SetBounds(10, 798, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(170, 798, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox7)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.SetBounds(330, 798, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox8)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(490, 798, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox9)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.SetBounds(10, 826, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox10)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(170, 826, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.SetBounds(330, 826, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(490, 826, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox13)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.SetBounds(10, 854, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox14)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.SetBounds(170, 854, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox15)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.SetBounds(330, 854, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox16)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.SetBounds(490, 854, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox17)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.SetBounds(10, 882, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox18)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.SetBounds(170, 882, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox19)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.SetBounds(330, 882, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox20)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.SetBounds(490, 882, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.SetBounds(10, 910, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.SetBounds(170, 910, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox23)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.SetBounds(330, 910, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox24)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.SetBounds(490, 910, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.SetBounds(10, 938, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox26)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.SetBounds(170, 938, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox27)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.SetBounds(330, 938, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox28)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.SetBounds(490, 938, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox29)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.SetBounds(10, 966, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox30)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.SetBounds(170, 966, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox31)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.SetBounds(330, 966, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox32)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.SetBounds(490, 966, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox33)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.SetBounds(10, 994, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox34)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.SetBounds(170, 994, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox35)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.SetBounds(330, 994, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox36)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.SetBounds(490, 994, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox37)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.SetBounds(10, 1022, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox38)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.SetBounds(170, 1022, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox39)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.SetBounds(330, 1022, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox40)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.SetBounds(490, 1022, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox41)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.SetBounds(10, 1050, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox42)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.SetBounds(170, 1050, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox43)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.SetBounds(330, 1050, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox44)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.SetBounds(490, 1050, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox45)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.SetBounds(10, 1078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox46)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.SetBounds(170, 1078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox47)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.SetBounds(330, 1078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox48)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.SetBounds(490, 1078, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox49)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.SetBounds(10, 1106, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox50)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.SetBounds(170, 1106, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox51)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.SetBounds(330, 1106, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox52)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.SetBounds(490, 1106, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox53)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.SetBounds(10, 1134, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox54)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.SetBounds(170, 1134, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox55)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.SetBounds(330, 1134, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox56)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.SetBounds(490, 1134, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox57)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.SetBounds(10, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox58)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.SetBounds(170, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox59)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.SetBounds(330, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox60)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.SetBounds(490, 1162, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox61)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.SetBounds(10, 1190, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox62)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "NY_NYS_45_19"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents pnlFields As Panel
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
