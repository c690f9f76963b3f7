Partial Class NV_NUCS_4072
    ' Layout of the form: its code names these controls but no layout creates them, so each is
    ' laid out in a plain grid, in name order, with the command buttons along the bottom.

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.C1FlexGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox3 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.TextBox5 = New TextBox()
        Me.TextBox6 = New TextBox()
        Me.TextBox7 = New TextBox()
        Me.TextBox9 = New TextBox()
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
        Me.pnlFields = New Panel()
        Me.pnlButtons = New FlowLayoutPanel()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.SuspendLayout()
        Me.pnlFields.Dock = DockStyle.Fill
        Me.pnlFields.AutoScroll = True
        Me.C1FlexGrid.Name = "C1FlexGrid"
        Me.C1FlexGrid.SetBounds(10, 10, 640, 200)
        Me.pnlFields.Controls.Add(Me.C1FlexGrid)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(10, 218, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(170, 218, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(330, 218, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(490, 218, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(10, 246, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox5)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.SetBounds(170, 246, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.SetBounds(330, 246, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox7)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.SetBounds(490, 246, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox9)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.SetBounds(10, 274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.SetBounds(170, 274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox12)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.SetBounds(330, 274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox13)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.SetBounds(490, 274, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox14)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.SetBounds(10, 302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox15)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.SetBounds(170, 302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox16)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.SetBounds(330, 302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox17)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.SetBounds(490, 302, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox18)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.SetBounds(10, 330, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox19)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.SetBounds(170, 330, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox20)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.SetBounds(330, 330, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.SetBounds(490, 330, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.SetBounds(10, 358, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox23)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.SetBounds(170, 358, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox24)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.SetBounds(330, 358, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.SetBounds(490, 358, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox26)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.SetBounds(10, 386, 150, 22)
        Me.pnlFields.Controls.Add(Me.TextBox27)
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.FlowDirection = FlowDirection.RightToLeft
        Me.pnlButtons.Height = 40
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Text = "Exit"
        Me.ActCancel.DialogResult = DialogResult.Cancel
        Me.ActCancel.Size = New Size(90, 28)
        Me.pnlButtons.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.pnlFields)
        Me.Controls.Add(Me.pnlButtons)
        Me.ClientSize = New Size(700, 560)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Text = "NV_NUCS_4072"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents C1FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents pnlFields As Panel
    Private WithEvents pnlButtons As FlowLayoutPanel
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
End Class
