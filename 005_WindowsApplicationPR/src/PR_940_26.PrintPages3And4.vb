' Fills pages three and four of the PDF form in C1PdfDocument1 from the values on this form. Each
' method starts a new page, stretches a form image over the whole page, and then writes text box
' values at fixed point offsets on top of it. Page order follows call order, because each method
' calls NewPage itself. Fonts, the string format and the image are added to the shared
' m_PrintResources list rather than disposed in the method. Page three reads the indexed arrays
' myTextBoxArray2, 3, 5 and 6, and page four reads only named text boxes.
Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Holds the nine boxes printed across the header row of page three, so indices 0 to 8 must
    ''' exist.
    ''' </summary>
    Private myTextBoxArray2() As TextBox

    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox

    Private Sub PrintPage_3()

        'ใบที่ 3

        Dim fonte As New Font(g_pfn, 11)
        Dim fontCmp As New Font(g_pfn, 8)

        ' X and Y are base offsets added to every position, and both are zero. Changing them would
        ' shift every field on the page together.
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim XYArea As RectangleF = C1PdfDocument1.PageRectangle
        Dim XYFormat As New StringFormat()
        Dim redImageSource As Image = Nothing
        Try
            redImageSource = My.Resources._26_f940_sa
            C1PdfDocument1.NewPage()
            ' If C1PictureBox3 has been scrolled up inside Panel3, the panel is scrolled back to
            ' the top. The PDF positions come only from the constants below, so this changes only
            ' the on-screen view.
            If C1PictureBox3.Bounds.Location.Y < 0 Then

                Panel3.AutoScrollPosition = New Point(0, 0)
            End If

            ' The image is drawn first so that the text drawn afterwards appears on top of it.
            C1PdfDocument1.DrawImage(redImageSource, C1PdfDocument1.PageRectangle)

            XYFormat.LineAlignment = StringAlignment.Center
            XYFormat.Alignment = StringAlignment.Near
            XYArea = New RectangleF(X, Y, 250, 25)


            ' Header row at Y 92. The boxes are left-aligned 250 points wide and start 26 points
            ' apart, except the first gap, which is 25 points (185 to 210).
            XYArea.Y = Y + 92
            XYArea.X = X + 185
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 210
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 245
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 271
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 297
            C1PdfDocument1.DrawString(myTextBoxArray2(4).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 323
            C1PdfDocument1.DrawString(myTextBoxArray2(5).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 349
            C1PdfDocument1.DrawString(myTextBoxArray2(6).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 375
            C1PdfDocument1.DrawString(myTextBoxArray2(7).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.X = X + 401
            C1PdfDocument1.DrawString(myTextBoxArray2(8).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)


            XYArea.Y = Y + 115
            XYArea.X = X + 140
            C1PdfDocument1.DrawString(TextBox68.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            ' From here on, values are right-aligned in a 110-point box, so each value ends at X +
            ' 110. For example, an amount at X + 60 ends at 170.
            XYArea = New RectangleF(X, Y, 110, 25)
            XYFormat.Alignment = StringAlignment.Far


            ' Each row moves down 18 points, so row intI sits at Y 223 + 18 × intI. For example,
            ' intI 4 gives 295 and the last row, intI 26, gives 691.
            Dim count57 As Integer = 0
            For intI As Integer = 0 To 26
                XYArea.Y = Y + 223 + count57
                ' Rows 0 to 25 have two columns: the left uses index intI and the right uses intI
                ' + 27. The arrays therefore need entries up to index 52. Row 26 is a single final
                ' line.
                If intI < 26 Then

                    ' A row is printed only when its label box holds exactly this text. Any other
                    ' row stays blank on the page.
                    If myTextBoxArray6(intI).Text = "จำนวนเงิน" Then
                        ' With the box 110 points wide, the label occupies X - 60 to X + 50 and
                        ' ends just before the amount column.
                        XYArea.X = X - 60
                        C1PdfDocument1.DrawString(myTextBoxArray6(intI).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        XYArea.X = X + 60
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray3(intI).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        ' Only left row 4 carries the extra value from TextBox246, placed between
                        ' the two amount columns.
                        If intI = 4 Then
                            XYArea.X = X + 100
                            C1PdfDocument1.DrawString(TextBox246.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        End If
                        XYArea.X = X + 190
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray5(intI).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                    End If
                    If myTextBoxArray6(intI + 27).Text = "จำนวนเงิน" Then
                        XYArea.X = X + 210
                        C1PdfDocument1.DrawString(myTextBoxArray6(intI + 27).Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        XYArea.X = X + 335
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray3(intI + 27).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        ' Index 34 is right-column row intI 7, the only row that also prints
                        ' TextBox247.
                        If intI + 27 = 34 Then
                            XYArea.X = X + 375
                            C1PdfDocument1.DrawString(TextBox247.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        End If
                        XYArea.X = X + 465
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray5(intI + 27).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                    End If
                Else
                    ' The final row is matched against a different label and prints its two
                    ' amounts but not the label itself.
                    If myTextBoxArray6(intI).Text = "เงินสมทบประกันสังคม" Then
                        XYArea.X = X + 60
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray3(intI).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                        XYArea.X = X + 190
                        C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(myTextBoxArray5(intI).Text, 1, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
                    End If

                End If

                count57 += 18
            Next


            ' The page total goes below the table at Y 715, right-aligned to end at X 570.
            XYArea.Y = Y + 715
            XYArea.X = X + 460
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox236.Text, 2, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)

        Finally
            ' Any failure stops drawing part-way and is passed on to ActPrint_Click, which reports
            ' it and saves no partly drawn form.
            m_PrintResources.AddRange(New IDisposable() {redImageSource, XYFormat, fonte, fontCmp})
        End Try
    End Sub

    Private Sub PrintPage_4()

        Dim fonte As New Font(g_pfn, 11)
        Dim fontCmp As New Font(g_pfn, 8)

        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim XYArea As RectangleF = C1PdfDocument1.PageRectangle
        Dim XYFormat As New StringFormat()
        Dim redImageSource As Image = Nothing
        Try
            redImageSource = My.Resources._25_f940_v
            ' A new page is added before drawing, so this content always goes on the page after
            ' whatever was drawn before.
            C1PdfDocument1.NewPage()
            ' Same on-screen scroll reset as page three, this time for Panel4 and C1PictureBox4.
            If C1PictureBox4.Bounds.Location.Y < 0 Then

                Panel4.AutoScrollPosition = New Point(0, 0)
            End If

            C1PdfDocument1.DrawImage(redImageSource, C1PdfDocument1.PageRectangle)

            XYFormat.LineAlignment = StringAlignment.Center
            XYFormat.Alignment = StringAlignment.Near
            XYArea = New RectangleF(X, Y, 250, 25)

            ' Left-aligned fields in 250-point boxes, starting at Y 615.
            XYArea.Y = Y + 615
            XYArea.X = X + 80
            C1PdfDocument1.DrawString(TextBox69.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.Y = Y + 645
            XYArea.X = X + 230
            C1PdfDocument1.DrawString(TextBox71.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            ' Only Y changes from here, so TextBox72, TextBox73 and the joined line below stay at
            ' X 230.
            XYArea.Y = Y + 665
            C1PdfDocument1.DrawString(TextBox72.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.Y = Y + 673
            C1PdfDocument1.DrawString(TextBox73.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            XYArea.Y = Y + 690
            ' The three boxes are joined with single spaces and printed as one line. Empty boxes
            ' still leave their spaces.
            C1PdfDocument1.DrawString(TextBox74.Text & " " & TextBox75.Text & " " & TextBox76.Text, fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
            ' The amount goes back to a right-aligned 110-point box on the same Y 615 line as
            ' TextBox69, ending at X 560.
            XYArea = New RectangleF(X, Y, 110, 25)
            XYFormat.Alignment = StringAlignment.Far
            XYArea.Y = Y + 615
            XYArea.X = X + 450
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox70.Text, 2, False), fonte, System.Drawing.Brushes.Black, XYArea, XYFormat)
        Finally
            ' The image, format and fonts are added to m_PrintResources even when drawing fails.
            ' redImageSource is still Nothing if the resource load threw.
            m_PrintResources.AddRange(New IDisposable() {redImageSource, XYFormat, fonte, fontCmp})
        End Try
    End Sub

End Class
