' Renders two pages of a fixed-layout PDF form. Each page stretches a form image over
' C1PdfDocument1 and then writes this form's text box values, check marks and formatted amounts at
' fixed coordinates on top of it. PrintPage_1 draws onto the document's current page and
' PrintPage_2 starts a new page first, so they must be called in that order. Both methods read
' controls of this partial form and share one document. Every font, string format and image they
' create goes into m_PrintResources, so none of them is released while the document still needs
' it.
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid

Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 draws these text boxes as one row of nine adjacent fields. It reads indices 0 to
    ''' 8, so the array must hold at least nine elements before printing.
    ''' </summary>
    Dim myTextBoxArray1 As TextBox()
    ''' <summary>
    ''' PrintPage_2 draws these text boxes as a row of five fields. It reads indices 0 to 4, so the
    ''' array must hold at least five elements.
    ''' </summary>
    Dim myTextBoxArray4 As TextBox()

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
    ''' <summary>
    ''' PrintPage_1 reads its Bounds to tell whether Panel1 is scrolled.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Draws page 1 onto the current page: first the form image over PageRectangle, then each value
    ''' at a fixed offset from pageWidth and pageHeight. Both of those stay 0, so every offset is an
    ''' absolute page coordinate. rc1 is one rectangle reused for every string, and each field
    ''' changes only the X or Y it needs. A field that leaves one of them unset inherits it from the
    ''' previous draw, so reordering statements moves text on the page.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Fonts
        Dim f As New Font(PayrollApp1, 11)
        Dim f8 As New Font(PayrollApp17, 8)

        Dim pageWidth As Integer = 0
        Dim pageHeight As Integer = 0

        ' Get the allowed rectangle, from the default margins.
        Dim rc0 = C1PdfDocument1.PageRectangle

        ' Setup string alignment
        Dim fmt As New StringFormat
        ' Holds one character at a time while the character-box rows are drawn.
        Dim sTextData As String = String.Empty

        Dim image1 As System.Drawing.Image = Nothing
        Try
            ' Page 1
            ' Only year 2025 loads a form image. For any other value, or a non-numeric one where
            ' Val gives 0, image1 stays Nothing.
            Select Case Val(g_Year)
                Case 2025
                    ' The image comes from the folder in g_strPayrollImagePath when the checked
                    ' file exists there, and otherwise from the bitmap embedded in the project
                    ' resources. TryCast leaves image1 Nothing instead of throwing if the resource
                    ' is not an Image.
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & PayrollApp18) Then
                        image1 = Drawing.Image.FromFile(g_strPayrollImagePath & PayrollApp19)
                    Else
                        image1 = TryCast(My.Resources._25_f940_1, Drawing.Image)
                    End If
            End Select

            Dim rrr As System.Drawing.Rectangle
            Dim it As System.Drawing.Point
            ' A negative Y for the preview picture inside Panel1 means the panel is scrolled down,
            ' so the panel is returned to its top. This changes only the on-screen view, not the
            ' PDF coordinates below.
            rrr = C1PictureBox1.Bounds
            it = rrr.Location
            If it.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Draw the image.
            C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)

            ' Set the text center alignment.
            fmt.LineAlignment = StringAlignment.Center
            ' Near alignment with Center line alignment puts each value at the left edge of its
            ' 250 by 25 rectangle and centres it vertically. At Y 60 the text's vertical centre
            ' falls at 72.5.
            fmt.Alignment = StringAlignment.Near

            '*****************************************************************************
            ' Begin Draw Text
            '*****************************************************************************
            Dim rc1 = New RectangleF(pageWidth, pageHeight, 250, 25)
            rc1.Y = pageHeight + 60
            rc1.X = pageWidth + 159

            ' The nine array fields share Y 60, and only X changes between them. X steps right by
            ' 24 to 38 units, from 159 to 376.
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 184
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 222
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 248
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 274
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 298
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 324
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 350
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 376
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 85
            rc1.X = pageWidth + 145
            ' TextBox2 to TextBox4 each get their own line, 25 units apart from Y 85 to 135, and
            ' each starts further left.
            C1PdfDocument1.DrawString(TextBox2.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 110
            rc1.X = pageWidth + 120
            C1PdfDocument1.DrawString(TextBox3.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 135
            rc1.X = pageWidth + 85
            C1PdfDocument1.DrawString(TextBox4.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 170
            rc1.X = pageWidth + 85
            ' TextBox5 to TextBox7 share the row at Y 170.
            C1PdfDocument1.DrawString(TextBox5.Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 280
            C1PdfDocument1.DrawString(TextBox6.Text, f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 322
            C1PdfDocument1.DrawString(TextBox7.Text, f, Brushes.Black, rc1, fmt)

            ' Each checked box writes its mark string at a fixed spot, and an unchecked box draws
            ' nothing, leaving that box blank on the form image. These four marks share X 429 and
            ' differ only in Y.
            If CheckBox66.Checked Then
                rc1.Y = pageHeight + 86
                rc1.X = pageWidth + 429
                C1PdfDocument1.DrawString(PayrollApp20, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox67.Checked Then
                rc1.Y = pageHeight + 102
                rc1.X = pageWidth + 429
                C1PdfDocument1.DrawString(PayrollApp21, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox68.Checked Then
                rc1.Y = pageHeight + 117
                rc1.X = pageWidth + 429
                C1PdfDocument1.DrawString(PayrollApp22, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox69.Checked Then
                rc1.Y = pageHeight + 138
                rc1.X = pageWidth + 429
                C1PdfDocument1.DrawString(PayrollApp23, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox6.Checked Then
                ' CheckBox6 and CheckBox7 share Y 706 with the first character row that follows.
                rc1.Y = pageHeight + 706
                rc1.X = pageWidth + 333
                C1PdfDocument1.DrawString(PayrollApp24, f, Brushes.Black, rc1, fmt)
            End If
            If CheckBox7.Checked Then
                rc1.Y = pageHeight + 706
                rc1.X = pageWidth + 390
                C1PdfDocument1.DrawString(PayrollApp25, f, Brushes.Black, rc1, fmt)
            End If

            ' The value is spread over separate character boxes, with character n drawn at X 135 +
            ' 14n. For example, "123" lands at 135, 149 and 163. The Length check skips the row
            ' entirely when the text is empty.
            If TextBox248.Text.Length > 0 Then
                rc1.Y = pageHeight + 706
                rc1.X = pageWidth + 135
                For aaT As Long = 0 To TextBox248.Text.LongCount() - 1
                    sTextData = TextBox248.Text.Substring(aaT, 1)
                    rc1.X = pageWidth + 135 + (14 * aaT)
                    C1PdfDocument1.DrawString(sTextData, f, Brushes.Black, rc1, fmt)
                Next
                ' X is set back to the row start after the loop. Every later draw sets its own X
                ' again anyway.
                rc1.X = pageWidth + 135
            End If

            If TextBox249.Text.Length > 0 Then
                ' Second character row, 14 units below the first, with the same 14-unit spacing
                ' from X 135.
                rc1.Y = pageHeight + 720
                rc1.X = pageWidth + 135
                For bbT As Long = 0 To TextBox249.Text.LongCount() - 1
                    sTextData = TextBox249.Text.Substring(bbT, 1)
                    rc1.X = pageWidth + 135 + (14 * bbT)
                    C1PdfDocument1.DrawString(sTextData, f, Brushes.Black, rc1, fmt)
                Next
                rc1.X = pageWidth + 135
            End If

            rc1.Y = pageHeight + 265
            rc1.X = pageWidth + 460
            ' TextBox8 and TextBox9 share Y 265, at X 460 and 495.
            C1PdfDocument1.DrawString(TextBox8.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 495
            C1PdfDocument1.DrawString(TextBox9.Text, f, Brushes.Black, rc1, fmt)

            ' CheckBox1 and CheckBox16 marks share X 457, at Y 284 and 308.
            If CheckBox1.Checked Then
                rc1.Y = pageHeight + 284
                rc1.X = pageWidth + 457
                C1PdfDocument1.DrawString(PayrollApp26, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox16.Checked Then
                rc1.Y = pageHeight + 308
                rc1.X = pageWidth + 457
                C1PdfDocument1.DrawString(PayrollApp27, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox18.Checked Then
                ' Three marks sit on the row at Y 384 and two on the row at Y 396. They line up in
                ' columns at X 160, 312 and 435.
                rc1.Y = pageHeight + 384
                rc1.X = pageWidth + 160
                C1PdfDocument1.DrawString(PayrollApp28, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox20.Checked Then
                rc1.Y = pageHeight + 384
                rc1.X = pageWidth + 312
                C1PdfDocument1.DrawString(PayrollApp29, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox22.Checked Then
                rc1.Y = pageHeight + 384
                rc1.X = pageWidth + 435
                C1PdfDocument1.DrawString(PayrollApp30, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox17.Checked Then
                rc1.Y = pageHeight + 396
                rc1.X = pageWidth + 160
                C1PdfDocument1.DrawString(PayrollApp31, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox19.Checked Then
                rc1.Y = pageHeight + 396
                rc1.X = pageWidth + 312
                C1PdfDocument1.DrawString(PayrollApp32, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox2.Checked Then
                ' CheckBox2 and CheckBox3 marks share Y 688, at X 478 and 536.
                rc1.Y = pageHeight + 688
                rc1.X = pageWidth + 478
                C1PdfDocument1.DrawString(PayrollApp33, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox3.Checked Then
                rc1.Y = pageHeight + 688
                rc1.X = pageWidth + 536
                C1PdfDocument1.DrawString(PayrollApp34, f, Brushes.Black, rc1, fmt)
            End If

            '------------------------------------------------------------------------------------------
            rc1 = New RectangleF(pageWidth, pageHeight, 110, 25)
            ' Amounts use a narrower 110-wide rectangle with Far alignment, so each is right
            ' aligned to X + 110. At X 458 the last digit ends at 568, whatever the amount's
            ' length. fmt is the same object used for the text above, so this change must come
            ' after all left-aligned text.
            fmt.Alignment = StringAlignment.Far

            rc1.X = pageWidth + 316
            rc1.Y = pageHeight + 364
            ' ConvertPrintingAmount's result is drawn as it comes back. The same arguments 2 and
            ' False are passed for every amount on both pages.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 416
            ' X is still 316 from the previous amount, so only Y changes, and TextBox58 lands in
            ' the same column 52 units lower.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.X = pageWidth + 458
            rc1.Y = pageHeight + 345
            ' The main amount column at X 458 runs from Y 345 down to 660. Each line after this
            ' one keeps that X and sets only Y.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 435
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 456
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 478
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 516
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 544
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 566
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 600
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 620
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 660
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), f, Brushes.Black, rc1, fmt)

            ' The last amount moves back to X 295, right aligned at 405, on the row at Y 684.
            rc1.X = pageWidth + 295
            rc1.Y = pageHeight + 684
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), f, Brushes.Black, rc1, fmt)

        Finally
            ' Any exception stops the rest of the page and is passed on to ActPrint_Click, which
            ' reports it and saves no partly drawn form.
            m_PrintResources.AddRange(New IDisposable() {image1, fmt, f, f8})
        End Try
    End Sub

    ''' <summary>
    ''' Draws page 2 the same way as PrintPage_1, with its own fonts, format and image, after adding
    ''' a new page. Coordinates are again absolute because pageWidth and pageHeight stay 0, and rc1
    ''' again carries X or Y from one draw to the next.
    ''' </summary>
    Private Sub PrintPage_2()
        ' Fonts
        Dim f As New Font(PayrollApp36, 11)
        Dim f8 As New Font(PayrollApp17, 8)

        Dim pageWidth As Integer = 0
        Dim pageHeight As Integer = 0

        ' Get the allowed rectangle, from the default margins.
        Dim rc0 = C1PdfDocument1.PageRectangle
        ' Setup string alignment
        Dim fmt As StringFormat = New StringFormat

        ' As on page 1, image2 stays Nothing for any year other than 2025.
        Dim image2 As Drawing.Image = Nothing
        Try
            ' Page 2
            ' NewPage must run before the image and fields are drawn, so that page 2 goes onto its
            ' own page. PrintPage_1 adds no page and draws onto the current one, so it has to run
            ' first.
            C1PdfDocument1.NewPage()

            Select Case Val(g_Year)
                Case 2025
                    ' Same file-then-resource choice as page 1, using this page's own file names
                    ' and embedded image.
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & PayrollApp37) Then
                        image2 = Drawing.Image.FromFile(g_strPayrollImagePath & PayrollApp38)
                    Else
                        image2 = TryCast(My.Resources._25_f940_2, Drawing.Image)
                    End If
            End Select

            Dim rrr As System.Drawing.Rectangle
            Dim it As System.Drawing.Point
            ' Same scroll reset as page 1, applied to the page 2 preview inside Panel2.
            rrr = C1PictureBox2.Bounds
            it = rrr.Location
            If it.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.DrawImage(image2, C1PdfDocument1.PageRectangle)

            ' Set the text center alignment.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            ' TextBox29 and TextBox30 share the top row at Y 52, at X 50 and 420.
            Dim rc1 = New RectangleF(pageWidth, pageHeight, 250, 25)
            rc1.Y = pageHeight + 52
            rc1.X = pageWidth + 50
            C1PdfDocument1.DrawString(TextBox29.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 420
            C1PdfDocument1.DrawString(TextBox30.Text, f, Brushes.Black, rc1, fmt)

            ' CheckBox4 and CheckBox5 marks go at X 60, 40 units apart. TextBox36 and TextBox37
            ' then share Y 280 with the CheckBox4 mark.
            If CheckBox4.Checked Then
                rc1.Y = pageHeight + 280
                rc1.X = pageWidth + 60
                C1PdfDocument1.DrawString(PayrollApp39, f, Brushes.Black, rc1, fmt)
            End If

            If CheckBox5.Checked Then
                rc1.Y = pageHeight + 320
                rc1.X = pageWidth + 60
                C1PdfDocument1.DrawString(PayrollApp40, f, Brushes.Black, rc1, fmt)
            End If

            rc1.Y = pageHeight + 280
            rc1.X = pageWidth + 262
            C1PdfDocument1.DrawString(TextBox36.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 430
            C1PdfDocument1.DrawString(TextBox37.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 305
            rc1.X = pageWidth + 435
            ' The five array fields share Y 305 and step right by 27 to 30 units, from X 435 to
            ' 548.
            C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 462
            C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 490
            C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 520
            C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 548
            C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 408
            rc1.X = pageWidth + 385
            ' TextBox39 and TextBox40 share X 385, 25 units apart.
            C1PdfDocument1.DrawString(TextBox39.Text, f, Brushes.Black, rc1, fmt)
            rc1.Y = pageHeight + 433
            rc1.X = pageWidth + 385
            C1PdfDocument1.DrawString(TextBox40.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 460
            rc1.X = pageWidth + 430
            ' TextBox41 and TextBox42 are 3 units apart vertically but sit in different columns,
            ' at X 430 and 120.
            C1PdfDocument1.DrawString(TextBox41.Text, f, Brushes.Black, rc1, fmt)
            rc1.Y = pageHeight + 463
            rc1.X = pageWidth + 120
            C1PdfDocument1.DrawString(TextBox42.Text, f, Brushes.Black, rc1, fmt)

            ' CheckBox11's mark is drawn at X 562, further right than any other field on this
            ' page.
            If CheckBox11.Checked Then
                rc1.Y = pageHeight + 505
                rc1.X = pageWidth + 562
                C1PdfDocument1.DrawString(PayrollApp41, f, Brushes.Black, rc1, fmt)
            End If

            rc1.Y = pageHeight + 543
            rc1.X = pageWidth + 150
            ' From Y 543 to 650 the lower block uses a left column at X 150 and a right column at
            ' X 455. The row at Y 572 has only the right value, and the row at Y 650 adds a middle
            ' value at X 315.
            C1PdfDocument1.DrawString(TextBox43.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 455
            C1PdfDocument1.DrawString(TextBox52.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 572
            rc1.X = pageWidth + 455
            C1PdfDocument1.DrawString(TextBox51.Text, f, Brushes.Black, rc1, fmt)
            rc1.Y = pageHeight + 600
            rc1.X = pageWidth + 150
            C1PdfDocument1.DrawString(TextBox44.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 455
            C1PdfDocument1.DrawString(TextBox50.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 625
            rc1.X = pageWidth + 150
            C1PdfDocument1.DrawString(TextBox45.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 455
            C1PdfDocument1.DrawString(TextBox49.Text, f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 650
            rc1.X = pageWidth + 150
            C1PdfDocument1.DrawString(TextBox46.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 315
            C1PdfDocument1.DrawString(TextBox47.Text, f, Brushes.Black, rc1, fmt)
            rc1.X = pageWidth + 455
            C1PdfDocument1.DrawString(TextBox48.Text, f, Brushes.Black, rc1, fmt)

            '------------------------------------------------------------------------------------------
            rc1 = New RectangleF(pageWidth, pageHeight, 110, 25)
            ' Switches to right alignment within 110-wide rectangles, as on page 1. fmt here is
            ' page 2's own object, so page 1's setting does not carry over.
            fmt.Alignment = StringAlignment.Far

            ' Five amounts form one column at X 350, right aligned to 460 and spaced 25 units
            ' apart from Y 115 to 215. X is set once and kept for all five.
            rc1.X = pageWidth + 350
            rc1.Y = pageHeight + 115
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 140
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 165
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 190
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), f, Brushes.Black, rc1, fmt)

            rc1.Y = pageHeight + 215
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox35.Text, 2, False), f, Brushes.Black, rc1, fmt)

        Finally
            ' Any failure on page 2 stops drawing at that point and is passed on to ActPrint_Click,
            ' as on page 1.
            m_PrintResources.AddRange(New IDisposable() {image2, fmt, f, f8})
        End Try
    End Sub

End Class
