' Renders two pages into the shared C1PdfDocument1 from the values on this form. Each method
' appends a page with NewPage, lays a year-selected background image over the whole page
' rectangle, then draws control text at fixed page coordinates. PrintPage_4 places a few single
' fields and one formatted amount; PrintPage_5 places four entries from myTextBoxArray2, two
' header fields and a grid of monthly values with their totals. Because each call appends a page,
' calling PrintPage_4 before PrintPage_5 is what puts them in that order. Fonts, the string format
' and the image are not disposed here but handed to m_PrintResources, whose owner decides when
' they are released.
Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_5 reads entries 0 to 3 of this array, so it must be filled with at least four text
    ''' boxes before that method runs.
    ''' </summary>
    Dim myTextBoxArray2 As TextBox()

    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox5 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws each field into a fixed-size box whose top-left corner is set per field, so moving a
    ''' field means changing its X or Y offset only.
    ''' </summary>
    Private Sub PrintPage_4()
        '**************************************************
        ' Fonts
        '**************************************************
        Dim MyDrawFont2 As Font = New Font("Arial Unicode MS", 11)
        Dim myFontWA As Font = New Font("Wingdings", 8)
        '**************************************************
        ' Draw Page
        '**************************************************
        Dim rct As RectangleF
        Dim MyPosX As Integer = 0
        Dim MyPosY As Integer = 0
        rct = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()
        Dim aniScrollPos As Decimal = 0.725D
        Dim auxscrollpos As Decimal = 0.713D
        Dim bmp As Image = Nothing
        Try


            Dim bounds = C1PictureBox4.Bounds
            Dim A As Point = bounds.Location
            ' A negative top edge means the picture box is scrolled above the panel's visible
            ' area, and the panel is scrolled back to its origin before the page is built.
            If A.Y < 0 Then Panel4.AutoScrollPosition = New Point(0, 0)

            ' Everything drawn after this call lands on the newly appended page.
            C1PdfDocument1.NewPage()

            ' Only 2021 selects a background; for any other g_Year bmp stays Nothing, no image is
            ' drawn, and the text is still placed at the same coordinates.
            Select Case g_Year
                Case 2021
                    bmp = My.Resources._21_f943_v
            End Select
            If bmp IsNot Nothing Then C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

            ' With vertical centring in a 25-unit-high box, the text's midline sits 12.5 below the
            ' given Y, so Y is the box top rather than the baseline.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near

            ' The 250-wide left-aligned box is reused; later fields keep X at 275 and change only
            ' Y.
            rct = New RectangleF(MyPosX, MyPosY, 250.0F, 25.0F)
            rct.Y = MyPosY + 620 : rct.X = MyPosX + 50 'μετρα
            C1PdfDocument1.DrawString(TextBox160.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            rct.Y = MyPosY + 650 : rct.X = MyPosX + 275 'μετρα
            C1PdfDocument1.DrawString(TextBox159.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            rct.Y = MyPosY + 665 'μετρα
            C1PdfDocument1.DrawString(TextBox158.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            rct.Y = MyPosY + 675 'μετρα
            C1PdfDocument1.DrawString(TextBox157.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            rct.Y = MyPosY + 695 'μετρα
            ' The three values are joined with single spaces, so empty boxes still leave their
            ' separating spaces in the output.
            C1PdfDocument1.DrawString(TextBox156.Text + " " + TextBox155.Text + " " + TextBox154.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            ' The amount box is 110 wide and right-aligned, so at X 452 the text's right edge sits
            ' at 562.
            rct = New RectangleF(MyPosX, MyPosY, 110.0F, 25.0F)
            stringFormat.Alignment = StringAlignment.Far
            rct.Y = MyPosY + 620 : rct.X = MyPosX + 452 'μετρα
            ' The amount text goes through ConvertPrintingAmount before drawing instead of being
            ' printed as typed.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), MyDrawFont2, Brushes.Black, rct, stringFormat)


        Finally
            ' Finally runs even if drawing throws, so these objects are registered for later
            ' release on every path; bmp may be Nothing here.
            m_PrintResources.AddRange(New IDisposable() {MyDrawFont2, myFontWA, stringFormat, bmp})
        End Try
    End Sub

    ''' <summary>
    ''' Builds a page with a header and two blocks of three month columns, each month split into two
    ''' sub-columns of up to fifteen rows, followed by a totals row.
    ''' </summary>
    Private Sub PrintPage_5()
        '**************************************************
        ' Fonts
        '**************************************************
        Dim MyDrawFont2 As Font = New Font("Courier New", 11)
        Dim myFontWA As Font = New Font("Wingdings", 8)
        '**************************************************
        ' Draw Page
        '**************************************************
        Dim rct As RectangleF
        Dim MyPosX As Integer = 0
        Dim MyPosY As Integer = 0
        rct = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()
        Dim aniScrollPos As Decimal = 0.725D
        Dim auxscrollpos As Decimal = 0.713D
        Dim bmp As Image = Nothing
        Try

            Dim bounds = C1PictureBox5.Bounds
            Dim A As Point = bounds.Location
            If A.Y < 0 Then Panel5.AutoScrollPosition = New Point(0, 0)

            C1PdfDocument1.NewPage()

            Select Case g_Year
                Case 2021
                    bmp = My.Resources._20_f943a_1
            End Select
            If bmp IsNot Nothing Then C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near


            Dim i As Integer
            rct = New RectangleF(MyPosX, MyPosY, 250.0F, 25.0F)

            i = 0
            ' The four array entries are drawn 13 units apart, at X 510, 523, 536 and 549, on one
            ' line.
            rct.Y = MyPosY + 53 : rct.X = MyPosX + 510 'μετρα
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 523
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 536
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 549
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)

            rct.Y = MyPosY + 85
            rct.X = MyPosX + 40 'μετρα
            C1PdfDocument1.DrawString(TextBox48.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 410
            C1PdfDocument1.DrawString(TextBox49.Text, MyDrawFont2, Brushes.Black, rct, stringFormat)


            ' Month values use a 110-wide right-aligned box, so each X below is the left edge and
            ' the text ends 110 to its right.
            rct = New RectangleF(MyPosX, MyPosY, 110.0F, 25.0F)
            stringFormat.Alignment = StringAlignment.Far

            Dim j As Integer
            Dim PosY As Integer
            PosY = 137


            ' Entries 1 to 15 fill the left sub-column and 16 onward wrap to the right one at the
            ' same row heights; for example j = 3 draws at Y 173, X 10 and j = 18 at Y 173, X 104.
            ' Val skips blank, zero and non-numeric text, and the loop assumes the collection
            ' accepts indices 1 through Count.
            For j = 1 To Month_1.Count
                If Val(Month_1(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 10
                        C1PdfDocument1.DrawString(Month_1(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 104
                        C1PdfDocument1.DrawString(Month_1(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            ' The second month of the block uses X 190 and 283, with the same 12-unit row step.
            For j = 1 To Month_2.Count
                If Val(Month_2(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 190
                        C1PdfDocument1.DrawString(Month_2(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 283
                        C1PdfDocument1.DrawString(Month_2(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            ' The third month of the block uses X 372 and 468.
            For j = 1 To Month_3.Count
                If Val(Month_3(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 372
                        C1PdfDocument1.DrawString(Month_3(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 468
                        C1PdfDocument1.DrawString(Month_3(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            ' 68 * 3 is 204, so totals sit at Y 341, below the fifteenth row at Y 317, each under
            ' its month's right sub-column.
            rct.Y = MyPosY + PosY + 68 * 3 : rct.X = MyPosX + 104
            ' Commas are stripped from the first three totals before drawing.
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(1).Text, ",", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(2).Text, ",", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(3).Text, ",", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)

            ' The second block restarts at Y 364 with the same column X values, so its totals land
            ' at Y 568.
            PosY = 364
            For j = 1 To Month_4.Count
                If Val(Month_4(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 10
                        C1PdfDocument1.DrawString(Month_4(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 104
                        C1PdfDocument1.DrawString(Month_4(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            For j = 1 To Month_5.Count
                If Val(Month_5(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 190
                        C1PdfDocument1.DrawString(Month_5(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 283
                        C1PdfDocument1.DrawString(Month_5(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            For j = 1 To Month_6.Count
                If Val(Month_6(j).Text) > 0 Then
                    If j < 16 Then
                        rct.Y = MyPosY + PosY + (12 * j) : rct.X = MyPosX + 372
                        C1PdfDocument1.DrawString(Month_6(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    Else
                        rct.Y = MyPosY + PosY + (12 * (j - 15)) : rct.X = MyPosX + 468
                        C1PdfDocument1.DrawString(Month_6(j).Text, MyDrawFont2, Brushes.Black, rct, stringFormat)
                    End If
                End If
            Next
            rct.Y = MyPosY + PosY + 68 * 3 : rct.X = MyPosX + 104
            ' For the last three totals the ".00" text is removed, while commas are kept.
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(4).Text, ".00", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(5).Text, ".00", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)
            rct.X = MyPosX + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(6).Text, ".00", ""), MyDrawFont2, Brushes.Black, rct, stringFormat)

        Finally
            ' As on page 4, the objects are handed over even when drawing fails, and bmp may be
            ' Nothing.
            m_PrintResources.AddRange(New IDisposable() {MyDrawFont2, myFontWA, stringFormat, bmp})
        End Try

    End Sub



End Class
