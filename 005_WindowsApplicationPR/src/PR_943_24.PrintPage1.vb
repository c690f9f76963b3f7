' Builds a printable PDF of a form by painting the form's page image and then writing the values
' from the on-screen controls on top of it, each at a scaled copy of that control's position.
' ActPrint_Click clears the shared C1PdfDocument1, runs the page-drawing methods in order, saves
' the result under a derived file name, hands that file to StartAndWaitProcess and then deletes
' it. PrintPage_1 fills the first page and puts the fonts, format and image it uses into
' m_PrintResources, which ActPrint_Click disposes only after the save. Positions come from the
' designer layout, so moving a control on the form also moves its printed value.
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports WELSANOR
Imports C1.Win.C1FlexGrid

Partial Friend Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click

        ' Clearing first drops anything left in the shared document from an earlier run, so the
        ' pages below start from an empty document.
        C1PdfDocument1.Clear()
        Dim NewDocument As String
        Dim PdfPath As String = g_strDatabasePath & g_strMyCompanyID & "\PR_943_4.pdf"
        ' The output name is the company's PR_943_4.pdf path with a suffix added after the
        ' extension. The file is only temporary, because the Finally block removes it.
        NewDocument = PdfPath & "_พิมพ์"
        Try
            ' The page methods run in this order, which is the order their content enters the
            ' document.
            PrintPage_1()
            PrintPage_2()
            ' Index 1 of ComboBox1 adds the third and fourth pages. Any other selection, including
            ' none (-1), prints only the first two.
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_3()
                PrintPage_4()
            End If
            C1PdfDocument1.Save(NewDocument)
            ' The Finally block deletes the saved file as soon as this call returns, so whatever
            ' uses the file must be done with it by then.
            StartAndWaitProcess(NewDocument)
            ' Exit Sub still runs the Finally block, so cleanup happens on success as well as on
            ' error.
            Exit Sub

        Catch ex As Exception
            ' Any failure in drawing, saving or starting the process ends up here. The Finally
            ' block still deletes a file that was already written and still disposes the
            ' resources.
            MsgBox("Error on " & ex.Message, vbExclamation, g_MSGText)
        Finally
            ' The existence check avoids an exception when the failure came before Save wrote the
            ' file.
            If IO.File.Exists(NewDocument) Then
                My.Computer.FileSystem.DeleteFile(NewDocument)
            End If
            C1PdfDocument1.Clear()
            ' Disposal comes last, after Save and Clear, so the document never reads a disposed
            ' font or image.
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Draws the first page. It first draws the form image across the whole page, then the text and
    ''' amounts of the page's controls, each placed by scaling the control's Location with xw
    ''' horizontally and xp vertically.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim Font1 As New Drawing.Font("Angsana New", 11)
        Dim Font2 As New Drawing.Font("Angsana New", 8)
        Dim rtf1 As Drawing.RectangleF
        Dim x1, y1 As Integer
        x1 = 0
        y1 = 0
        rtf1 = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat
        ' These are the screen-to-page scale factors. For example, a text box at Location (400,
        ' 200) lands at X = 400 × 0.725 = 290 and Y = 200 × 0.713 = 142.6. The fraction is kept
        ' because RectangleF holds Single values.
        Dim xw As Decimal = 0.725D
        Dim xp As Decimal = 0.713D
        Dim img As Image = Nothing

        Try
            Dim rect As Rectangle = C1PictureBox1.Bounds
            Dim loc As Point = rect.Location

            ' In a scrolled panel the children's Locations shift by the scroll offset, so a
            ' negative Y on the picture box means the panel is scrolled down. Resetting the scroll
            ' makes the Locations read below match the unscrolled layout that the scale factors
            ' assume. Only vertical scrolling is checked.
            If loc.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' The background page image is picked by g_Year. For 2024 it is the _24_f943_1
            ' resource.
            Select Case g_Year
                Case 2024 : img = My.Resources._24_f943_1

            End Select
            ' The image is stretched to the full page rectangle and drawn before any text, so
            ' every later string sits on top of it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            stringFormat.LineAlignment = Drawing.StringAlignment.Center
            stringFormat.Alignment = Drawing.StringAlignment.Near
            ' Text fields use a box 250 wide and 25 high with Near alignment and centered
            ' LineAlignment. Each string therefore starts at the scaled X and is vertically
            ' centered about Y + 12.5.
            rtf1 = New RectangleF(x1, y1, 250, 25)

            rtf1.Y = y1 + (TextBox2.Location.Y * xp)
            rtf1.X = x1 + (TextBox2.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox2.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            ' rtf1 keeps its Y between draws, so only X changes here and TextBox1 prints on the
            ' same row as TextBox2.
            rtf1.X = x1 + (TextBox1.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox1.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox3.Location.Y * xp)
            rtf1.X = x1 + (TextBox3.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox3.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            ' X stays at TextBox3's value and only Y changes, so TextBox4 and the combined
            ' TextBox5–7 line stack below it in one column.
            rtf1.Y = y1 + (TextBox4.Location.Y * xp)
            C1PdfDocument1.DrawString(TextBox4.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            rtf1.Y = y1 + (TextBox5.Location.Y * xp)
            ' The three boxes are joined with single spaces and drawn as one string in one
            ' rectangle.
            C1PdfDocument1.DrawString(TextBox5.Text + " " + TextBox6.Text + " " + TextBox7.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox8.Location.Y * xp)
            rtf1.X = x1 + (TextBox8.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox8.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            ' Amount fields switch to an 80-wide box with Far alignment, so each number is
            ' right-aligned and ends at the box's right edge. At X = 290, for example, the text
            ' ends at 370.
            rtf1 = New RectangleF(x1, y1, 80, 25)
            stringFormat.Alignment = Drawing.StringAlignment.Far
            ' From here each amount sets only Y, and X holds until the next line that sets it, so
            ' consecutive amounts line up in one right-aligned column.
            rtf1.Y = y1 + (TextBox9.Location.Y * xp)
            rtf1.X = x1 + (TextBox9.Location.X * xw)
            ' Each amount goes through ConvertPrintingAmount with 2 and False before drawing; the
            ' text box's raw text is not printed.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox11.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox13.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox10.Location.Y * xp)
            rtf1.X = x1 + (TextBox10.Location.X * xw)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox12.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            rtf1.Y = y1 + (TextBox14.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox15.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox16.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox17.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox18.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox444.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox444.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox455.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox455.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            ' The -2 here and the -4 on TextBox20 raise these two values by 2 and 4 points from
            ' their scaled positions.
            rtf1.Y = y1 + (TextBox460.Location.Y * xp) - 2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox460.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox20.Location.Y * xp) - 4
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            ' TextBox47 starts a new column with its own X. TextBox21, TextBox26 and TextBox31
            ' each reset X again for the amounts that follow them.
            rtf1.Y = y1 + (TextBox47.Location.Y * xp)
            rtf1.X = x1 + (TextBox47.Location.X * xw)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox47.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox21.Location.Y * xp)
            rtf1.X = x1 + (TextBox21.Location.X * xw)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox22.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox23.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox24.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox25.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox26.Location.Y * xp)
            rtf1.X = x1 + (TextBox26.Location.X * xw)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox27.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox28.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox29.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox29.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox30.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox30.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox31.Location.Y * xp)
            rtf1.X = x1 + (TextBox31.Location.X * xw)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox32.Location.Y * xp)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.Y = y1 + (TextBox33.Location.Y * xp)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            stringFormat.LineAlignment = Drawing.StringAlignment.Center
            stringFormat.Alignment = Drawing.StringAlignment.Near
            ' Rebuilding the rectangle resets it to width 250 at the origin, and the alignment
            ' goes back to Near. Without this, the check marks and text after it would inherit the
            ' 80-wide right-aligned amount layout.
            rtf1 = New RectangleF(x1, y1, 250, 25)

            ' A checked box prints an X, nudged from the box's scaled position. For example,
            ' CheckBox1 at (100, 300) gives X = 72.5 + 5 = 77.5 and Y = 213.9 − 8 = 205.9. An
            ' unchecked box prints nothing.
            If CheckBox1.Checked Then
                rtf1.Y = y1 + (CheckBox1.Location.Y * xp) - 8
                rtf1.X = x1 + (CheckBox1.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If
            If CheckBox2.Checked Then
                rtf1.Y = y1 + (CheckBox2.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox2.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            If CheckBox3.Checked Then
                rtf1.Y = y1 + (CheckBox3.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox3.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            If CheckBox4.Checked Then
                rtf1.Y = y1 + (CheckBox4.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox4.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            If CheckBox5.Checked Then
                rtf1.Y = y1 + (CheckBox5.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox5.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            ' CheckBox6 and CheckBox7 shift right by 7 and 9 instead of 5, and CheckBox8 has no
            ' upward shift.
            If CheckBox6.Checked Then
                rtf1.Y = y1 + (CheckBox6.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox6.Location.X * xw) + 7
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If
            If CheckBox7.Checked Then
                rtf1.Y = y1 + (CheckBox7.Location.Y * xp) - 5
                rtf1.X = x1 + (CheckBox7.Location.X * xw) + 9
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If
            If CheckBox8.Checked Then
                rtf1.Y = y1 + (CheckBox8.Location.Y * xp)
                rtf1.X = x1 + (CheckBox8.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            If CheckBox9.Checked Then
                rtf1.Y = y1 + (CheckBox9.Location.Y * xp) - 7
                rtf1.X = x1 + (CheckBox9.Location.X * xw) + 5
                C1PdfDocument1.DrawString("X", Font1, Drawing.Brushes.Black, rtf1, stringFormat)
            End If

            ' TextBox34 sets the row, and the next six strings keep that Y and change only X.
            rtf1.Y = y1 + (TextBox34.Location.Y * xp)
            rtf1.X = x1 + (TextBox34.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox34.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox35.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox35.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox36.Location.X * xw)
            ' Positions come from TextBox36 to TextBox40, but the text comes from myTextBoxArray1
            ' entries 0 to 4. The two must stay paired in that order, and the array needs at least
            ' five entries.
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox37.Location.X * xw)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox38.Location.X * xw)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox39.Location.X * xw)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox40.Location.X * xw)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            'ที่อยู่
            rtf1.Y = y1 + (TextBox42.Location.Y * xp)
            rtf1.X = x1 + (TextBox42.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox42.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox41.Location.Y * xp)
            rtf1.X = x1 + (TextBox41.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox41.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            ' TextBox443 sets a row that TextBox442 reuses with only its own X.
            rtf1.Y = y1 + (TextBox443.Location.Y * xp)
            rtf1.X = x1 + (TextBox443.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox443.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)


            rtf1.X = x1 + (TextBox442.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox442.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.Y = y1 + (TextBox43.Location.Y * xp)
            ' TextBox43 sets a row that TextBox45 shares.
            rtf1.X = x1 + (TextBox43.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox43.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            rtf1.X = x1 + (TextBox45.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox45.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            'รหัสไปรษณีย์
            rtf1.Y = y1 + (TextBox44.Location.Y * xp)
            rtf1.X = x1 + (TextBox44.Location.X * xw)
            C1PdfDocument1.DrawString(TextBox44.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

            'บ้านเลขที่
            rtf1.X = x1 + (TextBox46.Location.X * xw)
            ' TextBox46 keeps TextBox44's Y, so both print on one row.
            C1PdfDocument1.DrawString(TextBox46.Text, Font1, Drawing.Brushes.Black, rtf1, stringFormat)

        Finally
            ' This runs even when drawing fails partway, so ActPrint_Click's Finally still
            ' disposes everything this method created.
            m_PrintResources.AddRange(New IDisposable() {img, Font1, Font2, stringFormat})
        End Try
    End Sub

End Class
