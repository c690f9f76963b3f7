' Builds PDF pages in C1PdfDocument1 by drawing a form image as the page background and then
' writing the text of on-screen TextBoxes, plus an "X" for each checked CheckBox, at spots taken
' from each control's Location. Each Location is scaled by 0.74 across and 0.712 down. PrintPage_3
' fills one page from the controls over C1PictureBox3 in Panel3, and PrintPage_V fills another
' from those over C1PictureBox4 in Panel4. Each method calls NewPage first, so every call appends
' one page and the order of the calls sets the page order. Fonts, the StringFormat and the image
' are handed to m_PrintResources rather than disposed here.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.Drawing
Partial Friend Class PR_944_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Adds one page to C1PdfDocument1 with the scanned form as background and each field's text
    ''' laid over it. Any exception stops drawing the rest of the page and goes to ActPrint_Click,
    ''' which reports it and saves no PDF.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim printFont As Font = New Font($"Microsoft Sans Serif", 11)
        Dim printFont_sign As Font = New Font($"Microsoft Sans Serif", 8)
        Dim iStartX As Integer = 0
        Dim iStartY As Integer = 0

        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        ' Form-to-page scale factors. 74 / 100 is computed as a Double and stored as the Decimal
        ' 0.74. For example, a control at X = 500, Y = 300 lands at page X = 370 and Y = 213.6,
        ' because iStartX and iStartY are both 0 and add no offset.
        Dim iW_Ratio As Decimal = 74 / 100
        Dim iH_Ratio As Decimal = 712 / 1000

        Dim img As System.Drawing.Image = Nothing
        Try
            ' A negative Y means the panel is scrolled. Resetting AutoScrollPosition to the top
            ' puts the picture box back at its unscrolled place before any control Location is
            ' read for scaling.
            Dim p As Point = C1PictureBox3.Bounds.Location
            If p.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If
            ' A new page is started before the background is drawn, so the image and all text land
            ' on a page of their own.
            C1PdfDocument1.NewPage()
            If Utility.g_Year = 2023 Then
                img = Image.FromFile(Utility.g_strPayrollImagePath + "")
            End If

            ' The image is stretched over the whole page rectangle, so the scale ratios above must
            ' match how the on-screen form maps onto that page.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            ' With LineAlignment Center, each string is centred vertically in a 25-unit band that
            ' starts at the scaled Y. With Near, text starts at the scaled X.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rect = New RectangleF(iStartX, iStartY, 250, 25)

            p = TextBox76.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox76.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox76.Text, printFont, Brushes.Black, rect, sf)

            ' TextBox75 keeps the Y just set from TextBox76, so the two are drawn on one row. Only
            ' X changes.
            p = TextBox75.Location
            rect.X = iStartX + p.X * iW_Ratio

            Me.C1PdfDocument1.DrawString(Me.TextBox75.Text, printFont, Brushes.Black, rect, sf)

            ' An unchecked box draws nothing and leaves rect.Y alone. Every field after it sets
            ' its own Y, so skipping the box does not move the following rows.
            If Me.CheckBox8.Checked = True Then
                p = CheckBox8.Location
                rect.Y = iStartY + p.Y * iH_Ratio

                p = CheckBox8.Location
                rect.X = iStartX + p.X * iW_Ratio
                Me.C1PdfDocument1.DrawString("X", printFont, Brushes.Black, rect, sf)
            End If

            p = TextBox35.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox35.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, printFont, Brushes.Black, rect, sf)

            If Me.CheckBox6.Checked = True Then
                p = CheckBox6.Location
                rect.Y = iStartY + p.Y * iH_Ratio

                p = CheckBox6.Location
                rect.X = iStartX + p.X * iW_Ratio
                Me.C1PdfDocument1.DrawString("X", printFont, Brushes.Black, rect, sf)
            End If
            If Me.CheckBox7.Checked = True Then
                p = CheckBox7.Location
                rect.Y = iStartY + p.Y * iH_Ratio

                p = CheckBox7.Location
                rect.X = iStartX + p.X * iW_Ratio
                Me.C1PdfDocument1.DrawString("X", printFont, Brushes.Black, rect, sf)
            End If

            p = TextBox36.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox36.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox37.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, printFont, Brushes.Black, rect, sf)

            ' All five myTextBoxArray4 entries share the Y of element 0 and differ only in X. The
            ' array must hold at least five items, or indexing throws and the rest of the page is
            ' not drawn.
            p = myTextBoxArray4(0).Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = myTextBoxArray4(0).Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(0).Text, printFont, Brushes.Black, rect, sf)

            p = myTextBoxArray4(1).Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(1).Text, printFont, Brushes.Black, rect, sf)

            p = myTextBoxArray4(2).Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(2).Text, printFont, Brushes.Black, rect, sf)

            p = myTextBoxArray4(3).Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(3).Text, printFont, Brushes.Black, rect, sf)

            p = myTextBoxArray4(4).Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(4).Text, printFont, Brushes.Black, rect, sf)

            p = TextBox39.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox39.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox39.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox40.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox40.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox40.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox42.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox42.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox42.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox41.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox41.Text, printFont, Brushes.Black, rect, sf)

            If Me.CheckBox11.Checked = True Then
                p = CheckBox11.Location
                rect.Y = iStartY + p.Y * iH_Ratio

                p = CheckBox11.Location
                rect.X = iStartX + p.X * iW_Ratio
                Me.C1PdfDocument1.DrawString("X", printFont, Brushes.Black, rect, sf)
            End If

            p = TextBox43.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox43.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox43.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox52.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox52.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox51.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox51.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox51.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox44.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox44.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox44.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox50.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox50.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox45.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox45.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox45.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox49.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox49.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox46.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox46.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox46.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox47.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox47.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox48.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox48.Text, printFont, Brushes.Black, rect, sf)

            ' Amount fields switch to a narrower 110-unit box with Far alignment, so each amount
            ' is right-aligned and ends at scaled X + 110.
            rect = New RectangleF(iStartX, iStartY, 110, 25)

            sf.Alignment = StringAlignment.Far

            p = TextBox91.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox91.Location
            rect.X = iStartX + p.X * iW_Ratio

            ' Each amount is passed through ConvertPrintingAmount with 2 and False before drawing,
            ' instead of printing the raw text.
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox91.Text, 2, False), printFont, Brushes.Black, rect, sf)

            ' From here on only Y is updated, and X stays at TextBox91's scaled X. All eight
            ' amounts therefore share one right edge, whatever the on-screen X of TextBox92
            ' through TextBox105.
            p = TextBox92.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox92.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox95.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox95.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox101.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox101.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox102.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox102.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox103.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox103.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox104.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox104.Text, 2, False), printFont, Brushes.Black, rect, sf)

            p = TextBox105.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox105.Text, 2, False), printFont, Brushes.Black, rect, sf)

        Finally
            ' This runs even when drawing throws, so resources made before the failure are still
            ' handed over. img may be Nothing here. Ownership passes to m_PrintResources, so these
            ' objects outlive this method.
            m_PrintResources.AddRange(New IDisposable() {img, printFont, printFont_sign, sf})
        End Try

    End Sub

    ''' <summary>
    ''' Fills a second page the same way as PrintPage_3, using the controls over C1PictureBox4 and
    ''' scrolling Panel4 back to the top first. It adds a short list of text rows and one
    ''' right-aligned amount.
    ''' </summary>
    Private Sub PrintPage_V()
        Dim printFont As Font = New Font($"Microsoft Sans Serif", 11)
        Dim printFont_sign As Font = New Font($"Microsoft Sans Serif", 8)
        Dim iStartX As Integer = 0
        Dim iStartY As Integer = 0
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim iW_Ratio As Decimal = 74 / 100
        Dim iH_Ratio As Decimal = 712 / 1000

        Dim img As System.Drawing.Image = Nothing
        Try
            Dim p As Point = C1PictureBox4.Bounds.Location
            If p.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.NewPage()
            If Utility.g_Year = 2023 Then
                ' The background is loaded only when Utility.g_Year is 2023. Otherwise img stays
                ' Nothing when DrawImage is called.
                img = Image.FromFile(Utility.g_strPayrollImagePath + "PR_Gov_944_2023v.jpg")
            End If

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rect = New RectangleF(iStartX, iStartY, 250, 25)
            p = TextBox160.Location
            rect.Y = iStartY + p.Y * iH_Ratio
            p = TextBox160.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox160.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox159.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox159.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox159.Text, printFont, Brushes.Black, rect, sf)

            ' TextBox158 and TextBox157 reuse TextBox159's X and take only their own Y, so these
            ' rows are left-aligned with it.
            p = TextBox158.Location
            rect.Y = iStartY + p.Y * iH_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox158.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox157.Location
            rect.Y = iStartY + p.Y * iH_Ratio
            Me.C1PdfDocument1.DrawString(Me.TextBox157.Text, printFont, Brushes.Black, rect, sf)

            p = TextBox156.Location
            ' The extra 5 units push this combined row slightly lower than its control's scaled Y.
            rect.Y = iStartY + p.Y * iH_Ratio + 5
            ' Three fields are printed as one string, with TextBox155 in parentheses between the
            ' other two. A long result can be cut off by the 250-unit width.
            Me.C1PdfDocument1.DrawString(Me.TextBox156.Text + "  (" + Me.TextBox155.Text + ")  " + Me.TextBox154.Text,
                                         printFont, Brushes.Black, rect, sf)
            ' The amount uses a fresh 110-unit box with Far alignment, so it is right-aligned at
            ' scaled X + 110, as on the other page.
            rect = New RectangleF(iStartX, iStartY, 110, 25)
            sf.Alignment = StringAlignment.Far
            p = TextBox153.Location
            rect.Y = iStartY + p.Y * iH_Ratio

            p = TextBox153.Location
            rect.X = iStartX + p.X * iW_Ratio
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox153.Text, 2, False), printFont, Brushes.Black, rect, sf)

        Finally
            ' As in PrintPage_3, the resources are handed to m_PrintResources even after a
            ' failure, and img may be Nothing.
            m_PrintResources.AddRange(New IDisposable() {img, printFont, printFont_sign, sf})
        End Try

    End Sub
End Class
