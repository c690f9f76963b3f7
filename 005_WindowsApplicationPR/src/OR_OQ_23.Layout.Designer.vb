Partial Class OR_OQ_23
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        Me.C1PictureBox2 = New C1.Win.C1Input.C1PictureBox()
        Me.ComboBox1 = New ComboBox()
        Me.Panel1 = New Panel()
        Me.Panel2 = New Panel()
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
        Me.TextBox63 = New TextBox()
        Me.TextBox64 = New TextBox()
        Me.TextBox65 = New TextBox()
        Me.TextBox66 = New TextBox()
        Me.pnlFields = New Panel()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.SuspendLayout()
        Me.pnlFields.Dock = DockStyle.Fill
        Me.pnlFields.AutoScroll = True
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Text = "Print"
        Me.ActPrint.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActPrint)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.SetBounds(10, 10, 320, 240)
        Me.pnlFields.Controls.Add(Me.C1PictureBox1)
        Me.C1PictureBox2.Name = "C1PictureBox2"
        Me.C1PictureBox2.SetBounds(10, 258, 320, 240)
        Me.pnlFields.Controls.Add(Me.C1PictureBox2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(10, 506, 150, 22)
        Me.pnlFields.Controls.Add(Me.ComboBox1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.SetBounds(10, 534, 640, 200)
        Me.pnlFields.Controls.Add(Me.Panel1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.SetBounds(10, 742, 640, 200)
        Me.pnlFields.Controls.Add(Me.Panel2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(10, 950, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(170, 950, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(330, 950, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(490, 950, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(10, 978, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.SetBounds(170, 978, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(330, 978, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox7)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.SetBounds(490, 978, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox8)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(10, 1006, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox9)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.SetBounds(170, 1006, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox10)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(330, 1006, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.SetBounds(490, 1006, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(10, 1034, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox13)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.SetBounds(170, 1034, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox14)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.SetBounds(330, 1034, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox15)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.SetBounds(490, 1034, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox16)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.SetBounds(10, 1062, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox17)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.SetBounds(170, 1062, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox18)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.SetBounds(330, 1062, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox19)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.SetBounds(490, 1062, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox20)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.SetBounds(10, 1090, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.SetBounds(170, 1090, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.SetBounds(330, 1090, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox23)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.SetBounds(490, 1090, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox24)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.SetBounds(10, 1118, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.SetBounds(170, 1118, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox26)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.SetBounds(330, 1118, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox27)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.SetBounds(490, 1118, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox28)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.SetBounds(10, 1146, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox29)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.SetBounds(170, 1146, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox30)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.SetBounds(330, 1146, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox31)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.SetBounds(490, 1146, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox32)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.SetBounds(10, 1174, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox33)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.SetBounds(170, 1174, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox34)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.SetBounds(330, 1174, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox35)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.SetBounds(490, 1174, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox36)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.SetBounds(10, 1202, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox37)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.SetBounds(170, 1202, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox38)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.SetBounds(330, 1202, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox39)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.SetBounds(490, 1202, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox40)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.SetBounds(10, 1230, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox41)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.SetBounds(170, 1230, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox42)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.SetBounds(330, 1230, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox43)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.SetBounds(490, 1230, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox44)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.SetBounds(10, 1258, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox45)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.SetBounds(170, 1258, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox46)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.SetBounds(330, 1258, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox47)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.SetBounds(490, 1258, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox48)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.SetBounds(10, 1286, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox49)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.SetBounds(170, 1286, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox50)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.SetBounds(330, 1286, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox51)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.SetBounds(490, 1286, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox52)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.SetBounds(10, 1314, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox53)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.SetBounds(170, 1314, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox54)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.SetBounds(330, 1314, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox55)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.SetBounds(490, 1314, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox56)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.SetBounds(10, 1342, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox57)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.SetBounds(170, 1342, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox58)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.SetBounds(330, 1342, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox59)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.SetBounds(490, 1342, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox60)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.SetBounds(10, 1370, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox61)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.SetBounds(170, 1370, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox62)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.SetBounds(330, 1370, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox63)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.SetBounds(490, 1370, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox64)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.SetBounds(10, 1398, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox65)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.SetBounds(170, 1398, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox66)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "OR_OQ_23"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents pnlFields As Panel
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
