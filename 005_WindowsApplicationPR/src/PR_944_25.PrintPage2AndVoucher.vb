' Builds two PDF pages in C1PdfDocument1 from what the user typed on this form, as a C1 ribbon
' form. PrintPage_2 builds the second page and PrintPage_V builds a payment voucher page. Each
' method clears its panel's scroll offset and calls NewPage, so the order of calls sets the page
' order. It then stretches a background image over the page and overlays each control's text, or
' an "X" for each ticked box. Positions come from scaling the control's on-screen Location by the
' factors W and H. Fonts, the string format and the image are handed to m_PrintResources rather
' than disposed in place.
Partial Class PR_944_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_2 reads entries 0 to 4 of this array, so it must hold at least five text boxes
    ''' before printing. All five share one printed row.
    ''' </summary>
    Private myTextBoxArray4() As TextBox
    ''' <summary>
    ''' The month controls, read by 1-based index 1 to 12 and accessed late-bound through .Text and
    ''' .Location. Fewer than twelve items makes the month loop fail.
    ''' </summary>
    Private Months As New Collection

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

#Region "Page 2"
    ''' <summary>
    ''' Fills the second page: the user's text at each control's scaled position, and an "X" for
    ''' each ticked check box.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim myPrinterFont As New System.Drawing.Font("Lucida Console", 11)
        Dim myPrinterFont8 As New System.Drawing.Font("Lucida Console", 8)
        Dim cellRect As RectangleF
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim W As Decimal
        Dim H As Decimal
        cellRect = Me.C1PdfDocument1.PageRectangle
        Dim str As New StringFormat
        ' W and H convert form pixels to PDF page units. For example, a control at (500, 300)
        ' prints at (370, 213.6).
        W = 0.74D
        H = 0.712D
        Dim imgPayroll As Image = Nothing
        Try
            ' A negative Y on the picture box means the panel is scrolled down, which shifts every
            ' child Location. Scrolling back to the origin makes the Locations read below match
            ' the unscrolled layout that W and H were tuned for.
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Drawing.Point(0, 0)
            End If
            Me.C1PdfDocument1.NewPage()
            ' The background is loaded only for 2025. For any other year imgPayroll stays Nothing
            ' when it is drawn.
            If g_Year = 2025 Then
                imgPayroll = Image.FromFile(g_strPayrollImagePath & "payroll_944_2_2025.jpg")
            End If
            Me.C1PdfDocument1.DrawImage(imgPayroll, Me.C1PdfDocument1.PageRectangle)
            ' With the vertical centring, text sits in the middle of the 25-unit-high cell that
            ' starts at the control's scaled top edge.
            str.LineAlignment = StringAlignment.Center
            str.Alignment = StringAlignment.Near

            ' The 250-wide cell is reused for every left-aligned field. Only X and Y change from
            ' here on.
            cellRect = New RectangleF(x, y, 250, 25 * 1)

            cellRect.Y = y + (TextBox29.Location.Y * H)
            cellRect.X = x + (TextBox29.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox29.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' Only X changes here, so this field prints on TextBox29's row. Moving this control to
            ' a different row on the form will not move its printed row.
            cellRect.X = x + (TextBox30.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox30.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' A check box prints as an "X" at its own position only when ticked. Unticked boxes
            ' print nothing and leave cellRect unchanged.
            If CheckBox4.Checked = True Then
                cellRect.Y = y + (CheckBox4.Location.Y * H)
                cellRect.X = x + (CheckBox4.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)
            End If

            If CheckBox8.Checked = True Then
                cellRect.Y = y + (CheckBox8.Location.Y * H)
                cellRect.X = x + (CheckBox8.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)
            End If

            cellRect.Y = y + (TextBox35.Location.Y * H)
            cellRect.X = x + (TextBox35.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox35.Text, myPrinterFont, Brushes.Black, cellRect, str)

            If CheckBox6.Checked = True Then
                cellRect.Y = y + (CheckBox6.Location.Y * H)
                cellRect.X = x + (CheckBox6.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)
            End If

            If CheckBox7.Checked = True Then
                cellRect.Y = y + (CheckBox7.Location.Y * H)
                cellRect.X = x + (CheckBox7.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)
            End If

            cellRect.Y = y + (TextBox36.Location.Y * H)
            cellRect.X = x + (TextBox36.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox36.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' This reuses the Y set from TextBox36, so it prints on the same row.
            cellRect.X = x + (TextBox37.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox37.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' Only element 0 sets the row. Elements 1 to 4 change just X, so all five print on one
            ' line.
            cellRect.Y = y + (Me.myTextBoxArray4(0).Location.Y * H)
            cellRect.X = x + (Me.myTextBoxArray4(0).Location.X * W)
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(0).Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (Me.myTextBoxArray4(1).Location.X * W)
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(1).Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (Me.myTextBoxArray4(2).Location.X * W)
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(2).Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (Me.myTextBoxArray4(3).Location.X * W)
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(3).Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (Me.myTextBoxArray4(4).Location.X * W)
            Me.C1PdfDocument1.DrawString(Me.myTextBoxArray4(4).Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox39.Location.Y * H)
            cellRect.X = x + (TextBox39.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox39.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox40.Location.Y * H)
            cellRect.X = x + (TextBox40.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox40.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox42.Location.Y * H)
            cellRect.X = x + (TextBox42.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox42.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' TextBox41 shares the row set by TextBox42, even though it is drawn second.
            cellRect.X = x + (TextBox41.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox41.Text, myPrinterFont, Brushes.Black, cellRect, str)

            If CheckBox11.Checked = True Then
                cellRect.Y = y + (CheckBox11.Location.Y * H)
                cellRect.X = x + (CheckBox11.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)
            End If

            cellRect.Y = y + (TextBox43.Location.Y * H)
            cellRect.X = x + (TextBox43.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox43.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' The row's Y comes from TextBox43. The boxes paired on the next few rows follow the
            ' same pattern, where the first box of each pair sets Y.
            cellRect.X = x + (TextBox52.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox52.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox51.Location.Y * H)
            cellRect.X = x + (TextBox51.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox51.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox44.Location.Y * H)
            cellRect.X = x + (TextBox44.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox44.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (TextBox50.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox50.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox45.Location.Y * H)
            cellRect.X = x + (TextBox45.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox45.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (TextBox49.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox49.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.Y = y + (TextBox46.Location.Y * H)
            cellRect.X = x + (TextBox46.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox46.Text, myPrinterFont, Brushes.Black, cellRect, str)

            cellRect.X = x + (TextBox47.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox47.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' TextBox46, TextBox47 and TextBox48 are three columns on a single row.
            cellRect.X = x + (TextBox48.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox48.Text, myPrinterFont, Brushes.Black, cellRect, str)

            ' The amount in TextBox69 and all month amounts are printed only when CheckBox5 is
            ' ticked. Otherwise the page ends after the "X" marks above.
            If CheckBox5.Checked = True Then
                cellRect.Y = y + (CheckBox5.Location.Y * H)
                cellRect.X = x + (CheckBox5.Location.X * W)
                Me.C1PdfDocument1.DrawString("X", myPrinterFont, Brushes.Black, cellRect, str)

                ' A fresh, narrower cell with far alignment makes amounts end at the cell's right
                ' edge. For example, a cell at X = 370 ends at 480, so digits line up whatever
                ' their length.
                cellRect = New RectangleF(x, y, 110, 25 * 1)

                str.Alignment = StringAlignment.Far

                cellRect.Y = y + (TextBox69.Location.Y * H)
                cellRect.X = x + (TextBox69.Location.X * W)
                Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), myPrinterFont, Brushes.Black, cellRect, str)

                ' Month cells are 80 wide. The Far alignment set above still holds, so month
                ' amounts also align right.
                cellRect = New RectangleF(x, y, 80, 25 * 1)

                str.Alignment = StringAlignment.Far
                For intCol As Integer = 1 To 12
                    ' Months with no liability are skipped and leave their cell blank.
                    If Months(intCol).Text <> "" Then
                        cellRect.Y = y + (Months(intCol).Location.Y * H)
                        cellRect.X = x + (Months(intCol).Location.X * W)
                        Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(CStr(Months(intCol).Text), 2, False), myPrinterFont, Brushes.Black, cellRect, str)
                    End If
                Next
            End If

        Finally
            ' Resources are collected rather than disposed here, presumably because the PDF may
            ' still need them until it is written. imgPayroll can be Nothing here when the year is
            ' not 2025.
            m_PrintResources.AddRange(New IDisposable() {imgPayroll, myPrinterFont, myPrinterFont8, str})
        End Try
    End Sub
#End Region

#Region "Page_V"
    ''' <summary>
    ''' Fills the voucher page with the text boxes in Panel4, the same way PrintPage_2 fills its
    ''' page.
    ''' </summary>
    Private Sub PrintPage_V()
        Dim myPrinterFont As New System.Drawing.Font("Lucida Console", 11)
        Dim myPrinterFont8 As New System.Drawing.Font("Lucida Console", 8)
        Dim cellRect As RectangleF
        Dim x As Integer = 0
        ' Unlike page 2, y starts at 40, so every field prints 40 units below its scaled form
        ' position.
        Dim y As Integer = 40
        Dim W As Decimal
        Dim H As Decimal
        cellRect = Me.C1PdfDocument1.PageRectangle
        Dim str As New StringFormat
        W = 0.74D
        H = 0.712D
        Dim imgPayroll As Image = Nothing
        Try
            ' The same scroll reset as on page 2, applied to the voucher's own panel and picture
            ' box.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Drawing.Point(0, 0)
            End If
            Me.C1PdfDocument1.NewPage()
            If g_Year = 2025 Then
                ' Only 2025 has a voucher background here. Other years leave imgPayroll as
                ' Nothing.
                imgPayroll = Image.FromFile(g_strPayrollImagePath & "payment_2025.jpg")
            End If
            Me.C1PdfDocument1.DrawImage(imgPayroll, Me.C1PdfDocument1.PageRectangle)
            str.LineAlignment = StringAlignment.Center
            str.Alignment = StringAlignment.Near
            ' The starting Y of 40 is overwritten at once. The offset survives only through the y
            ' term in each position.
            cellRect = New RectangleF(x, y, 250, 25 * 1)
            cellRect.Y = y + (TextBox160.Location.Y * H)
            cellRect.X = x + (TextBox160.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox160.Text, myPrinterFont, Brushes.Black, cellRect, str)
            cellRect.Y = y + (TextBox159.Location.Y * H)
            cellRect.X = x + (TextBox159.Location.X * W)
            Me.C1PdfDocument1.DrawString(TextBox159.Text, myPrinterFont, Brushes.Black, cellRect, str)
            ' X is not reset for TextBox158 and TextBox157, so they print in TextBox159's column
            ' on their own rows.
            cellRect.Y = y + (TextBox158.Location.Y * H)
            Me.C1PdfDocument1.DrawString(TextBox158.Text, myPrinterFont, Brushes.Black, cellRect, str)
            cellRect.Y = y + (TextBox157.Location.Y * H)
            Me.C1PdfDocument1.DrawString(TextBox157.Text, myPrinterFont, Brushes.Black, cellRect, str)
            ' TextBox156, TextBox155 and TextBox154 are joined with three spaces and printed as
            ' one string at TextBox156's row plus 5. Their own X positions are ignored.
            cellRect.Y = y + (TextBox156.Location.Y * H) + 5
            Me.C1PdfDocument1.DrawString(TextBox156.Text & "   " & TextBox155.Text & "   " & TextBox154.Text, myPrinterFont, Brushes.Black, cellRect, str)
            ' The amount gets a 110-wide right-aligned cell, like the amounts on page 2.
            cellRect = New RectangleF(x, y, 110, 25 * 1)
            str.Alignment = StringAlignment.Far
            cellRect.Y = y + (TextBox153.Location.Y * H)
            cellRect.X = x + (TextBox153.Location.X * W)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), myPrinterFont, Brushes.Black, cellRect, str)

        Finally
            ' Handled the same way as on page 2: nothing is disposed here, and the image reference
            ' may be Nothing.
            m_PrintResources.AddRange(New IDisposable() {imgPayroll, myPrinterFont, myPrinterFont8, str})
        End Try
    End Sub
#End Region
End Class
