Partial Class PR_941_24

    ' The part of the layout that places the Schedule B day boxes (TextBox53 to TextBox99) on the
    ' third page in rows of eight, its page image, and the fourth page (the payment voucher) with
    ' its boxes and image.
    Private Sub InitializeComponentPart4()
        For n As Integer = 53 To 99
            Dim box As TextBox = DirectCast(Me.Panel3.Controls("TextBox" & n.ToString), TextBox)
            If box Is Nothing Then Continue For
            box.Size = New Size(90, 21)
            box.Location = New Point(60 + ((n - 53) Mod 8) * 96, 120 + ((n - 53) \ 8) * 26)
            box.BringToFront()
        Next
        Me.C1PictureBox3.BackgroundImage = My.Resources.Resources.f941_sb_24
        Me.C1PictureBox3.BackgroundImageLayout = ImageLayout.None
        Me.C1PictureBox3.Dock = DockStyle.Fill
        Me.C1PictureBox3.Name = "C1PictureBox3"
        Me.C1PictureBox3.SendToBack()

        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "941-V"
        Me.Panel4.AutoScroll = True
        Me.Panel4.Dock = DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        Dim voucherBoxes() As Control = {TextBox153, TextBox154, TextBox155, TextBox156, TextBox157, TextBox158, TextBox159, TextBox160,
                                         RadioButton5, RadioButton6, RadioButton7, RadioButton8}
        For i As Integer = 0 To voucherBoxes.Length - 1
            voucherBoxes(i).Location = New Point(60 + (i Mod 4) * 200, 60 + (i \ 4) * 30)
            voucherBoxes(i).Size = New Size(180, 21)
            Me.Panel4.Controls.Add(voucherBoxes(i))
        Next
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources.f941_v_24
        Me.C1PictureBox4.BackgroundImageLayout = ImageLayout.None
        Me.C1PictureBox4.Dock = DockStyle.Fill
        Me.Panel4.Controls.Add(Me.C1PictureBox4)
    End Sub

    ' The second page of the return: its page image, then every filled box and ticked option of the
    ' second tab drawn where it stands on the screen, with the scale of the first page.
    Private Sub PrintPage_2()
        Dim font As New Font("Arial", 11)
        Dim X As Decimal = 725 / 1000
        Dim Y As Decimal = 713 / 1000
        Dim F As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Near}
        Panel2.AutoScrollPosition = New Point(0, 0)
        C1PdfDocument1.NewPage()
        Dim pic As Image = If(g_Year > 2024, My.Resources.f941_2_25, My.Resources.f941_2_24)
        m_PrintResources.AddRange(New IDisposable() {pic, font, F})
        C1PdfDocument1.DrawImage(pic, C1PdfDocument1.PageRectangle)
        For Each ctl As Control In Panel2.Controls
            Dim text As String = Nothing
            If TypeOf ctl Is TextBox Then
                text = ctl.Text
            ElseIf TypeOf ctl Is CheckBox AndAlso DirectCast(ctl, CheckBox).Checked Then
                text = "X"
            ElseIf TypeOf ctl Is RadioButton AndAlso DirectCast(ctl, RadioButton).Checked Then
                text = "X"
            End If
            If String.IsNullOrEmpty(text) Then Continue For
            C1PdfDocument1.DrawString(text, font, Brushes.Black, New RectangleF(ctl.Location.X * X, ctl.Location.Y * Y, 250, 25), F)
        Next
    End Sub
End Class
