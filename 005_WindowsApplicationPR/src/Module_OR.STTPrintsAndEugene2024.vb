' Renders test printouts of three form layouts as PDF files, and turns a wage amount into a tax
' amount. Each print routine clears the document it is given, stretches a stored form image across
' the page, and draws filler X strings, looked-up text and right-aligned sample numbers at fixed
' page coordinates. It then saves the PDF under the database path, passes it to
' StartAndWaitProcess, and deletes it in a Finally block. The print routines share no state with
' each other: each builds its own font, rectangle and StringFormat. The tax function reads one
' company setting and picks a rate of 0, 0.003 or 0.0044 from thresholds chosen by the pay-period
' string. It then rounds wages times rate to two places.
Imports WindowsApplication_PR.Common
Imports System.IO
Imports WindowsApplication_PR.EmployeeClass
Imports C1.C1Pdf

Partial Module Module_OR

    ''' <summary>
    ''' Draws one page on the given document and shows it. Because the Finally block disposes doc,
    ''' the caller must not use that document again after the call returns.
    ''' </summary>
    Friend Sub Print_Test_STT_1(ByVal doc As C1.C1Pdf.C1PdfDocument)
        ' Every string on the page uses this font at size 12, with the family name taken from the
        ' lookup table.
        Dim g_smallFont As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124838), 12)
        Dim strPdfFileName As String
        Dim bm As Image
        Dim rc As RectangleF
        Dim fs As StringFormat
        Dim strString, strStringM, strStringL, strStringH, strStringR As String
        Dim MY_NUMBER_FORMAT As String = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124898)
        Const acMinus As Char = "-"c

        doc.Clear()

        ' The path is the database folder, then the company ID, then two looked-up pieces. The
        ' Finally block deletes whatever file ends up at this path, whether or not the save and
        ' display succeeded.
        strPdfFileName = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124864) & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124870)

        Dim firstRowIntiP As Integer = 0
        Dim firstColIntiP As Integer = 0

        rc = doc.PageRectangle
        fs = New StringFormat
        bm = Nothing
        ' These fixed-length runs of 35, 21 and 25 X characters are drawn as filler in place of
        ' real field data.
        strString = New String(Convert.ToChar("X"), 35)

        strStringM = New String(Convert.ToChar("X"), 21)

        strStringL = New String(Convert.ToChar("X"), 25)

        strStringH = String.Empty
        strStringR = String.Empty

        Try
            ' The year selects the background. For example, g_Year 2020 uses OR_STT_1_20, while
            ' 2019 or earlier uses _19_OR_STT_1; the overlay coordinates below are the same for
            ' both.
            If Utility.g_Year > 2019 Then
                bm = My.Resources.Resources.OR_STT_1_20
            Else
                bm = My.Resources.Resources._19_OR_STT_1
            End If

            ' The image is scaled to the full page rectangle, so every overlay coordinate below is
            ' relative to the page, not to the image's own pixels.
            doc.DrawImage(bm, doc.PageRectangle)

            ' With Center line alignment, text is vertically centred in the 25-unit-high box, so a
            ' box at Y = 148 puts the text's middle near 160.5.
            fs.LineAlignment = StringAlignment.Center
            fs.Alignment = StringAlignment.Near
            ' RectangleF is a structure, so each later change to X or Y moves this one box in
            ' place. Only the most recently set X and Y apply to the next DrawString.
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 300, 25)

            rc.X = firstColIntiP + 35
            rc.Y = firstRowIntiP + 148
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124936), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 172
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124942), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 196
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124948), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 220
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124954), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 257
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124960), g_smallFont, Brushes.Black, rc, fs)

            ' Y is still 257 from the previous draw, so this string goes on the same row in a
            ' second column.
            rc.X = firstColIntiP + 302
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(124984), g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 35
            rc.Y = firstRowIntiP + 280
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125008), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 304
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125014), g_smallFont, Brushes.Black, rc, fs)

            ' Begin for adding new amount textboxes.
            'Qtr 1
            rc.X = firstColIntiP + 35
            ' The quarter rows step down by 24 units (352, 376, 400, 424), matching the spacing of
            ' the form's lines. The Qtr 4 row is placed separately, at 458.
            rc.Y = firstRowIntiP + 352
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 376
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 310
            doc.DrawString(strStringM, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 470
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125020), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 496
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125028), g_smallFont, Brushes.Black, rc, fs)

            'Qtr 2
            rc.Y = firstRowIntiP + 400
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 310
            doc.DrawString(strStringM, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 470
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125052), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 496
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125060), g_smallFont, Brushes.Black, rc, fs)

            'Qtr 3
            rc.Y = firstRowIntiP + 424
            rc.X = firstColIntiP + 35
            doc.DrawString(strStringL, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 310
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125084), g_smallFont, Brushes.Black, rc, fs)

            'Qtr 4
            rc.Y = firstRowIntiP + 458
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 310
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            'EE State Liability - OR STT W1 14(b)
            rc.Y = firstRowIntiP + 484
            rc.X = firstColIntiP + 35
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125116), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 310
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125148), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 508
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 310
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            ' TOTAL (Add rows 14b(i) only fields labeled Total.)
            rc.Y = firstRowIntiP + 664
            rc.X = firstColIntiP + 325
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125180), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 433
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125204), g_smallFont, Brushes.Black, rc, fs)


            'Total Employer Withholding For This Quarter
            rc.Y = firstRowIntiP + 688
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 325
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            ' From here on, numbers sit in 150-unit-wide boxes with Far alignment, so they are
            ' right-aligned. With X = 427, each number ends at 577 whatever its length.
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 150, 25)
            fs.Alignment = StringAlignment.Far
            rc.Y = firstRowIntiP + 544
            rc.X = firstColIntiP + 427
            ' The four sample amounts are only 12 units apart (544 to 580), half the spacing of
            ' the text rows above.
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 556
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 568
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 580
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)
            ' The file must be saved before StartAndWaitProcess can open it. The Finally block's
            ' delete runs only after that call returns.
            doc.Save(strPdfFileName)
            StartAndWaitProcess(strPdfFileName)
        Catch ex As System.Exception
            ' Any failure, such as a missing resource or a failed save, is reported in a message
            ' box instead of being rethrown. The message is a looked-up prefix followed by the
            ' exception text.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125236) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is only a temporary file for viewing; it is removed here even when drawing
            ' or saving failed, provided it exists.
            If File.Exists(strPdfFileName) Then
                My.Computer.FileSystem.DeleteFile(strPdfFileName)
            End If
            ' The document passed in is released here, in every case, after the page is done.
            doc.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Draws a wage-report page: a header block, then 18 repeated data rows, then two total rows.
    ''' Unlike the other two print routines, its Finally block does not dispose doc, so the caller
    ''' still owns the document.
    ''' </summary>
    Friend Sub Print_Test_STT_2(ByVal doc As C1.C1Pdf.C1PdfDocument)
        Dim g_smallFont As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125334), 12)
        Dim strPdfFileName As String
        Dim bm As Image = Nothing
        Dim rc As RectangleF
        Dim fs As StringFormat
        Dim strStringL2, strString, strStringM, strStringL, strStringH, strStringR As String
        ' The same looked-up string is drawn at the start of every one of the 18 rows in the loop
        ' below.
        Dim strSTT_W1_5_PerForm As String = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125360)
        Dim MY_NUMBER_FORMAT As String = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125386)

        doc.Clear()

        ' Here the 35-character run is strStringM and the 20-character run is strString, the
        ' reverse of the lengths used for these names in the other routines.
        strStringM = New String(Convert.ToChar("X"), 35)

        strString = New String(Convert.ToChar("X"), 20)

        strPdfFileName = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125424) & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125430)

        Dim firstRowIntiP As Integer = 0
        Dim firstColIntiP As Integer = 0

        rc = doc.PageRectangle
        fs = New StringFormat

        Try
            ' Only one background image is used for this form, with no year check.
            bm = My.Resources.Resources.OR_STT_2_20

            doc.DrawImage(bm, doc.PageRectangle)

            fs.LineAlignment = StringAlignment.Center
            fs.Alignment = StringAlignment.Near
            ' The 1000-unit-wide box lets long left-aligned text run on without wrapping before
            ' the right page edge.
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 1000, 25)

            'WAGE REPORT
            rc.Y = firstRowIntiP + 135
            rc.X = firstColIntiP + 35
            doc.DrawString(strStringM, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 303
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125458), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 425
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125482), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 160

            rc.X = firstColIntiP + 525
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125506), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 547
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125512), g_smallFont, Brushes.Black, rc, fs)

            'WITHHOLDING DATA
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 150, 25)
            ' The shared StringFormat is switched to right alignment here; the loop below has to
            ' switch it back before drawing text.
            fs.Alignment = StringAlignment.Far

            rc.Y = firstRowIntiP + 161
            rc.X = firstColIntiP + 8
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            Dim lineSpacing As Single = 0
            Dim lineValue As Single = 0

            Dim i As Integer = 0
            Dim lineCount As Integer = 1
            Dim RowSpace As Integer = 24
            Dim m As Integer = 1
            Dim m1 As Integer = 0

            ' The loop runs for m1 = 0 to 17, giving 18 rows. The row index i starts at 0 and
            ' counts up alongside m1.
            For m1 = 0 To 17 Step 1
                rc = New RectangleF(firstColIntiP, firstRowIntiP, 1000, 25)
                ' fs is shared and was left as Far at the end of the previous pass (or by the
                ' header code), so Near is set again here. Without this, row text would be
                ' right-aligned.
                fs.LineAlignment = StringAlignment.Center
                fs.Alignment = StringAlignment.Near
                ' Row text Y is 232 + 24 × i. For example, row 0 is at 232, row 1 at 256, and the
                ' last row (i = 17) at 640.
                rc.Y = firstRowIntiP + 232 + (RowSpace * i)
                rc.X = firstColIntiP + 51
                doc.DrawString(strSTT_W1_5_PerForm, g_smallFont, Brushes.Black, rc, fs)

                rc.X = firstColIntiP + 150
                doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125524), g_smallFont, Brushes.Black, rc, fs)

                rc.X = firstColIntiP + 173
                doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

                rc = New RectangleF(firstColIntiP, firstRowIntiP, 150, 25)
                fs.Alignment = StringAlignment.Far
                ' Amount boxes sit 2 units lower than the row text (234 + 24 × i) and use
                ' 150-unit-wide, right-aligned boxes.
                rc.Y = firstRowIntiP + 234 + (RowSpace * i)

                rc.X = firstColIntiP + 296
                ' With X = 296, the first amount column ends at 446.
                doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

                ' 131 × 3 + 33 = 426, so the second amount column ends at 576.
                rc.X = firstColIntiP + (131 * 3) + 33     ' 426
                doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

                i = i + 1
            Next m1

            rc = New RectangleF(firstColIntiP, firstRowIntiP, 150, 25)
            fs.Alignment = StringAlignment.Far

            ' The first total row is at 666, one 24-unit step past the last loop row at 640 (plus
            ' the 2-unit amount offset). The second total row follows 24 units below, at 690.
            rc.Y = firstRowIntiP + 666
            rc.X = firstColIntiP + 296
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + (131 * 3) + 33     ' 426
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 690
            rc.X = firstColIntiP + 296
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + (131 * 3) + 33     ' 426
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            doc.Save(strPdfFileName)
            StartAndWaitProcess(strPdfFileName)
        Catch ex As Exception
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125530) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The temporary PDF is deleted after viewing or after a failure; doc is not disposed
            ' here.
            If File.Exists(strPdfFileName) Then
                My.Computer.FileSystem.DeleteFile(strPdfFileName)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Draws a single-page form with the same steps as Print_Test_STT_1: clear, background,
    ''' overlays, save, show, delete. It also disposes doc at the end.
    ''' </summary>
    Friend Sub Print_Test_STT_A(ByVal doc As C1.C1Pdf.C1PdfDocument)
        Dim g_smallFont As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125628), 12)
        Dim strPdfFileName As String
        Dim bm As Image
        Dim rc As RectangleF
        Dim fs As StringFormat
        Dim strString, strStringM, strStringL, strStringH, strStringR As String
        Dim MY_NUMBER_FORMAT As String = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125688)
        Const acMinus As Char = "-"c

        doc.Clear()

        strPdfFileName = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125654) & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125660)

        Dim firstRowIntiP As Integer = 0
        Dim firstColIntiP As Integer = 0

        rc = doc.PageRectangle
        fs = New StringFormat
        bm = Nothing
        strString = New String(Convert.ToChar("X"), 35)

        strStringM = New String(Convert.ToChar("X"), 21)

        strStringL = New String(Convert.ToChar("X"), 25)

        strStringH = String.Empty
        strStringR = String.Empty

        Try
            ' The same single background resource is used whatever the year.
            bm = My.Resources.Resources.OR_STT_A

            doc.DrawImage(bm, doc.PageRectangle)

            fs.LineAlignment = StringAlignment.Center
            fs.Alignment = StringAlignment.Near
            ' Text boxes here are 1000 units wide, compared with 300 in Print_Test_STT_1, so
            ' left-aligned text will not wrap.
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 1000, 25)


            'YEAR 
            rc.X = firstColIntiP + 144
            ' This looked-up string sits alone at X = 144, Y = 136. The following rows begin at
            ' 172 and then step by about 24.
            rc.Y = firstRowIntiP + 136
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125726), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 35
            rc.Y = firstRowIntiP + 172
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 302
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125738), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 447
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125762), g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 35
            rc.Y = firstRowIntiP + 196
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 302
            doc.DrawString(strStringM, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 470
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125786), g_smallFont, Brushes.Black, rc, fs)
            rc.X = firstColIntiP + 498
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125794), g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 35
            rc.Y = firstRowIntiP + 221
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125818), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 245
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125824), g_smallFont, Brushes.Black, rc, fs)

            'Total Employer Withholding For This Quarter
            rc.Y = firstRowIntiP + 532
            rc.X = firstColIntiP + 310
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125830), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 556
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125854), g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 470
            ' Y stays at 556 from the line before, so this draws a second string on that row at X
            ' = 470.
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125878), g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 580
            rc.X = firstColIntiP + 35
            doc.DrawString(strString, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 310
            doc.DrawString(strStringM, g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 470
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125910), g_smallFont, Brushes.Black, rc, fs)

            rc.X = firstColIntiP + 498
            doc.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125918), g_smallFont, Brushes.Black, rc, fs)

            ' As in the first routine, amounts switch to 150-unit right-aligned boxes ending at
            ' 577 (427 + 150).
            rc = New RectangleF(firstColIntiP, firstRowIntiP, 150, 25)
            fs.Alignment = StringAlignment.Far
            rc.Y = firstRowIntiP + 330
            rc.X = firstColIntiP + 427
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 342
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 354
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            ' The sample amounts come in two groups 12 units apart (330–354 and 378–390), with one
            ' empty 24-unit gap between them.
            rc.Y = firstRowIntiP + 378
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)

            rc.Y = firstRowIntiP + 390
            doc.DrawString(MY_NUMBER_FORMAT, g_smallFont, Brushes.Black, rc, fs)
            ' The file is saved first so StartAndWaitProcess has a file to open; it is then
            ' deleted in Finally.
            doc.Save(strPdfFileName)
            StartAndWaitProcess(strPdfFileName)
        Catch ex As System.Exception
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(125942) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If File.Exists(strPdfFileName) Then
                My.Computer.FileSystem.DeleteFile(strPdfFileName)
            End If
            ' This disposes the caller's document, so it must not be reused after the call.
            doc.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns wages times a bracketed rate, rounded to two decimal places. It returns 0 when the
    ''' company setting does not match, when wages are 0, when the pay period matches no case, or
    ''' when wages fall below the lowest threshold.
    ''' </summary>
    Friend Function Calculate_OR_CityOfEugeneTax_2024_2025(ByVal strPayPeriod As String, ByVal dblSubjectLocalWages As Decimal) As Decimal
        ' Starting at 0 means every path that skips the calculation returns zero.
        Calculate_OR_CityOfEugeneTax_2024_2025 = 0

        Dim dblOR_Tranist_tax_Rate As Decimal = 0
        Dim HashTable_Company As New Hashtable

        ' The company table is loaded on every call, before the wage check, and key 5 must hold a
        ' value. Hashtable.Item returns Nothing for a missing key, and the ToString call on the
        ' next line would then throw.
        RetrieveCompanyInfomation(HashTable_Company)

        ' The stored setting is upper-cased and trimmed before comparison, so differences in case
        ' or surrounding spaces still match.
        If HashTable_Company.Item(5).ToString.ToUpper.Trim = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126040) Then

            ' Zero wages skip the rate selection; the result stays 0.
            If dblSubjectLocalWages <> 0 Then

                ' =================================
                '   Using Salary Scale Formula.
                ' =================================

                Select Case strPayPeriod
                    ' Each case uses two thresholds. Below the lower one the rate stays 0, from
                    ' the lower one up to (but not including) the upper one it is 0.003, and at or
                    ' above the upper one it is 0.0044. Negative wages fall below every lower
                    ' threshold and give 0.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126056)
                        ' 2024

                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 588 Then
                            ' To avoid running formulat if not over $588 or less than $601 per quarter.
                        ElseIf dblSubjectLocalWages < 601 Then
                            ' For example, wages of 590 fall in this band and give 590 × 0.003 =
                            ' 1.77.
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $601
                        Else
                            ' For example, wages of 1000 give 1000 × 0.0044 = 4.40.
                            dblOR_Tranist_tax_Rate = 0.0044     ' $601+
                        End If
                    ' Same three bands, with thresholds 1177 and 1201. For example, 1190 gives
                    ' 3.57 and 1201 gives 5.2844, rounded to 5.28.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126072)
                        '2025 January to June
                        ' ===========================================================================
                        ' 2025 Q1
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 1177 Then
                            ' To avoid running formulat if not over $1177 or less than $1201 per quarter.
                        ElseIf dblSubjectLocalWages < 1201 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $1201
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $1201+
                        End If

                    ' Thresholds here are 1275 and 1301. For example, 1300 gives 1300 × 0.003 =
                    ' 3.90.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126094)
                        '2025 July to Sept
                        ' ===========================================================================
                        ' 2025 Q3
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 1275 Then
                            ' To avoid running formulat if not over $1275 or less than $1301 per Quarter.
                        ElseIf dblSubjectLocalWages < 1301 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $1301  OR  $10.01 to < $13.01 per month
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $1301+            OR  $13.01+
                        End If
                    ' Thresholds here are 2550 and 2602. For example, 3000 gives 3000 × 0.0044 =
                    ' 13.20.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126122)
                        '2025 Q4
                        ' ===========================================================================
                        ' 2025 Q4
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 2550 Then
                            ' To avoid running formulat if not over $2550 or less than $2602 per quarter.
                        ElseIf dblSubjectLocalWages < 2602 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $2602
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $2602+
                        End If

                    ' Thresholds here are 7649 and 7806. For example, 7700 gives 7700 × 0.003 =
                    ' 23.10.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126140)
                        '2026 January to June
                        ' ===========================================================================
                        ' 2026 Q1
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 7649 Then
                            ' To avoid running formulat if not over $7649 or less than $7806 per quarter.
                        ElseIf dblSubjectLocalWages < 7806 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $7806
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $7806+
                        End If

                    ' Thresholds here are 15298 and 15611. For example, 20000 gives 20000 × 0.0044
                    ' = 88.00.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126162)
                        '2026 July to Sept
                        ' ===========================================================================
                        ' 2026 Q3
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 15298 Then
                            ' To avoid running formulat if not over $15,298 or less than $15,611 per Quarter.
                        ElseIf dblSubjectLocalWages < 15611 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $15,611
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $15,611+
                        End If
                    ' Thresholds here are 30597 and 31221. For example, 31000 gives 31000 × 0.003
                    ' = 93.00. A pay-period string matching none of these cases leaves the rate at
                    ' 0.
                    Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(126192)
                        '2026 Q4
                        ' ===========================================================================
                        ' 2026 Q4
                        ' ===========================================================================
                        ' BW PAYROLL PAGE 72 RA 3.94 
                        ' •	BW Payroll will change the amount in the Subject Local Wages Command Object to the Quarter Amount 
                        ' instead of the monthly amount

                        If dblSubjectLocalWages < 30597 Then
                            ' To avoid running formulat if not over $30597 or less than $31221 per quarter.
                        ElseIf dblSubjectLocalWages < 31221 Then
                            dblOR_Tranist_tax_Rate = 0.003      ' $0 to < $31,221
                        Else
                            dblOR_Tranist_tax_Rate = 0.0044     ' $31,221+
                        End If
                End Select
                ' FormatNumber rounds to two places and returns a string, which is converted back
                ' to Decimal on assignment. For example, 1201 × 0.0044 = 5.2844 becomes "5.28" and
                ' then 5.28.
                Calculate_OR_CityOfEugeneTax_2024_2025 = FormatNumber(dblSubjectLocalWages * dblOR_Tranist_tax_Rate, 2)
            End If
        End If
    End Function

End Module
