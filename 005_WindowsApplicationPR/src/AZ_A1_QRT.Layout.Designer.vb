Partial Class AZ_A1_QRT
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        Me.CheckBox1 = New CheckBox()
        Me.CheckBox2 = New CheckBox()
        Me.CheckBox3 = New CheckBox()
        Me.CheckBox4 = New CheckBox()
        Me.CheckBox7 = New CheckBox()
        Me.CheckBox8 = New CheckBox()
        Me.CheckBox9 = New CheckBox()
        Me.CheckBox10 = New CheckBox()
        Me.CheckBox11 = New CheckBox()
        Me.CheckBox12 = New CheckBox()
        Me.ComboBox1 = New ComboBox()
        Me.TabControl1 = New TabControl()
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
        Me.TextBox67 = New TextBox()
        Me.TextBox68 = New TextBox()
        Me.TextBox69 = New TextBox()
        Me.TextBox70 = New TextBox()
        Me.TextBox71 = New TextBox()
        Me.TextBox72 = New TextBox()
        Me.TextBox73 = New TextBox()
        Me.TextBox74 = New TextBox()
        Me.TextBox75 = New TextBox()
        Me.TextBox76 = New TextBox()
        Me.TextBox77 = New TextBox()
        Me.TextBox78 = New TextBox()
        Me.TextBox79 = New TextBox()
        Me.TextBox80 = New TextBox()
        Me.TextBox81 = New TextBox()
        Me.TextBox82 = New TextBox()
        Me.TextBox83 = New TextBox()
        Me.TextBox84 = New TextBox()
        Me.TextBox85 = New TextBox()
        Me.TextBox86 = New TextBox()
        Me.TextBox87 = New TextBox()
        Me.TextBox88 = New TextBox()
        Me.TextBox89 = New TextBox()
        Me.TextBox90 = New TextBox()
        Me.TextBox91 = New TextBox()
        Me.TextBox92 = New TextBox()
        Me.TextBox93 = New TextBox()
        Me.TextBox94 = New TextBox()
        Me.TextBox95 = New TextBox()
        Me.TextBox96 = New TextBox()
        Me.TextBox97 = New TextBox()
        Me.TextBox98 = New TextBox()
        Me.TextBox99 = New TextBox()
        Me.TextBox100 = New TextBox()
        Me.TextBox101 = New TextBox()
        Me.TextBox102 = New TextBox()
        Me.TextBox103 = New TextBox()
        Me.TextBox104 = New TextBox()
        Me.TextBox105 = New TextBox()
        Me.TextBox106 = New TextBox()
        Me.TextBox107 = New TextBox()
        Me.TextBox108 = New TextBox()
        Me.TextBox109 = New TextBox()
        Me.TextBox110 = New TextBox()
        Me.TextBox111 = New TextBox()
        Me.TextBox112 = New TextBox()
        Me.TextBox113 = New TextBox()
        Me.TextBox114 = New TextBox()
        Me.TextBox115 = New TextBox()
        Me.TextBox116 = New TextBox()
        Me.TextBox117 = New TextBox()
        Me.TextBox118 = New TextBox()
        Me.TextBox119 = New TextBox()
        Me.TextBox120 = New TextBox()
        Me.TextBox121 = New TextBox()
        Me.TextBox122 = New TextBox()
        Me.TextBox123 = New TextBox()
        Me.TextBox124 = New TextBox()
        Me.TextBox125 = New TextBox()
        Me.TextBox126 = New TextBox()
        Me.TextBox127 = New TextBox()
        Me.TextBox128 = New TextBox()
        Me.TextBox129 = New TextBox()
        Me.TextBox130 = New TextBox()
        Me.TextBox131 = New TextBox()
        Me.TabPage1 = New TabPage()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.SuspendLayout()
        Me.TabControl1.Dock = DockStyle.Fill
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Text = "Print"
        Me.ActPrint.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActPrint)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.SetBounds(10, 10, 320, 240)
        Me.TabPage1.Controls.Add(Me.C1PictureBox1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(10, 258, 150, 22)
        Me.CheckBox1.Text = "CheckBox1"
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.SetBounds(170, 258, 150, 22)
        Me.CheckBox2.Text = "CheckBox2"
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.SetBounds(330, 258, 150, 22)
        Me.CheckBox3.Text = "CheckBox3"
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.SetBounds(490, 258, 150, 22)
        Me.CheckBox4.Text = "CheckBox4"
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.SetBounds(10, 286, 150, 22)
        Me.CheckBox7.Text = "CheckBox7"
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.SetBounds(170, 286, 150, 22)
        Me.CheckBox8.Text = "CheckBox8"
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.SetBounds(330, 286, 150, 22)
        Me.CheckBox9.Text = "CheckBox9"
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.SetBounds(490, 286, 150, 22)
        Me.CheckBox10.Text = "CheckBox10"
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.SetBounds(10, 314, 150, 22)
        Me.CheckBox11.Text = "CheckBox11"
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.SetBounds(170, 314, 150, 22)
        Me.CheckBox12.Text = "CheckBox12"
        Me.TabPage1.Controls.Add(Me.CheckBox12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(330, 314, 150, 22)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(490, 314, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(10, 342, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(170, 342, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(330, 342, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(490, 342, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.SetBounds(10, 370, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(170, 370, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.SetBounds(330, 370, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(490, 370, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.SetBounds(10, 398, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(170, 398, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.SetBounds(330, 398, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(490, 398, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.SetBounds(10, 426, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.SetBounds(170, 426, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.SetBounds(330, 426, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.SetBounds(490, 426, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.SetBounds(10, 454, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.SetBounds(170, 454, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.SetBounds(330, 454, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox20)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.SetBounds(490, 454, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.SetBounds(10, 482, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.SetBounds(170, 482, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox23)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.SetBounds(330, 482, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox24)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.SetBounds(490, 482, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.SetBounds(10, 510, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox26)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.SetBounds(170, 510, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox27)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.SetBounds(330, 510, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox28)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.SetBounds(490, 510, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox29)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.SetBounds(10, 538, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox30)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.SetBounds(170, 538, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox31)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.SetBounds(330, 538, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox32)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.SetBounds(490, 538, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox33)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.SetBounds(10, 566, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox34)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.SetBounds(170, 566, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox35)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.SetBounds(330, 566, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox36)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.SetBounds(490, 566, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox37)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.SetBounds(10, 594, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox38)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.SetBounds(170, 594, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox39)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.SetBounds(330, 594, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox40)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.SetBounds(490, 594, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox41)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.SetBounds(10, 622, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox42)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.SetBounds(170, 622, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox43)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.SetBounds(330, 622, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox44)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.SetBounds(490, 622, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox45)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.SetBounds(10, 650, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox46)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.SetBounds(170, 650, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox47)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.SetBounds(330, 650, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox48)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.SetBounds(490, 650, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox49)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.SetBounds(10, 678, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox50)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.SetBounds(170, 678, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox51)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.SetBounds(330, 678, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox52)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.SetBounds(490, 678, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox53)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.SetBounds(10, 706, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox54)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.SetBounds(170, 706, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox55)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.SetBounds(330, 706, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox56)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.SetBounds(490, 706, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox57)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.SetBounds(10, 734, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox58)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.SetBounds(170, 734, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox59)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.SetBounds(330, 734, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox60)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.SetBounds(490, 734, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox61)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.SetBounds(10, 762, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox62)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.SetBounds(170, 762, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox63)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.SetBounds(330, 762, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox64)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.SetBounds(490, 762, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox65)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.SetBounds(10, 790, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox66)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.SetBounds(170, 790, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox67)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.SetBounds(330, 790, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox68)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.SetBounds(490, 790, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox69)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.SetBounds(10, 818, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox70)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.SetBounds(170, 818, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox71)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.SetBounds(330, 818, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox72)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.SetBounds(490, 818, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox73)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.SetBounds(10, 846, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox74)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.SetBounds(170, 846, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox75)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.SetBounds(330, 846, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox76)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.SetBounds(490, 846, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox77)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.SetBounds(10, 874, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox78)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.SetBounds(170, 874, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox79)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.SetBounds(330, 874, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox80)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.SetBounds(490, 874, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox81)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.SetBounds(10, 902, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox82)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.SetBounds(170, 902, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox83)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.SetBounds(330, 902, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox84)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.SetBounds(490, 902, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox85)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.SetBounds(10, 930, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox86)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.SetBounds(170, 930, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox87)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.SetBounds(330, 930, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox88)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.SetBounds(490, 930, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox89)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.SetBounds(10, 958, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox90)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.SetBounds(170, 958, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox91)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.SetBounds(330, 958, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox92)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.SetBounds(490, 958, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox93)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.SetBounds(10, 986, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox94)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.SetBounds(170, 986, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox95)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.SetBounds(330, 986, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox96)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.SetBounds(490, 986, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox97)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.SetBounds(10, 1014, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox98)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.SetBounds(170, 1014, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox99)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.SetBounds(330, 1014, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox100)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.SetBounds(490, 1014, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox101)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.SetBounds(10, 1042, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox102)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.SetBounds(170, 1042, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox103)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.SetBounds(330, 1042, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox104)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.SetBounds(490, 1042, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox105)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.SetBounds(10, 1070, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox106)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.SetBounds(170, 1070, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox107)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.SetBounds(330, 1070, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox108)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.SetBounds(490, 1070, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox109)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.SetBounds(10, 1098, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox110)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.SetBounds(170, 1098, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox111)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.SetBounds(330, 1098, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox112)
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.SetBounds(490, 1098, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox113)
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.SetBounds(10, 1126, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox114)
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.SetBounds(170, 1126, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox115)
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.SetBounds(330, 1126, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox116)
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.SetBounds(490, 1126, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox117)
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.SetBounds(10, 1154, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox118)
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.SetBounds(170, 1154, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox119)
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.SetBounds(330, 1154, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox120)
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.SetBounds(490, 1154, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox121)
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.SetBounds(10, 1182, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox122)
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.SetBounds(170, 1182, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox123)
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.SetBounds(330, 1182, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox124)
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.SetBounds(490, 1182, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox125)
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.SetBounds(10, 1210, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox126)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.SetBounds(170, 1210, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox127)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.SetBounds(330, 1210, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox128)
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.SetBounds(490, 1210, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox129)
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.SetBounds(10, 1238, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox130)
        Me.TextBox131.Name = "TextBox131"
        Me.TextBox131.SetBounds(170, 1238, 150, 22)
        Me.TabPage1.Controls.Add(Me.TextBox131)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "AZ_A1_QRT"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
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
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents TextBox48 As TextBox
    Friend WithEvents TextBox49 As TextBox
    Friend WithEvents TextBox50 As TextBox
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents TextBox66 As TextBox
    Friend WithEvents TextBox67 As TextBox
    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents TextBox70 As TextBox
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents TextBox74 As TextBox
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents TextBox79 As TextBox
    Friend WithEvents TextBox80 As TextBox
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents TextBox82 As TextBox
    Friend WithEvents TextBox83 As TextBox
    Friend WithEvents TextBox84 As TextBox
    Friend WithEvents TextBox85 As TextBox
    Friend WithEvents TextBox86 As TextBox
    Friend WithEvents TextBox87 As TextBox
    Friend WithEvents TextBox88 As TextBox
    Friend WithEvents TextBox89 As TextBox
    Friend WithEvents TextBox90 As TextBox
    Friend WithEvents TextBox91 As TextBox
    Friend WithEvents TextBox92 As TextBox
    Friend WithEvents TextBox93 As TextBox
    Friend WithEvents TextBox94 As TextBox
    Friend WithEvents TextBox95 As TextBox
    Friend WithEvents TextBox96 As TextBox
    Friend WithEvents TextBox97 As TextBox
    Friend WithEvents TextBox98 As TextBox
    Friend WithEvents TextBox99 As TextBox
    Friend WithEvents TextBox100 As TextBox
    Friend WithEvents TextBox101 As TextBox
    Friend WithEvents TextBox102 As TextBox
    Friend WithEvents TextBox103 As TextBox
    Friend WithEvents TextBox104 As TextBox
    Friend WithEvents TextBox105 As TextBox
    Friend WithEvents TextBox106 As TextBox
    Friend WithEvents TextBox107 As TextBox
    Friend WithEvents TextBox108 As TextBox
    Friend WithEvents TextBox109 As TextBox
    Friend WithEvents TextBox110 As TextBox
    Friend WithEvents TextBox111 As TextBox
    Friend WithEvents TextBox112 As TextBox
    Friend WithEvents TextBox113 As TextBox
    Friend WithEvents TextBox114 As TextBox
    Friend WithEvents TextBox115 As TextBox
    Friend WithEvents TextBox116 As TextBox
    Friend WithEvents TextBox117 As TextBox
    Friend WithEvents TextBox118 As TextBox
    Friend WithEvents TextBox119 As TextBox
    Friend WithEvents TextBox120 As TextBox
    Friend WithEvents TextBox121 As TextBox
    Friend WithEvents TextBox122 As TextBox
    Friend WithEvents TextBox123 As TextBox
    Friend WithEvents TextBox124 As TextBox
    Friend WithEvents TextBox125 As TextBox
    Friend WithEvents TextBox126 As TextBox
    Friend WithEvents TextBox127 As TextBox
    Friend WithEvents TextBox128 As TextBox
    Friend WithEvents TextBox129 As TextBox
    Friend WithEvents TextBox130 As TextBox
    Friend WithEvents TextBox131 As TextBox
    Friend WithEvents TabPage1 As TabPage
    Private WithEvents pnlButtons As FlowLayoutPanel
End Class
