' Draws two pages of a form into C1PdfDocument1 by filling in a scanned form image with the values
' from the on-screen controls. PrintPage_2 and PrintPage_V each start a new PDF page, stretch the
' form image for Utility.g_Year across it, and write each control's text at that control's form
' Location scaled into page units. X is multiplied by g_LineHeight (0.74) and Y by g_ColWidth
' (0.712), so the printed fields keep the same layout as the screen. Each call adds one page, so
' pages appear in the order the caller invokes these methods. Fonts, the format and the image are
' not disposed here; they are added to the shared m_PrintResources list.
Imports VB = Microsoft.VisualBasic

Partial Class PR_944_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Fills the second form page from the controls on the panel that holds C1PictureBox2. It needs
    ''' C1PdfDocument1 to be ready for NewPage, MyMonthEn to name a font family, myTextBoxArray4 to
    ''' hold at least five boxes, and Months to hold twelve.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim Heading1Font As System.Drawing.Font = New System.Drawing.Font(MyMonthEn, 11)
        Dim Heading2Font As System.Drawing.Font = New System.Drawing.Font(MyMonthEn, 8)
        Dim g_currX As Integer = 0
        Dim g_currY As Integer = 0
        Dim rect As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim fmt As StringFormat = New StringFormat

        ' These are scale factors from form pixels to page units: X uses g_LineHeight and Y uses
        ' g_ColWidth. For example, a box at Location (100, 200) prints at X = 0 + 100 × 0.74 = 74
        ' and Y = 0 + 200 × 0.712 = 142.4. The Decimal products are converted to Single when they
        ' are stored in rect.
        Dim g_LineHeight As Decimal = 74 / 100
        Dim g_ColWidth As Decimal = 712 / 1000
        Dim img As Image = Nothing

        ' Any exception in this block ends the page and goes to ActPrint_Click, which reports it
        ' and saves no PDF.
        Try


            Dim pos As Point
            pos = Me.C1PictureBox2.Bounds.Location
            ' A negative Y means the panel is scrolled down. Resetting the scroll position puts
            ' the picture box back at the origin, so the Locations read below are taken with the
            ' panel unscrolled.
            If pos.Y < 0 Then
                Me.Panel2.AutoScrollPosition = New Point(0, 0)
            End If


            ' Adds a fresh page, so every following DrawImage and DrawString call lands on this
            ' page and not on the previous one.
            Me.C1PdfDocument1.NewPage()
            ' Only 2024 has a case, so that is the only year that picks a form image here.
            Select Case Utility.g_Year

                Case 2024
                    img = My.Resources._24_f944_2

            End Select

            ' The image is stretched over the whole page rectangle, so the scaled control
            ' positions line up with the printed form.
            Me.C1PdfDocument1.DrawImage(img, Me.C1PdfDocument1.PageRectangle)

            ' Text is centred vertically in each 25-unit-high box and left-aligned. It stays
            ' left-aligned until the CheckBox5 block switches it to Far.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            ' One 250 × 25 rectangle is reused for every field and only its X and Y change. The Y
            ' set here is replaced by the control-based Y on the next line.
            rect = New RectangleF(g_currX, g_currY, 250, 25)
            rect.Y = g_currY + Me.TextBox29.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox29.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox29.Text, Heading1Font, Brushes.Black, rect, fmt)

            ' rect.Y is not reset, so TextBox30 prints on the same line as TextBox29, at its own
            ' X. The same reuse of Y happens wherever only X is updated below.
            rect.X = g_currX + Me.TextBox30.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, Heading1Font, Brushes.Black, rect, fmt)

            If Me.CheckBox4.Checked Then
                rect.Y = g_currY + CheckBox4.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox4.Location.X * g_LineHeight
                ' For each ticked check box, character 254 is drawn in the heading font at the
                ' check box's scaled position. An unticked box prints nothing.
                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)
            End If
            If Me.CheckBox8.Checked Then
                rect.Y = g_currY + CheckBox8.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox8.Location.X * g_LineHeight
                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)
            End If

            rect.Y = g_currY + Me.TextBox35.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox35.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, Heading1Font, Brushes.Black, rect, fmt)


            If Me.CheckBox6.Checked Then
                rect.Y = g_currY + CheckBox6.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox6.Location.X * g_LineHeight
                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)
            End If
            If Me.CheckBox7.Checked Then
                rect.Y = g_currY + CheckBox7.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox7.Location.X * g_LineHeight
                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)
            End If

            rect.Y = g_currY + TextBox36.Location.Y * g_ColWidth
            rect.X = g_currX + TextBox36.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + TextBox37.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, Heading1Font, Brushes.Black, rect, fmt)


            ' All five array boxes print on the row of element 0, because only element 0 sets Y.
            ' Each one then moves to its own X.
            rect.Y = g_currY + Me.myTextBoxArray4(0).Location.Y * g_ColWidth
            rect.X = g_currX + Me.myTextBoxArray4(0).Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(0).Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.myTextBoxArray4(1).Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(1).Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.myTextBoxArray4(2).Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(2).Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.myTextBoxArray4(3).Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(3).Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.myTextBoxArray4(4).Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(4).Text, Heading1Font, Brushes.Black, rect, fmt)


            rect.Y = g_currY + Me.TextBox39.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox39.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox39.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox40.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox40.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox40.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox42.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox42.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox42.Text, Heading1Font, Brushes.Black, rect, fmt)
            rect.X = g_currX + Me.TextBox41.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox41.Text, Heading1Font, Brushes.Black, rect, fmt)

            If Me.CheckBox11.Checked Then
                rect.Y = g_currY + CheckBox11.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox11.Location.X * g_LineHeight
                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)
            End If

            rect.Y = g_currY + Me.TextBox43.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox43.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox43.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.TextBox52.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox52.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox51.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox51.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox51.Text, Heading1Font, Brushes.Black, rect, fmt)


            rect.Y = g_currY + Me.TextBox44.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox44.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox44.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.TextBox50.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox50.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox45.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox45.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox45.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.TextBox49.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox49.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox46.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox46.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox46.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.TextBox47.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox47.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.X = g_currX + Me.TextBox48.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox48.Text, Heading1Font, Brushes.Black, rect, fmt)

            ' The amount in TextBox69 and the monthly totals print only when CheckBox5 is ticked.
            ' Otherwise this page ends after the fields above.
            If Me.CheckBox5.Checked = True Then
                rect.Y = g_currY + CheckBox5.Location.Y * g_ColWidth
                rect.X = g_currX + CheckBox5.Location.X * g_LineHeight

                Me.C1PdfDocument1.DrawString(Chr(254), Heading1Font, Brushes.Black, rect, fmt)

                ' Amounts go in a narrower 110-wide box and are right-aligned. Their text
                ' therefore ends at X + 110, not starting at X. The Far alignment stays in effect
                ' for the rest of this method.
                rect = New RectangleF(g_currX + 0, g_currY, 110, 25)
                fmt.Alignment = StringAlignment.Far
                rect.Y = g_currY + Me.TextBox69.Location.Y * g_ColWidth
                rect.X = g_currX + Me.TextBox69.Location.X * g_LineHeight
                Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox69.Text, 2, False), Heading1Font, Brushes.Black, rect, fmt)


                ' The monthly totals use an 80-wide box, so each one ends at X + 80.
                rect = New RectangleF(g_currX + 0, g_currY, 80, 25)
                fmt.Alignment = StringAlignment.Far
                For i As Integer = 1 To 12
                    ' Months is a Collection, so indexing starts at 1 and all 12 items must exist.
                    ' A month with no liability gets no total printed.
                    If Months(i).Text <> "" Then
                        ' The box Locations are in screen units and take the same scale factors as
                        ' the other fields.
                        rect.Y = g_currY + Months(i).Location.Y * g_ColWidth
                        rect.X = g_currX + Months(i).Location.X * g_LineHeight
                        Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Months(i).Text, 2, False), Heading1Font, Brushes.Black, rect, fmt)
                    End If
                Next
            End If


        Finally
            ' This runs even when drawing throws. img may be Nothing here if the year had no case.
            m_PrintResources.AddRange(New IDisposable() {img, Heading1Font, Heading2Font, fmt})
        End Try
    End Sub
    ''' <summary>
    ''' Fills the one-page form from the controls on the panel that holds C1PictureBox4. It uses the
    ''' same scaling and resource handling as PrintPage_2, but shifts every row down by g_currY.
    ''' </summary>
    Private Sub PrintPage_V()
        Dim Heading1Font As System.Drawing.Font = New System.Drawing.Font(MyMonthEn, 11)
        Dim Heading2Font As System.Drawing.Font = New System.Drawing.Font(MyMonthEn, 8)
        Dim g_currX As Integer = 0
        ' The 40-unit offset moves every field on this page down. For example, a box at Location.Y
        ' 100 prints at Y = 40 + 100 × 0.712 = 111.2.
        Dim g_currY As Integer = 40
        Dim rect As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim fmt As StringFormat = New StringFormat

        Dim g_LineHeight As Decimal = 74 / 100
        Dim g_ColWidth As Decimal = 712 / 1000

        Dim img As Image = Nothing
        Try


            Dim pos As Point
            ' This is the same scroll reset as on page 2, applied to Panel4, so the Locations read
            ' below are unscrolled.
            pos = Me.C1PictureBox4.Bounds.Location
            If pos.Y < 0 Then
                Me.Panel4.AutoScrollPosition = New Point(0, 0)
            End If


            Me.C1PdfDocument1.NewPage()
            ' As on page 2, only 2024 has a case, so it is the only year that picks a form image
            ' here.
            Select Case Utility.g_Year

                Case 2024
                    img = My.Resources._24_f944_v

            End Select

            Me.C1PdfDocument1.DrawImage(img, Me.C1PdfDocument1.PageRectangle)

            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            rect = New RectangleF(g_currX, g_currY, 250, 25)
            rect.Y = g_currY + Me.TextBox160.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox160.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox160.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox159.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox159.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(Me.TextBox159.Text, Heading1Font, Brushes.Black, rect, fmt)

            ' TextBox158 and TextBox157 keep TextBox159's X, so all three print left-aligned in
            ' one column. Only their rows differ.
            rect.Y = g_currY + Me.TextBox158.Location.Y * g_ColWidth
            Me.C1PdfDocument1.DrawString(Me.TextBox158.Text, Heading1Font, Brushes.Black, rect, fmt)

            rect.Y = g_currY + Me.TextBox157.Location.Y * g_ColWidth
            Me.C1PdfDocument1.DrawString(Me.TextBox157.Text, Heading1Font, Brushes.Black, rect, fmt)

            ' The three boxes are joined with " / " into one string at TextBox156's row. The extra
            ' 5 units move that string down a little from its scaled position.
            rect.Y = g_currY + Me.TextBox156.Location.Y * g_ColWidth + 5
            Me.C1PdfDocument1.DrawString(Me.TextBox156.Text & " / " & Me.TextBox155.Text & " / " & Me.TextBox154.Text, Heading1Font, Brushes.Black, rect, fmt)

            ' The amount is right-aligned in a 110-wide box, so it ends at X + 110. This follows
            ' the same pattern as the amounts on page 2.
            rect = New RectangleF(g_currX + 0, g_currY, 110, 25)
            fmt.Alignment = StringAlignment.Far
            rect.Y = g_currY + Me.TextBox153.Location.Y * g_ColWidth
            rect.X = g_currX + Me.TextBox153.Location.X * g_LineHeight
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox153.Text, 2, False), Heading1Font, Brushes.Black, rect, fmt)
        Finally
            ' As on page 2, this runs even when drawing throws. The objects are handed to
            ' m_PrintResources instead of being disposed here.
            m_PrintResources.AddRange(New IDisposable() {img, Heading1Font, Heading2Font, fmt})
        End Try
    End Sub

End Class
