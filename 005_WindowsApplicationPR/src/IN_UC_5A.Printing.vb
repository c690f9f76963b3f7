' Builds a PDF time-sheet form and shows it, driven by the print button. PrintReport draws a
' background image on each page and writes form text-box values and grid rows onto it, placing
' each value by scaling a text box's on-screen Location. Grid rows are paged 25 at a time, with a
' per-page amount total written before each page break and once more at the end. The PDF goes to a
' fixed path under the company's Printings folder, is passed to StartAndWaitProcess, and is
' deleted in the Finally block.
Imports System.IO

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports C1.Win.C1FlexGrid


Partial Class IN_UC_5A
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim dFont As New Font(Utility.g_ConfigMSGFONT, 11)
        Dim ImgHeight As Single = 0.725
        Dim ImgWidth As Single = 0.712

        C1PictureBox1.Focus()

        ' Clearing first keeps pages from an earlier print out of this document, because the same
        ' C1PdfDocument1 is used for every print.
        C1PdfDocument1.Clear()
        Dim strPrintFolder As String = g_strDatabasePath & g_strMyCompanyID & "\Printings"

        ' The file name is fixed, so each print overwrites the previous file at the same path.
        Dim strfileName As String = strPrintFolder & "\" & "TimeSheet_Form" & ".pdf"

        Dim StartX As Integer = 0
        Dim StartY As Integer = 0

        Dim nPage As Integer = 1

        ' headerArea is the one rectangle that is moved around to place every string, and sf is
        ' the one StringFormat shared by every DrawString, so each block must set both before
        ' drawing.
        Dim headerArea As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim img1 As System.Drawing.Image
        Dim img2 As System.Drawing.Image
        Try
            img1 = My.Resources.IN_UC_5A
            img2 = My.Resources.IN_UC_5B
            ' The first page gets img1 as a full-page background. Later pages get img2 in the
            ' page-break branch.
            C1PdfDocument1.DrawImage(img1, C1PdfDocument1.PageRectangle)


            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' A 1000-wide, 25-high band with Near alignment suits left-aligned text, and the
            ' centred LineAlignment puts the text in the middle of the 25-unit height.
            headerArea = New RectangleF(StartX, StartY, 1000, 25)


            'Loop to print each record -- Detail Part
            Dim dTotalAMount As Decimal = 0

            ' Each form position is the control's Location with X multiplied by ImgHeight and Y by
            ' ImgWidth. For example, a box at (200, 100) lands at (142.5, 71.2) on the page.
            headerArea.Y = StartY + TextBox1.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox1.Location.X * ImgHeight
            ' Some boxes set only X or only Y, so the unchanged coordinate is carried over from
            ' the previous box. Reordering these blocks would move text.
            C1PdfDocument1.DrawString(TextBox1.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox14.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox14.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox2.Location.X * ImgHeight
            headerArea.Y = StartY + TextBox2.Location.Y * ImgWidth
            C1PdfDocument1.DrawString(TextBox2.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox3.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox3.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.Y = StartY + TextBox4.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox4.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox4.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.Y = StartY + TextBox5.Location.Y * ImgWidth
            C1PdfDocument1.DrawString(TextBox5.Text, dFont, Brushes.Black, headerArea, sf)


            headerArea.Y = StartY + TextBox6.Location.Y * ImgWidth
            C1PdfDocument1.DrawString(TextBox6.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox7.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox7.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox8.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox8.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.Y = StartY + TextBox9.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox9.Location.X * ImgHeight
            ' The page number comes from nPage, not from TextBox9's text. Here it is always 1.
            C1PdfDocument1.DrawString(nPage, dFont, Brushes.Black, headerArea, sf)

            headerArea.X = StartX + TextBox10.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox10.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.Y = StartY + TextBox18.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox18.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox18.Text, dFont, Brushes.Black, headerArea, sf)


            headerArea.X = StartX + TextBox19.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox19.Text, dFont, Brushes.Black, headerArea, sf)


            headerArea.Y = StartY + TextBox20.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox20.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox20.Text, dFont, Brushes.Black, headerArea, sf)


            headerArea.X = StartX + TextBox21.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox21.Text, dFont, Brushes.Black, headerArea, sf)

            headerArea.Y = StartY + TextBox11.Location.Y * ImgWidth
            headerArea.X = StartX + TextBox11.Location.X * ImgHeight
            C1PdfDocument1.DrawString(TextBox11.Text, dFont, Brushes.Black, headerArea, sf)

            ' ntstart counts the rows already drawn on the current page and sets each row's
            ' vertical offset. ntcount is not read after this.
            Dim ntstart As Integer = 0
            Dim ntcount As Integer = 1
            Dim RowHeight = 19

            ' The check at the top of the loop means a new page opens only when a 26th row
            ' actually exists. Exactly 25 rows stay on one page, and 60 rows split 25/25/10 with
            ' no empty trailing page.
            For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1

                If ntstart = 25 Then

                    ' Amounts use a 127-wide Far-aligned box, so they right-align against a common
                    ' edge. The shared sf must be reset to Near before any text is drawn again.
                    headerArea = New RectangleF(StartX, StartY, 127, 25)
                    sf.Alignment = StringAlignment.Far

                    ' The closing page total goes to TextBox13's spot on the first page and to
                    ' TextBox32's spot on continuation pages, because the two background images
                    ' use different layouts.
                    If nPage = 1 Then

                        headerArea.Y = StartY + TextBox13.Location.Y * ImgWidth
                        headerArea.X = StartX + TextBox13.Location.X * ImgHeight

                        ' FormatNumber gives two decimals and the period is then removed, so
                        ' 1234.5 becomes "1,234.50" and then "1,23450" where "." is the decimal
                        ' separator.
                        C1PdfDocument1.DrawString(FormatNumber(dTotalAMount, 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)


                    Else

                        headerArea.Y = StartY + TextBox32.Location.Y * ImgWidth
                        headerArea.X = StartX + TextBox32.Location.X * ImgHeight

                        C1PdfDocument1.DrawString(FormatNumber(dTotalAMount, 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)


                    End If

                    ' After NewPage, nPage is incremented before it is printed below, so the
                    ' second page shows 2.
                    C1PdfDocument1.NewPage()
                    nPage += 1
                    C1PdfDocument1.DrawImage(img2, C1PdfDocument1.PageRectangle)

                    headerArea = New RectangleF(StartX, StartY, 1000, 25)


                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near


                    headerArea.Y = StartY + TextBox25.Location.Y * ImgWidth
                    headerArea.X = StartX + TextBox25.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(TextBox25.Text, dFont, Brushes.Black, headerArea, sf)


                    headerArea.Y = StartY + TextBox26.Location.Y * ImgWidth
                    C1PdfDocument1.DrawString(TextBox26.Text, dFont, Brushes.Black, headerArea, sf)


                    headerArea.Y = StartY + TextBox30.Location.Y * ImgWidth
                    headerArea.X = StartX + TextBox30.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(nPage, dFont, Brushes.Black, headerArea, sf)


                    headerArea.X = StartX + TextBox31.Location.X * ImgHeight
                    ' Continuation pages repeat TextBox10's text at TextBox31's position, not
                    ' TextBox31's own text.
                    C1PdfDocument1.DrawString(TextBox10.Text, dFont, Brushes.Black, headerArea, sf)


                    headerArea.Y = StartY + TextBox27.Location.Y * ImgWidth
                    headerArea.X = StartX + TextBox27.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(TextBox27.Text, dFont, Brushes.Black, headerArea, sf)


                    headerArea.X = StartX + TextBox28.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(TextBox28.Text, dFont, Brushes.Black, headerArea, sf)


                    headerArea.X = StartX + TextBox29.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(TextBox29.Text, dFont, Brushes.Black, headerArea, sf)

                    ' Resetting both counters makes row offsets restart at the top of the new page
                    ' and makes each printed total cover only that page's rows.
                    ntstart = 0
                    dTotalAMount = 0

                End If

                ' Only the anchor boxes differ between pages: TextBox15, 16 and 17 on page one,
                ' and TextBox22, 23 and 24 afterwards.
                If nPage = 1 Then

                    headerArea = New RectangleF(StartX, StartY, 1000, 25)


                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    ' Rows step down RowHeight units from the anchor. The fourth row on a page
                    ' (ntstart = 3) sits 57 units below TextBox15's scaled Y.
                    headerArea.Y = StartY + TextBox15.Location.Y * ImgWidth + (RowHeight * ntstart)
                    headerArea.X = StartX + TextBox15.Location.X * ImgHeight
                    ' Appending "" turns a Nothing cell into an empty string before Replace. Each
                    ' "AM" becomes "~@~" and each "PM" becomes " -".
                    C1PdfDocument1.DrawString((C1FlexGrid1.Item(i, 1) & "").Replace("AM", "~@~").Replace("PM", " -"), dFont, Brushes.Black, headerArea, sf)

                    headerArea.X = StartX + TextBox16.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, dFont, Brushes.Black, headerArea, sf)

                    headerArea = New RectangleF(StartX, StartY, 127, 25)
                    sf.Alignment = StringAlignment.Far

                    headerArea.Y = StartY + TextBox17.Location.Y * ImgWidth + (RowHeight * ntstart)
                    headerArea.X = StartX + TextBox17.Location.X * ImgHeight
                    ' Column 3 is formatted the same way as the totals. A non-numeric cell makes
                    ' FormatNumber throw, which lands in the Catch below.
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 3), 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)

                Else

                    headerArea = New RectangleF(StartX, StartY, 1000, 25)


                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    headerArea.Y = StartY + TextBox22.Location.Y * ImgWidth + (RowHeight * ntstart)
                    headerArea.X = StartX + TextBox22.Location.X * ImgHeight
                    C1PdfDocument1.DrawString((C1FlexGrid1.Item(i, 1) & "").Replace("AM", "~@~").Replace("PM", " -"), dFont, Brushes.Black, headerArea, sf)

                    headerArea.X = StartX + TextBox23.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, dFont, Brushes.Black, headerArea, sf)

                    headerArea = New RectangleF(StartX, StartY, 127, 25)
                    sf.Alignment = StringAlignment.Far

                    headerArea.Y = StartY + TextBox24.Location.Y * ImgWidth + (RowHeight * ntstart)
                    headerArea.X = StartX + TextBox24.Location.X * ImgHeight
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 3), 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)

                End If

                ' The sum uses the raw cell value, so the page total matches the unrounded amounts
                ' even though each row prints rounded to two places.
                dTotalAMount += C1FlexGrid1.Item(i, 3)
                ntstart += 1
            Next i

            ' After the loop, the last page's total is drawn. With an empty grid the loop never
            ' runs and "000" is printed on page one.
            headerArea = New RectangleF(StartX, StartY, 127, 25)
            sf.Alignment = StringAlignment.Far
            If nPage = 1 Then


                headerArea.Y = StartY + TextBox13.Location.Y * ImgWidth
                headerArea.X = StartX + TextBox13.Location.X * ImgHeight

                C1PdfDocument1.DrawString(FormatNumber(dTotalAMount, 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)

            Else

                headerArea.Y = StartY + TextBox32.Location.Y * ImgWidth
                headerArea.X = StartX + TextBox32.Location.X * ImgHeight
                C1PdfDocument1.DrawString(FormatNumber(dTotalAMount, 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)

                ' Only a multi-page print also writes TextBox12's value, formatted like the
                ' amounts, at TextBox33's position.
                headerArea.Y = StartY + TextBox33.Location.Y * ImgWidth
                headerArea.X = StartX + TextBox33.Location.X * ImgHeight
                C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2).ToString.Replace(".", ""), dFont, Brushes.Black, headerArea, sf)

            End If
            'End of Print Loop

            'Save Pdf
            IO.Directory.CreateDirectory(strfileName.Substring(0, strfileName.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strfileName)
            StartAndWaitProcess(strfileName)
        Catch ex As Exception
            ' Any failure along the way, including bad grid values or file errors, ends the print
            ' with a message box instead of an exception.
            MsgBox("You have occured an error in during printing." & Chr(10) _
                   & "Details:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally runs on success and on failure, so the PDF is removed once
            ' StartAndWaitProcess returns or the error message is closed.
            If File.Exists(strfileName) Then
                My.Computer.FileSystem.DeleteFile(strfileName)
            End If
        End Try
    End Sub

End Class
