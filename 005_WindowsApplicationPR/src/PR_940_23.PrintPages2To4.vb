' Fills in pages two to four of a printed form on C1PdfDocument1. Each page method appends a new
' page, stretches that year's scanned form image over the whole page rectangle, and then writes
' the values of the form's text boxes and check boxes at fixed positions on top of it. Plain text
' goes left-aligned in 250-wide boxes, and amounts go right-aligned in 110-wide boxes after
' passing through ConvertPrintingAmount. Because every method calls NewPage first, they must be
' called in page order after page one. Each method hands its image, fonts and StringFormat to
' m_PrintResources in a Finally block instead of disposing them.
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports C1.C1Pdf

Partial Friend Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Entry boxes that PrintPage_3 writes in one row across the top of page three; it reads
    ''' indexes 0 to 8, so the array needs at least nine elements before printing.
    ''' </summary>
    Private myTextBoxArray2() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Entry boxes that PrintPage_2 writes side by side on one row; it reads indexes 0 to 4, so the
    ''' array needs at least five elements.
    ''' </summary>
    Private myTextBoxArray4() As System.Windows.Forms.TextBox
    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Designer-style control fields whose Text PrintPage_2 and PrintPage_4 copy onto the form.
    ''' WithEvents lets Handles clauses elsewhere in the class attach to them.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws page two. Drawing starts at the origin ImageX, ImageY, both 0, so every position below
    ''' is a fixed offset from the page's top-left corner.
    ''' </summary>
    Private Sub PrintPage_2()

        '-----------------------------------------
        'CAPTION AND IMAGES Printer
        '-----------------------------------------

        Dim Font As New System.Drawing.Font("Arial", 11)
        Dim FontSMALL As New System.Drawing.Font("Arial", 8)
        Dim oRect, oRectR As RectangleF
        Dim oSF As StringFormat
        Dim ImageX As Integer = 0
        Dim ImageY As Integer = 0
        Dim bm As Bitmap
        Dim g As Graphics
        Dim mRetStr As String
        Dim mLookupStr As String
        Dim mRet As Integer

        oRect = C1PdfDocument1.PageRectangle
        oSF = New StringFormat()

        Dim img As Image = Nothing
        ' Everything that can fail sits inside Try, so the Finally block registers the resources
        ' whether drawing finishes or throws partway.
        Try

            C1PdfDocument1.NewPage()

            ' Val gives 0 for text that is not a number, so any year other than 2024 or 2023
            ' leaves img as Nothing. Any failure is passed on to ActPrint_Click, which reports it
            ' and saves no partly drawn form.
            Select Case Val(g_Year)
                Case 2024
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-1.jpg")

                Case 2023
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-12022.jpg")

            End Select
            ' When C1PictureBox2 has been scrolled above the top of Panel2, the panel is scrolled
            ' back to its origin. This only changes the on-screen view, not the PDF.
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If
            ' The scan is stretched to the full page rectangle, so the fixed offsets used below
            ' only line up with the form when the image has the page's proportions.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle())

            '----------------------------------------------------------------------------------
            '   Print
            '----------------------------------------------------------------------------------
            oSF.LineAlignment = StringAlignment.Center
            ' Near alignment with centred line alignment puts each value at the left edge of its
            ' box, vertically centred in the 25-unit height.
            oSF.Alignment = StringAlignment.Near
            ' Only X and Y are changed after this point, so every left-aligned field below shares
            ' this 250 by 25 size.
            oRect = New RectangleF(ImageX, ImageY, 250, 25)
            '-------------------------
            oRect.Y = ImageY + 50
            oRect.X = ImageX + 50
            C1PdfDocument1.DrawString(TextBox29.Text, Font, Brushes.Black, oRect, oSF)

            oRect.X = ImageX + 420
            C1PdfDocument1.DrawString(TextBox30.Text, Font, Brushes.Black, oRect, oSF)

            ' A checked box prints an "X" at its position. An unchecked box prints nothing, and
            ' the image's empty square stays visible.
            If CheckBox4.Checked = True Then
                oRect.Y = ImageY + 280
                oRect.X = ImageX + 60
                C1PdfDocument1.DrawString("X", Font, Brushes.Black, oRect, oSF)  'Box1
            End If
            If CheckBox5.Checked = True Then
                oRect.Y = ImageY + 320
                oRect.X = ImageX + 60
                C1PdfDocument1.DrawString("X", Font, Brushes.Black, oRect, oSF)  'Box2
            End If

            ' Y has to be set again here because the two check-box branches above change it only
            ' when they run, so it could still be 50, 280 or 320.
            oRect.Y = ImageY + 280
            oRect.X = ImageX + 262
            C1PdfDocument1.DrawString(TextBox36.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 430
            C1PdfDocument1.DrawString(TextBox37.Text, Font, Brushes.Black, oRect, oSF)

            ' The five entries of myTextBoxArray4 go on one row, about 28 units apart, from X 435
            ' to 548.
            oRect.Y = ImageY + 305
            oRect.X = ImageX + 435
            C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, Font, Brushes.Black, oRect, oSF)

            oRect.X = ImageX + 462
            C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, Font, Brushes.Black, oRect, oSF)

            oRect.X = ImageX + 490
            C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, Font, Brushes.Black, oRect, oSF)

            oRect.X = ImageX + 520
            C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, Font, Brushes.Black, oRect, oSF)

            oRect.X = ImageX + 548
            C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 408
            oRect.X = ImageX + 385
            C1PdfDocument1.DrawString(TextBox39.Text, Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 433
            oRect.X = ImageX + 385
            C1PdfDocument1.DrawString(TextBox40.Text, Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 460
            oRect.X = ImageX + 430
            C1PdfDocument1.DrawString(TextBox41.Text, Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 463
            oRect.X = ImageX + 120
            C1PdfDocument1.DrawString(TextBox42.Text, Font, Brushes.Black, oRect, oSF)

            ' Same check-box rule as above. The Y set here is only used when the box is checked,
            ' which is why the next field sets Y again.
            If CheckBox11.Checked = True Then
                oRect.Y = ImageY + 505
                oRect.X = ImageX + 562
                C1PdfDocument1.DrawString("X", Font, Brushes.Black, oRect, oSF)
            End If

            oRect.Y = ImageY + 543
            oRect.X = ImageX + 150
            C1PdfDocument1.DrawString(TextBox43.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 455
            C1PdfDocument1.DrawString(TextBox52.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 572
            oRect.X = ImageX + 455
            C1PdfDocument1.DrawString(TextBox51.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 600
            oRect.X = ImageX + 150
            C1PdfDocument1.DrawString(TextBox44.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 455
            C1PdfDocument1.DrawString(TextBox50.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 625
            oRect.X = ImageX + 150
            C1PdfDocument1.DrawString(TextBox45.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 455
            C1PdfDocument1.DrawString(TextBox49.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 650
            oRect.X = ImageX + 150
            C1PdfDocument1.DrawString(TextBox46.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 315
            C1PdfDocument1.DrawString(TextBox47.Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 455
            C1PdfDocument1.DrawString(TextBox48.Text, Font, Brushes.Black, oRect, oSF)

            ' A narrower box with Far alignment right-aligns the amounts at X + 110. For example,
            ' X = 350 makes every amount end at 460, so the digits line up in a column.
            oRect = New RectangleF(ImageX, ImageY, 110, 25)
            oSF.Alignment = StringAlignment.Far
            oRect.X = ImageX + 350

            oRect.Y = ImageY + 115
            ' TextBox31 to TextBox35 fill five rows 25 units apart, from Y 115 to Y 215, all
            ' ending at the same right edge.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 140
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 165
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 190
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), Font, Brushes.Black, oRect, oSF)
            oRect.Y = ImageY + 215
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox35.Text, 2, False), Font, Brushes.Black, oRect, oSF)

        Finally
            ' Adding img to the list happens even when the Select Case left it as Nothing, or when
            ' a later step threw.
            m_PrintResources.AddRange(New IDisposable() {img, oSF, Font, FontSMALL})
        End Try
    End Sub
    ''' <summary>
    ''' Draws page three: nine header boxes, one name line, then a table of 27 rows with two columns
    ''' of periods and a closing total.
    ''' </summary>
    Private Sub PrintPage_3()

        '-----------------------------------------
        'CAPTION AND IMAGES Printer
        '-----------------------------------------

        Dim Font As New System.Drawing.Font("Arial", 11)
        Dim FontSMALL As New System.Drawing.Font("Arial", 8)
        Dim oRect, oRectR As RectangleF
        Dim oSF As StringFormat
        Dim ImageX As Integer = 0
        Dim ImageY As Integer = 0
        Dim bm As Bitmap
        Dim g As Graphics
        Dim mRetStr As String
        Dim mLookupStr As String
        Dim mRet As Integer

        oRect = C1PdfDocument1.PageRectangle
        oSF = New StringFormat()
        Dim img As Image = Nothing
        Try

            C1PdfDocument1.NewPage()

            ' The year is chosen the same way as on page two, so all pages of one run come from
            ' the same year's set of images.
            Select Case Val(g_Year)
                Case 2024
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-2.jpg")

                Case 2023
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-22022.jpg")

            End Select
            ' Same scroll reset as page two, here for C1PictureBox3 inside Panel3.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle())

            '----------------------------------------------------------------------------------
            '   Print
            '----------------------------------------------------------------------------------
            oSF.LineAlignment = StringAlignment.Center
            oSF.Alignment = StringAlignment.Near
            oRect = New RectangleF(ImageX, ImageY, 250, 25)
            '-------------------------
            oRect.Y = ImageY + 92
            oRect.X = ImageX + 185
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 210
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 245
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 271
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 297
            C1PdfDocument1.DrawString(myTextBoxArray2(4).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 323
            C1PdfDocument1.DrawString(myTextBoxArray2(5).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 349
            C1PdfDocument1.DrawString(myTextBoxArray2(6).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 375
            C1PdfDocument1.DrawString(myTextBoxArray2(7).Text, Font, Brushes.Black, oRect, oSF)
            oRect.X = ImageX + 401
            C1PdfDocument1.DrawString(myTextBoxArray2(8).Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 115
            oRect.X = ImageX + 140
            C1PdfDocument1.DrawString(TextBox68.Text, Font, Brushes.Black, oRect, oSF)


            ' From here every value is right-aligned in a 110-wide box, so each X below is the
            ' left edge and the text ends at X + 110.
            oRect = New RectangleF(ImageX, ImageY, 110, 25)
            oSF.Alignment = StringAlignment.Far

            ' X is the vertical offset of the current row. It grows by 18 each pass, so row i is
            ' drawn at Y = 223 + 18 * i; for example, i = 4 gives 295.
            Dim X As Integer = 0
            For i As Integer = 0 To 26
                '--------------------------------------------------------------------------------------------------------
                oRect.Y = ImageY + 223 + X
                If i < 26 Then
                    ' A row prints only when its caption is exactly "- V Period". Any other
                    ' caption, including an empty one, leaves that row blank on the form.
                    If myTextBoxArray6(i).Text = "- V Period" Then
                        ' X - 60 with width 110 makes the caption end at X + 50, just left of the
                        ' first amount column, which ends at 170. The second amount column ends at
                        ' 300.
                        oRect.X = ImageX - 60
                        C1PdfDocument1.DrawString(myTextBoxArray6(i).Text, Font, Brushes.Black, oRect, oSF)
                        oRect.X = ImageX + 60
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), Font, Brushes.Black, oRect, oSF)
                        ' Only the row at index 4 (i = 4, Y 295) also prints TextBox246,
                        ' right-aligned to end at 210.
                        If i = 4 Then oRect.X = ImageX + 100 : C1PdfDocument1.DrawString(TextBox246.Text, Font, Brushes.Black, oRect, oSF)

                        oRect.X = ImageX + 190
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(i).Text, 1, False), Font, Brushes.Black, oRect, oSF)
                    End If

                    ' The right column mirrors the left one 27 indexes later. Its caption ends at
                    ' 320, and its amounts end at 445 and 575.
                    If myTextBoxArray6(i + 27).Text = "- V Period" Then
                        oRect.X = ImageX + 210
                        C1PdfDocument1.DrawString(myTextBoxArray6(i + 27).Text, Font, Brushes.Black, oRect, oSF)
                        oRect.X = ImageX + 335
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i + 27).Text, 1, False), Font, Brushes.Black, oRect, oSF)
                        ' Only index 34, reached when i = 7 at Y 349, also prints TextBox247,
                        ' ending at 485.
                        If i + 27 = 34 Then oRect.X = ImageX + 375 : C1PdfDocument1.DrawString(TextBox247.Text, Font, Brushes.Black, oRect, oSF)

                        oRect.X = ImageX + 465
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(i + 27).Text, 1, False), Font, Brushes.Black, oRect, oSF)

                    End If
                Else
                    ' The total row at Y 223 + 18 * 26 = 691 prints its two amounts only when its
                    ' caption is exactly "Total - V Period"; its caption itself is not drawn.
                    If myTextBoxArray6(i).Text = "Total - V Period" Then
                        oRect.X = ImageX + 60
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), Font, Brushes.Black, oRect, oSF)
                        oRect.X = ImageX + 190
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(i).Text, 1, False), Font, Brushes.Black, oRect, oSF)
                    End If
                End If
                ' X advances even for rows that print nothing, so each index keeps its fixed line
                ' on the form.
                X = X + 18
            Next
            ' TextBox236 is converted with 2, like the page-two amounts, while the table rows
            ' above pass 1.
            oRect.Y = ImageY + 715
            oRect.X = ImageX + 460
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox236.Text, 2, False), Font, Brushes.Black, oRect, oSF)

        Finally
            ' As on page two, the resources stay alive until the document has been saved.
            m_PrintResources.AddRange(New IDisposable() {img, oSF, Font, FontSMALL})
        End Try

    End Sub
    ''' <summary>
    ''' Draws page four, which fills only the lower part of the form from Y 615 down.
    ''' </summary>
    Private Sub PrintPage_4()

        '-----------------------------------------
        'CAPTION AND IMAGES Printer
        '-----------------------------------------

        Dim Font As New System.Drawing.Font("Arial", 11)
        Dim FontSMALL As New System.Drawing.Font("Arial", 8)
        Dim oRect, oRectR As RectangleF
        Dim oSF As StringFormat
        Dim ImageX As Integer = 0
        Dim ImageY As Integer = 0
        Dim bm As Bitmap
        Dim g As Graphics
        Dim mRetStr As String
        Dim mLookupStr As String
        Dim mRet As Integer

        oRect = C1PdfDocument1.PageRectangle
        oSF = New StringFormat()

        Dim img As Image = Nothing
        Try

            C1PdfDocument1.NewPage()

            ' The year is chosen the same way as on the other pages, with the same result for
            ' years other than 2024 and 2023.
            Select Case Val(g_Year)
                Case 2024
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-3.jpg")

                Case 2023
                    img = Image.FromFile(g_strPayrollImagePath & "CA_940PR-32022.jpg")

            End Select
            ' Same scroll reset, here for C1PictureBox4 inside Panel4.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle())

            '----------------------------------------------------------------------------------
            '   Print
            '----------------------------------------------------------------------------------
            oSF.LineAlignment = StringAlignment.Center
            oSF.Alignment = StringAlignment.Near
            ' The first field is placed at X 80. X is then set once to 230 and kept for the four
            ' lines that follow.
            oRect = New RectangleF(ImageX, ImageY, 250, 25)
            '-------------------------

            oRect.Y = ImageY + 615
            oRect.X = ImageX + 80
            C1PdfDocument1.DrawString(TextBox69.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 645
            oRect.X = ImageX + 230
            C1PdfDocument1.DrawString(TextBox71.Text, Font, Brushes.Black, oRect, oSF)

            ' Only Y changes for the next three lines, so they all start at X 230.
            oRect.Y = ImageY + 665
            C1PdfDocument1.DrawString(TextBox72.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 673
            C1PdfDocument1.DrawString(TextBox73.Text, Font, Brushes.Black, oRect, oSF)

            oRect.Y = ImageY + 690
            ' The three boxes are joined with single spaces, so an empty middle box leaves two
            ' spaces between the other two values.
            C1PdfDocument1.DrawString(TextBox74.Text & " " & TextBox75.Text & " " & TextBox76.Text, Font, Brushes.Black, oRect, oSF)


            ' The one amount on this page uses the same right-aligned 110-wide box as the other
            ' pages.
            oRect = New RectangleF(ImageX, ImageY, 110, 25)
            oSF.Alignment = StringAlignment.Far

            oRect.Y = ImageY + 615
            oRect.X = ImageX + 450
            ' TextBox70 goes on the same row as TextBox69, at Y 615, and ends at X 560.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), Font, Brushes.Black, oRect, oSF)

        Finally
            ' Registered here like on the other pages, so the document can still read them when it
            ' is saved.
            m_PrintResources.AddRange(New IDisposable() {img, oSF, Font, FontSMALL})
        End Try

    End Sub
End Class
