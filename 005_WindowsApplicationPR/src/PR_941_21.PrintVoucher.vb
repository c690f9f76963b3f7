' Renders a payment-voucher page into C1PdfDocument1. It adds a new page, stretches the year's
' voucher form image over the whole page rectangle, then overlays text-box values and a quarter
' mark at fixed page coordinates. The fonts, string format and image are handed to
' m_PrintResources instead of being disposed here.
Partial Friend Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_Voucher()

        Dim mfont As New Font(mg_A30Font, 11)
        Dim mfont_Small As New Font(mg_A30Font, 8)

        Dim rect As RectangleF
        Dim m_StringFormat As StringFormat

        Dim m_W As Integer = 0
        Dim m_H As Integer = 0

        rect = C1PdfDocument1.PageRectangle
        m_StringFormat = New StringFormat()
        Dim PrintImage As Image = Nothing
        Try


            C1PdfDocument1.NewPage()
            Dim bounds As Rectangle = C1PictureBox4.Bounds
            Dim p As Point = bounds.Location
            ' A negative Y for the picture box means Panel4 is scrolled down, so its scroll
            ' position is reset to the top.
            If p.Y < 0 Then Panel4.AutoScrollPosition = New Point(0, 0)
            Select Case g_Year
                Case 2021
                    PrintImage = My.Resources.f941_v_21
            End Select
            C1PdfDocument1.DrawImage(PrintImage, C1PdfDocument1.PageRectangle)
            m_StringFormat.LineAlignment = StringAlignment.Center
            m_StringFormat.Alignment = StringAlignment.Near

            ' m_W and m_H stay zero, so every offset is an absolute page coordinate. Centered line
            ' alignment places text mid-height in the 25-high box, so Y=605 spans 605 to 630.
            rect = New RectangleF(m_W, m_H, 250, 25)
            rect.Y = m_H + 605
            rect.X = m_W + 80
            C1PdfDocument1.DrawString(TextBox160.Text, mfont, Brushes.Black, rect, m_StringFormat)
            ' The quarter boxes form a two-by-two grid: quarters 1 and 2 sit at X=53, quarters 3
            ' and 4 at X=140, with odd quarters at Y=644 and even ones at 674. Any other value
            ' draws no mark.
            Select Case g_Quarter
                Case 1
                    rect.Y = m_H + 644
                    rect.X = m_W + 53
                    C1PdfDocument1.DrawString("X", mfont, Brushes.Black, rect, m_StringFormat)
                Case 2
                    rect.Y = m_H + 674
                    rect.X = m_W + 53
                    C1PdfDocument1.DrawString("X", mfont, Brushes.Black, rect, m_StringFormat)
                Case 3
                    rect.Y = m_H + 644
                    rect.X = m_W + 140
                    C1PdfDocument1.DrawString("X", mfont, Brushes.Black, rect, m_StringFormat)
                Case 4
                    rect.Y = m_H + 674
                    rect.X = m_W + 140
                    C1PdfDocument1.DrawString("X", mfont, Brushes.Black, rect, m_StringFormat)
            End Select
            ' These four lines reuse the 250-wide, near-aligned box at X=230 and step down the
            ' page.
            rect.Y = m_H + 635
            rect.X = m_W + 230
            C1PdfDocument1.DrawString(TextBox159.Text, mfont, Brushes.Black, rect, m_StringFormat)

            rect.Y = m_H + 652
            C1PdfDocument1.DrawString(TextBox158.Text, mfont, Brushes.Black, rect, m_StringFormat)

            rect.Y = m_H + 666
            C1PdfDocument1.DrawString(TextBox157.Text, mfont, Brushes.Black, rect, m_StringFormat)

            rect.Y = m_H + 680
            C1PdfDocument1.DrawString(TextBox156.Text & "-" & TextBox155.Text & "-" & TextBox154.Text, mfont, Brushes.Black, rect, m_StringFormat)

            ' The narrower 110-wide box with far alignment right-justifies the amount, so its
            ' right edge ends at X=560.
            rect = New RectangleF(m_W, m_H, 110, 25)
            m_StringFormat.Alignment = StringAlignment.Far
            rect.Y = m_H + 605
            rect.X = m_W + 450
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), mfont, Brushes.Black, rect, m_StringFormat)

        Finally
            ' Resources are registered in Finally, so this happens whether or not drawing throws.
            m_PrintResources.AddRange(New IDisposable() {PrintImage, mfont, mfont_Small, m_StringFormat})
        End Try
    End Sub
End Class
