' Draws the first page of a form into C1PdfDocument1: a full-page background image first, then the
' text of each on-screen TextBox and an "X" for each checked CheckBox, placed over it. Each PDF
' position comes from the control's Location on the form, scaled by StepX (0.725) and StepY
' (0.713), so moving a control in the designer moves its printed value. Alignment and box width
' are set per group: narrow right-aligned boxes for the header digits, wide left-aligned boxes for
' text lines, right-aligned columns for amounts. Fonts, the string format and the image are not
' disposed here; they go into m_PrintResources for later disposal.
Imports C1.C1Pdf

Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 reads these three controls: TextBox444 supplies an amount, and the two check
    ''' boxes supply X marks.
    ''' </summary>
    Friend WithEvents TextBox444 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Draws onto whatever page C1PdfDocument1 currently has open and never starts a page, so the
    ''' caller must prepare the page before calling.
    ''' </summary>
    Private Sub PrintPage_1()

        Dim _rectf As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim _stringformat As New StringFormat
        Dim _fontHeader As New Font(gs_RegularFontName, 11)
        Dim _fontDetail As New Font(gs_RegularFontName, 8)
        Dim _step As Integer = 0
        Dim _rowcnt As Integer = 0
        ' Converts form pixels to PDF units. For example, a control at X = 400 prints at 400 *
        ' 0.725 = 290.
        Dim StepX As Decimal = 725 / 1000
        Dim StepY As Decimal = 713 / 1000
        Dim charLayout As String = String.Empty
        Dim _imageToDraw As Image = Nothing

        Try

            ' When the panel is scrolled, child control Locations shift by the scroll offset.
            ' Scrolling back to the top keeps the positions read below from moving the printed
            ' values.
            If C1PictureBox1.Bounds.Location.Y < 0 Then Panel1.AutoScrollPosition = New Point(0, 0)

            ' 2026 uses the embedded resource and 2025 loads a PNG from g_strPayrollImagePath. Any
            ' other year leaves _imageToDraw as Nothing.
            Select Case g_Year
                Case 1 + 2025
                    _imageToDraw = My.Resources._26_f943_1
                Case 0 + 2025
                    _imageToDraw = Image.FromFile(g_strPayrollImagePath & "25_f943.png")
            End Select

            '------------------Image Background-----------------'
            'Page 1'
            '--------------------------------------------------'      
            C1PdfDocument1.DrawImage(_imageToDraw, Me.C1PdfDocument1.PageRectangle)
            '--------------------------------------------------'
            _stringformat.LineAlignment = StringAlignment.Center
            ' Far alignment in a 10-unit-wide box anchors each header value's right end at the
            ' box's right edge instead of at X.
            _stringformat.Alignment = StringAlignment.Far

            _rectf = New RectangleF(_step, _rowcnt, 10, 25)
            ' Y is set once from TextBox1 and reused for TextBox445 to TextBox452, so all nine
            ' values print on one row. For example, Y = 100 gives 100 * 0.713 - 2 = 69.3.
            _rectf.Y = _rowcnt + TextBox1.Location.Y * StepY - 2
            _rectf.X = _step + TextBox1.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox1.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox445.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox445.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox446.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox446.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox447.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox447.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox448.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox448.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox449.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox449.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox450.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox450.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox451.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox451.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox452.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox452.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _stringformat.LineAlignment = StringAlignment.Center
            _stringformat.Alignment = StringAlignment.Near

            ' A 250-wide, left-aligned box is used for longer text. Each of TextBox2 to TextBox8
            ' sets both X and Y, so each line is placed independently.
            _rectf = New RectangleF(_step, _rowcnt, 250, 25)
            _rectf.Y = _rowcnt + TextBox2.Location.Y * StepY
            _rectf.X = _step + TextBox2.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox2.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.Y = _rowcnt + TextBox3.Location.Y * StepY
            _rectf.X = _step + TextBox3.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox3.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)


            _rectf.X = _step + TextBox4.Location.X * StepX
            _rectf.Y = _rowcnt + TextBox4.Location.Y * StepY
            C1PdfDocument1.DrawString(TextBox4.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox5.Location.X * StepX
            _rectf.Y = _rowcnt + TextBox5.Location.Y * StepY
            C1PdfDocument1.DrawString(TextBox5.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox6.Location.X * StepX
            _rectf.Y = _rowcnt + TextBox6.Location.Y * StepY
            C1PdfDocument1.DrawString(TextBox6.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.X = _step + TextBox7.Location.X * StepX
            _rectf.Y = _rowcnt + TextBox7.Location.Y * StepY
            C1PdfDocument1.DrawString(TextBox7.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            _rectf.Y = _rowcnt + TextBox8.Location.Y * StepY
            _rectf.X = _step + TextBox8.Location.X * StepX
            C1PdfDocument1.DrawString(TextBox8.Text, _fontHeader, Brushes.Black, _rectf, _stringformat)

            ' A 100-wide right-aligned box is used for amounts. The X taken from TextBox9 is
            ' reused for TextBox11 and TextBox13, which keeps their right edges in one column.
            _rectf = New RectangleF(_step, _rowcnt, 100, 25)

            _stringformat.Alignment = StringAlignment.Far
            _rectf.Y = _rowcnt + TextBox9.Location.Y * StepY
            _rectf.X = _step + TextBox9.Location.X * StepX
            ' Every amount is passed through ConvertPrintingAmount before drawing, not the raw
            ' TextBox text.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)

            ' 1b
            _rectf.Y = _rowcnt + TextBox11.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)

            ' 2b
            _rectf.Y = _rowcnt + TextBox13.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)

            '3
            _rectf.Y = _rowcnt + TextBox47.Location.Y * StepY
            ' TextBox47 sets its own X, so it can sit in a different column from the three amounts
            ' above.
            _rectf.X = _step + TextBox47.Location.X * StepX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox47.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)

            ' A wider 125-unit right-aligned box is used. Its X comes from TextBox10 and is reused
            ' for every amount down to TextBox20, forming one column.
            _rectf = New RectangleF(_step, _rowcnt, 125, 25)

            _stringformat.Alignment = StringAlignment.Far
            '5a
            _rectf.Y = _rowcnt + TextBox10.Location.Y * StepY
            _rectf.X = _step + TextBox10.Location.X * StepX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            ' 5b
            _rectf.Y = _rowcnt + TextBox12.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '6
            _rectf.Y = _rowcnt + TextBox14.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '7
            _rectf.Y = _rowcnt + TextBox15.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '8
            _rectf.Y = _rowcnt + TextBox16.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '9
            _rectf.Y = _rowcnt + TextBox17.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '10
            _rectf.Y = _rowcnt + TextBox18.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '11c
            _rectf.Y = _rowcnt + TextBox444.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox444.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            '11a
            _rectf.Y = _rowcnt + TextBox455.Location.Y * StepY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox455.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            ' The extra -2 here and -4 below lift these two values slightly above their scaled
            ' control positions.
            _rectf.Y = _rowcnt + TextBox460.Location.Y * StepY - 2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox460.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)
            _rectf.Y = _rowcnt + TextBox20.Location.Y * StepY - 4
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), _fontHeader, Brushes.Black, _rectf, _stringformat)


            _stringformat.LineAlignment = StringAlignment.Center
            _stringformat.Alignment = StringAlignment.Near

            ' A fresh left-aligned 250-wide box is used for the "X" marks, so the earlier amount
            ' alignment does not carry over.
            _rectf = New RectangleF(_step, _rowcnt, 250, 25)


            'checkbox 7

            If CheckBox1.Checked Then
                ' Each checked box is handled on its own, so several marks can print together. The
                ' mark moves 8 up and 8 right from the scaled control corner to land inside the
                ' printed box.
                _rectf.Y = _rowcnt + CheckBox1.Location.Y * StepY - 8
                _rectf.X = _step + CheckBox1.Location.X * StepX + 8
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If

            If CheckBox2.Checked Then
                _rectf.Y = _rowcnt + CheckBox2.Location.Y * StepY - 8
                _rectf.X = _step + CheckBox2.Location.X * StepX + 8
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If

            If CheckBox3.Checked Then
                _rectf.Y = _rowcnt + CheckBox3.Location.Y * StepY - 8
                _rectf.X = _step + CheckBox3.Location.X * StepX + 8
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If
            If CheckBox9.Checked Then
                _rectf.Y = _rowcnt + CheckBox9.Location.Y * StepY - 8
                _rectf.X = _step + CheckBox9.Location.X * StepX + 8
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If
            'checkbox 8
            If CheckBox13.Checked Then
                ' CheckBox13 and CheckBox12 use a smaller upward shift of 5 and no horizontal
                ' shift.
                _rectf.Y = _rowcnt + CheckBox13.Location.Y * StepY - 5
                _rectf.X = _step + CheckBox13.Location.X * StepX
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If
            If CheckBox12.Checked Then
                _rectf.Y = _rowcnt + CheckBox12.Location.Y * StepY - 5
                _rectf.X = _step + CheckBox12.Location.X * StepX
                C1PdfDocument1.DrawString("X", _fontHeader, Brushes.Black, _rectf, _stringformat)
            End If

            ' Each character of TextBox458 is drawn in its own 14-unit cell at fixed coordinates
            ' (X from 135, Y 706), not from the control's location. For example, "AB" puts A at
            ' 135 and B at 149. Empty text draws nothing.
            If TextBox458.Text.Length > 0 Then
                _rectf.Y = _rowcnt + 706
                _rectf.X = _step + 135
                For k As Long = 0 To TextBox458.Text.LongCount - 1
                    charLayout = TextBox458.Text.Substring(k, 1)
                    _rectf.X = _step + 135 + (14 * k)
                    C1PdfDocument1.DrawString(charLayout, _fontHeader, Brushes.Black, _rectf, _stringformat)
                Next
                _rectf.X = _step + 135
            End If

            ' TextBox457 uses the same per-character layout one row lower, at Y 723.
            If TextBox457.Text.Length > 0 Then
                _rectf.Y = _rowcnt + 723
                _rectf.X = _step + 135
                For k As Long = 0 To TextBox457.Text.LongCount - 1
                    charLayout = TextBox457.Text.Substring(k, 1)
                    _rectf.X = _step + 135 + (14 * k)
                    C1PdfDocument1.DrawString(charLayout, _fontHeader, Brushes.Black, _rectf, _stringformat)
                Next
                _rectf.X = _step + 135
            End If


        Finally
            ' This runs even when drawing throws, so these objects stay alive until
            ' m_PrintResources is disposed. When no year matched, the image entry added here is
            ' Nothing.
            m_PrintResources.AddRange(New IDisposable() {_imageToDraw, _fontHeader, _fontDetail, _stringformat})
        End Try

    End Sub

End Class
