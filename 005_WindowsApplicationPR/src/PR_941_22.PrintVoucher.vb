' Builds one payment-voucher page in C1PdfDocument1. It adds a new page and picks a background
' form image from g_Year and g_Quarter. It stretches that image over the page, then writes the
' form's text box values over it at fixed coordinates, marks the quarter with an "x" and draws a
' right-aligned amount. The image and fonts are handed to m_PrintResources instead of being
' disposed here.
Imports C1.C1Pdf

Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Print"
    Private Sub PrintPage_Voucher()
        Dim F_Font_Normal As New Font("Arial", 11)
        Dim F_Font_Normal8 As New Font("Arial", 8)

        Dim rectF1 As RectangleF
        Dim h_Space As Integer = 0
        Dim v_Space As Integer = 0

        rectF1 = C1PdfDocument1.PageRectangle
        Dim _stringFormat As New StringFormat()
        Dim F_image As System.Drawing.Image = Nothing

        Try


            C1PdfDocument1.NewPage()
            Dim A = C1PictureBox4.Bounds

            ' A negative Y means the picture box has scrolled above the panel's visible area, so
            ' the panel is scrolled back to the top.
            If A.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)

            End If
            ' For 2022, quarter 1 uses one image and every other quarter uses the q2 image; any
            ' other year uses the f941_v_23 image.
            If g_Year = 2022 Then
                Select Case g_Quarter
                    Case 1
                        F_image = My.Resources.f941_v_22
                    Case Else
                        F_image = My.Resources.f941_v_22_q2

                End Select
            Else
                F_image = My.Resources.f941_v_23
            End If


            ' Because the image fills the whole page rectangle, every coordinate below is a
            ' position on this background.
            C1PdfDocument1.DrawImage(F_image, C1PdfDocument1.PageRectangle)


            '    '(1) Maximum
            '    '----------

            _stringFormat.LineAlignment = StringAlignment.Center
            _stringFormat.Alignment = StringAlignment.Near

            ' The 250-by-25 box is vertically centred and left-aligned; later fields move only its
            ' X and Y.
            rectF1 = New RectangleF(h_Space, v_Space, 250, 25)


            rectF1.Y = v_Space + 605
            rectF1.X = h_Space + 80

            C1PdfDocument1.DrawString(TextBox160.Text, F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

            '' TAB 
            Select Case g_Quarter
                ' Quarters 1 and 2 mark the left column at X 53, and quarters 3 and 4 mark X 140.
                ' Quarter 3, for example, lands at (140, 644). Any other value draws no mark.
                Case 1
                    rectF1.Y = v_Space + 644
                    rectF1.X = h_Space + 53

                    C1PdfDocument1.DrawString("x", F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

                Case 2

                    rectF1.Y = v_Space + 674
                    rectF1.X = h_Space + 53

                    C1PdfDocument1.DrawString("x", F_Font_Normal, Brushes.Black, rectF1, _stringFormat)
                Case 3


                    rectF1.Y = v_Space + 644
                    rectF1.X = h_Space + 140
                    C1PdfDocument1.DrawString("x", F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

                Case 4
                    rectF1.Y = v_Space + 674
                    rectF1.X = h_Space + 140

                    C1PdfDocument1.DrawString("x", F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

            End Select


            rectF1.Y = v_Space + 635
            rectF1.X = h_Space + 230

            C1PdfDocument1.DrawString(TextBox159.Text, F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

            rectF1.Y = v_Space + 652
            C1PdfDocument1.DrawString(TextBox158.Text, F_Font_Normal, Brushes.Black, rectF1, _stringFormat)
            rectF1.Y = v_Space + 666
            C1PdfDocument1.DrawString(TextBox157.Text, F_Font_Normal, Brushes.Black, rectF1, _stringFormat)
            rectF1.Y = v_Space + 680
            ' Joins three boxes into one line, so "A", "B" and "C" print as "A, B C".
            C1PdfDocument1.DrawString(TextBox156.Text + ", " + TextBox155.Text + " " + TextBox154.Text, F_Font_Normal, Brushes.Black, rectF1, _stringFormat)


            ' The narrower box is right-aligned, so the amount ends at X 560 (450 + 110).
            rectF1 = New RectangleF(h_Space, v_Space, 110, 25)
            _stringFormat.Alignment = StringAlignment.Far
            rectF1.Y = v_Space + 605
            rectF1.X = h_Space + 450
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), F_Font_Normal, Brushes.Black, rectF1, _stringFormat)

        Finally
            ' Running in Finally registers the resources even if drawing throws; F_image is still
            ' Nothing if that happens before it is assigned.
            m_PrintResources.AddRange(New IDisposable() {F_image, F_Font_Normal, F_Font_Normal8})
        End Try
    End Sub
#End Region

End Class
