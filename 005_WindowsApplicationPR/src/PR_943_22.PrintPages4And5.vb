' Renders two pages of a form into C1PdfDocument1 by drawing a background image over the whole
' page and then placing text-box values at fixed page coordinates. PrintPage_4 prints a few header
' fields, a slash-joined value built from three boxes and one amount formatted by
' ConvertPrintingAmount. PrintPage_5 prints four single-character boxes, two text fields and six
' month groups of values, laid out as two blocks of three columns with a total under each. Each
' method calls NewPage first, so each call appends its own page. Each passes its fonts, format and
' image to m_PrintResources instead of disposing them, so that list must outlive the document's
' drawing.
Imports C1.C1Report
Imports WindowsApplication_PR.Module_StringFormat
Imports C1.Util.Win
Imports WELSANOR.BDE
Imports System
Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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
    ''' PrintPage_5 reads elements 0 to 3 of this array, so it must hold at least four text boxes
    ''' before that method runs.
    ''' </summary>
    Dim myTextBoxArray2() As TextBox
    'Печат_2
    Private Sub PrintPage_4()

        Dim fontText As New Font("Arial", 11)
        Dim fontData As New Font("Arial", 8)

        Dim PrintRect As RectangleF
        Dim strFormat As StringFormat

        Dim LineWidth_2 As Integer
        Dim PrintX_2 As Integer
        Dim PrintY_2 As Integer

        Dim PrintCharX As Decimal
        Dim PrintCharY As Decimal

        PrintX_2 = 0
        PrintY_2 = 0

        PrintRect = C1PdfDocument1.PageRectangle
        strFormat = New StringFormat

        PrintCharX = 0.725D

        PrintCharY = 0.713D

        Dim img As Image = Nothing
        Try

            ' A negative Y means the picture box has been scrolled up inside its panel; the scroll
            ' position is then reset to the origin before the page is drawn.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If


            ' The new page is opened before any drawing, so everything below lands on this page
            ' rather than on the previous one.
            C1PdfDocument1.NewPage()

            ' The background image is loaded only when Utility.g_Year equals 2022; for any other
            ' year img stays Nothing when it reaches DrawImage.
            If Utility.g_Year = 2022 Then
                img = My.Resources._22_f943_v
            End If

            ' The image is drawn before any text so that the text is painted on top of it. It is
            ' stretched to the full PageRectangle.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Text is centred vertically and left-aligned in a 250 by 25 box. For example, the box
            ' placed at Y 620 centres its line at about Y 632.5.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            PrintRect = New RectangleF(PrintX_2, PrintY_2, 250, 25)


            ' PrintX_2 and PrintY_2 are both zero, so every offset here is an absolute position
            ' measured from the page's top-left corner.
            PrintRect.Y = PrintY_2 + 620
            PrintRect.X = PrintX_2 + 50

            C1PdfDocument1.DrawString(TextBox160.Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.Y = PrintY_2 + 650
            ' TextBox159, 158 and 157 share X 275 and sit at Y 650, 665 and 675, so their 25-high
            ' boxes overlap vertically.
            PrintRect.X = PrintX_2 + 275

            C1PdfDocument1.DrawString(TextBox159.Text, fontText, Brushes.Black, PrintRect, strFormat)


            PrintRect.Y = PrintY_2 + 665

            C1PdfDocument1.DrawString(TextBox158.Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.Y = PrintY_2 + 675

            C1PdfDocument1.DrawString(TextBox157.Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.Y = PrintY_2 + 695

            ' The three values are joined with slashes; for example "1", "2" and "3" print as
            ' "1/2/3".
            C1PdfDocument1.DrawString(TextBox156.Text & "/" & TextBox155.Text & "/" & TextBox154.Text, fontText, Brushes.Black, PrintRect, strFormat)

            ' The amount uses a narrower 110-wide box, right-aligned, so its right edge falls at X
            ' 452 + 110 = 562.
            PrintRect = New RectangleF(PrintX_2, PrintY_2, 110, 25)

            strFormat.Alignment = StringAlignment.Far

            PrintRect.Y = PrintY_2 + 620
            PrintRect.X = PrintX_2 + 452

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), fontText, Brushes.Black, PrintRect, strFormat)

        Finally
            ' The Finally block hands the resources over even if a draw call throws. img may be
            ' Nothing here when the year is not 2022.
            m_PrintResources.AddRange(New IDisposable() {fontText, fontData, strFormat, img})
        End Try

    End Sub
    'Печат_3
    Private Sub PrintPage_5()

        Dim fontText As New Font("Arial", 11)
        Dim fontData As New Font("Arial", 8)

        Dim PrintRect As RectangleF
        Dim strFormat As StringFormat

        Dim LineWidth As Integer
        Dim PrintX As Integer
        Dim PrintY As Integer
        Dim ptzh As Integer

        Dim PrintCharX As Decimal
        Dim PrintCharY As Decimal

        PrintX = 0
        PrintY = 0

        PrintRect = C1PdfDocument1.PageRectangle
        strFormat = New StringFormat

        PrintCharX = 0.725D

        PrintCharY = 0.713D


        Dim img As Image = Nothing
        Try

            ' Same scroll reset as on the previous page, here applied to Panel5 and its picture
            ' box.
            If C1PictureBox5.Bounds.Location.Y < 0 Then
                Panel5.AutoScrollPosition = New Point(0, 0)
            End If


            C1PdfDocument1.NewPage()

            If Utility.g_Year = 2022 Then
                img = My.Resources._20_f943a_1
            End If

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            PrintRect = New RectangleF(PrintX, PrintY, 250, 25)

            ptzh = 0

            ' The four characters are spaced 13 units apart, at X 510, 523, 536 and 549, all on
            ' the row at Y 53.
            PrintRect.Y = PrintY + 53
            PrintRect.X = PrintX + 510

            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 523

            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 536

            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 549

            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.Y = PrintY + 85
            PrintRect.X = PrintX + 40

            C1PdfDocument1.DrawString(TextBox48.Text, fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 410

            C1PdfDocument1.DrawString(TextBox49.Text, fontText, Brushes.Black, PrintRect, strFormat)

            ' From here on, values are right-aligned in 110-wide boxes. ptzh 137 is the top offset
            ' of the first block, which holds months 1 to 3.
            PrintRect = New RectangleF(PrintX, PrintY, 110, 25)

            strFormat.Alignment = StringAlignment.Far
            ptzh = 137

            ' The collection is indexed from 1. Only entries whose Val is above zero print, so
            ' empty, zero or non-numeric text leaves its cell blank. Entries 1 to 15 fill the left
            ' sub-column and later entries restart at row 1 in the right one. For example, i = 3
            ' gives Y 137 + 36 = 173 at X 10, and i = 18 gives the same Y 173 at X 104.
            For i As Integer = 1 To Month_1.Count
                If Val(Month_1(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 10

                        C1PdfDocument1.DrawString(Month_1(i).Text, fontText, Brushes.Black, PrintRect, strFormat)

                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 104

                        C1PdfDocument1.DrawString(Month_1(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i

            ' Month_2 uses the same row rule as Month_1, with its sub-columns shifted to X 190 and
            ' 283.
            For i As Integer = 1 To Month_2.Count
                If Val(Month_2(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 190

                        C1PdfDocument1.DrawString(Month_2(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 283

                        C1PdfDocument1.DrawString(Month_2(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i

            ' Month_3 fills the third column pair, at X 372 and 468.
            For i As Integer = 1 To Month_3.Count
                If Val(Month_3(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 372

                        C1PdfDocument1.DrawString(Month_3(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 468

                        C1PdfDocument1.DrawString(Month_3(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i

            ' The totals row sits 204 below ptzh (Y 341), two rows beneath the fifteenth row at
            ' ptzh + 180. Each total is placed under the right sub-column of its month. The " лв."
            ' suffix is removed so that only the number prints.
            PrintRect.Y = PrintY + ptzh + 204
            PrintRect.X = PrintX + 104

            C1PdfDocument1.DrawString(Replace(TotalMounths_2(1).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 283

            C1PdfDocument1.DrawString(Replace(TotalMounths_2(2).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 468

            C1PdfDocument1.DrawString(Replace(TotalMounths_2(3).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

            ' The second block, months 4 to 6, reuses the same column positions moved 227 units
            ' down. Its totals therefore land at 364 + 204 = 568.
            ptzh = 364

            For i As Integer = 1 To Month_4.Count
                If Val(Month_4(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 10

                        C1PdfDocument1.DrawString(Month_4(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 104

                        C1PdfDocument1.DrawString(Month_4(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i
            For i As Integer = 1 To Month_5.Count
                If Val(Month_5(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 190

                        C1PdfDocument1.DrawString(Month_5(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 283

                        C1PdfDocument1.DrawString(Month_5(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i
            For i As Integer = 1 To Month_6.Count
                If Val(Month_6(i).Text) > 0 Then
                    If i < 16 Then
                        PrintRect.Y = PrintY + ptzh + (12 * i)
                        PrintRect.X = PrintX + 372

                        C1PdfDocument1.DrawString(Month_6(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    Else
                        PrintRect.Y = PrintY + ptzh + (12 * (i - 15))
                        PrintRect.X = PrintX + 468

                        C1PdfDocument1.DrawString(Month_6(i).Text, fontText, Brushes.Black, PrintRect, strFormat)
                    End If
                End If
            Next i
            PrintRect.Y = PrintY + ptzh + 204
            PrintRect.X = PrintX + 104

            ' TotalMounths_2 entries 4 to 6 belong to the second block, just as entries 1 to 3
            ' belong to the first.
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(4).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 283

            C1PdfDocument1.DrawString(Replace(TotalMounths_2(5).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

            PrintRect.X = PrintX + 468

            C1PdfDocument1.DrawString(Replace(TotalMounths_2(6).Text, " лв.", ""), fontText, Brushes.Black, PrintRect, strFormat)

        Finally
            ' The same handoff as on page 4 applies: the objects are disposed later through
            ' m_PrintResources, not by this method.
            m_PrintResources.AddRange(New IDisposable() {fontText, fontData, strFormat, img})
        End Try

    End Sub
End Class
