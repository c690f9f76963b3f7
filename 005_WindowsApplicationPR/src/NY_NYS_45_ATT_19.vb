' Fills a form image with the values on this form and the rows of its grid, and writes the result
' to a temporary PDF that is opened and then deleted. Printing reads each text box's on-screen
' Location, scales it to a point on the page and draws that box's text there, so the controls'
' layout also serves as the print layout. Grid rows are listed sixteen to a page with per-page
' totals. Each new page repeats the background image, the header fields and the check marks.
Option Strict Off
Option Explicit On
Imports System.IO
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.FileIO.FileSystem

''' <summary>
''' Keeps no state in fields: printing reads the controls directly and holds its counters and sums
''' in locals of ActPrint_Click.
''' </summary>
Friend Class NY_NYS_45_ATT_19
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NY_NYS_45_ATT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Takes the style from the program-wide g_ProgramVisualStyle so this form matches the rest
        ' of the program.
        VisualStyle = g_ProgramVisualStyle


        ' Runs on every load; whatever it leaves in the text boxes, check boxes and C1FlexGrid is
        ' what ActPrint_Click later prints.
        RetrieveInfomation()


    End Sub


    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        ' Despite the names, myFont8 is 11 point and carries every string drawn below.
        Dim myFont8 As Font = New Font("Arial Unicode MS", 11)
        Dim myFont10 As Font = New Font("Arial Unicode MS", 9)

        ' Empties the document so a second print starts fresh instead of adding pages to the
        ' previous run's output.
        C1PdfDocument1.Clear()

        ' The same file name is reused on each print, built from the global database path and
        ' company ID, and the file is removed in Finally.
        Dim strN As String = g_strDatabasePath & g_strMyCompanyID & "TempFile"
        Dim strTempExcelFile As String = strN & ".pdf"


        Dim pl As Integer = 0
        Dim pt As Integer = 0
        ' vr scales X and hr scales Y, mapping form pixel positions onto the PDF page: a box at
        ' X=400, Y=200 prints at 290, 142. pl and pt are zero offsets.
        Dim vr As Single = 0.725
        Dim hr As Single = 0.71

        Dim r As RectangleF = C1PdfDocument1.PageRectangle

        Dim f As New StringFormat

        Dim B1 As Boolean = CheckBox1.Checked

        ' Page number printed in the TextBox8 slot; it starts at 2 and rises by one with each page
        ' added below.
        Dim nPageX As Integer = 2
        Dim Bmp As Image = Nothing
        Try

            Bmp = My.Resources.NY_NYS_45_ATT_19
            ' The background fills the whole page rectangle and is drawn first, so every string
            ' lands on top of it.
            Me.C1PdfDocument1.DrawImage(Bmp, C1PdfDocument1.PageRectangle)

            ' Text is left-aligned and vertically centred in a 25-high box; the 1000 width leaves
            ' wide room for long values.
            f.LineAlignment = StringAlignment.Center
            f.Alignment = StringAlignment.Near

            r = New RectangleF(pl, pt, 1000, 25)
            r.Y = pt + (Me.TextBox1.Location.Y) * hr
            r.X = pl + (Me.TextBox1.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, myFont8, Brushes.Black, r, f)

            r.Y = pt + (Me.TextBox2.Location.Y) * hr
            r.X = pl + (Me.TextBox2.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, myFont8, Brushes.Black, r, f)


            ' TextBox3 sets the Y used for TextBox4 through TextBox7, which only change X, so all
            ' five print on one line whatever their on-screen heights.
            r.Y = pt + (Me.TextBox3.Location.Y) * hr
            r.X = pl + (Me.TextBox3.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, myFont8, Brushes.Black, r, f)

            r.X = pl + (Me.TextBox4.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, myFont8, Brushes.Black, r, f)

            r.X = pl + (Me.TextBox5.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, myFont8, Brushes.Black, r, f)

            r.X = pl + (Me.TextBox6.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, myFont8, Brushes.Black, r, f)

            r.X = pl + (Me.TextBox7.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, myFont8, Brushes.Black, r, f)


            ' Each ticked box prints a "■" at a matching text box's position: CheckBox2 at
            ' TextBox15, CheckBox1 at TextBox16, CheckBox3 at TextBox17, CheckBox4 at TextBox18.
            If CheckBox2.Checked = True Then
                r.Y = pt + (Me.TextBox15.Location.Y) * hr
                r.X = pl + (Me.TextBox15.Location.X) * vr
                Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
            End If

            If CheckBox1.Checked = True Then
                r.Y = pt + (Me.TextBox16.Location.Y) * hr
                r.X = pl + (Me.TextBox16.Location.X) * vr
                Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
            End If

            If CheckBox3.Checked = True Then
                r.Y = pt + (Me.TextBox17.Location.Y) * hr
                r.X = pl + (Me.TextBox17.Location.X) * vr
                Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
            End If

            If CheckBox4.Checked = True Then
                r.Y = pt + (Me.TextBox18.Location.Y) * hr
                r.X = pl + (Me.TextBox18.Location.X) * vr

                Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
            End If

            ' Amounts are right-aligned in boxes 98, 82 and 67 wide, so their last digit sits on
            ' the box's right edge.
            r = New RectangleF(pl, pt, 98, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox24.Location.Y + pt) * hr
            r.X = (Me.TextBox24.Location.X + pl) * vr
            ' Commas are stripped before Val, then FormatNumber restores grouping and ".00" is
            ' dropped: "12,345" prints as "12,345", "12.5" as "12.50", and non-numeric text gives
            ' 0.
            Me.C1PdfDocument1.DrawString(FormatNumber(Val(TextBox24.Text.Replace(",", "")), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

            r = New RectangleF(pl, pt, 82, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox25.Location.Y + pt) * hr
            r.X = (Me.TextBox25.Location.X + pl) * vr
            Me.C1PdfDocument1.DrawString(FormatNumber(Val(TextBox25.Text.Replace(",", "")), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

            r = New RectangleF(pl, pt, 67, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox26.Location.Y + pt) * hr
            r.X = (Me.TextBox26.Location.X + pl) * vr
            Me.C1PdfDocument1.DrawString(FormatNumber(Val(TextBox26.Text.Replace(",", "")), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)


            '首頁序號2=====================================================================================================================================
            f.LineAlignment = StringAlignment.Center
            ' The StringFormat object is shared, so it is set back to left alignment after the
            ' right-aligned amounts.
            f.Alignment = StringAlignment.Near


            r = New RectangleF(pl, pt, 1000, 25)
            r.Y = pt + (Me.TextBox8.Location.Y) * hr
            r.X = pl + (Me.TextBox8.Location.X) * vr
            Me.C1PdfDocument1.DrawString(nPageX.ToString, myFont8, Brushes.Black, r, f)

            r.X = pl + (Me.TextBox9.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox9.Text, myFont8, Brushes.Black, r, f)

            r.Y = pt + (Me.TextBox10.Location.Y) * hr
            r.X = pl + (Me.TextBox10.Location.X) * vr
            Me.C1PdfDocument1.DrawString(Me.TextBox10.Text, myFont8, Brushes.Black, r, f)

            r.Y = pt + (Me.TextBox11.Location.Y) * hr
            r.X = pl + (Me.TextBox11.Location.X) * vr
            ' Hyphens and spaces are removed before printing, so "12-345 6" prints as "123456".
            Me.C1PdfDocument1.DrawString(Me.TextBox11.Text.Replace("-", "").Replace(" ", ""), myFont8, Brushes.Black, r, f) '資格契約
            ' n1 is the row slot on the current page, n3 the row pitch in points, and s1, s7 and
            ' s8 sum grid columns 5, 6 and 7 for the current page.
            Dim n1 As Integer = 0
            Dim n2 As Integer = 1 'start 1,1
            Dim n3 As Integer = 24
            Dim s1 As Decimal = 0

            Dim s7 As Decimal = 0
            Dim s8 As Decimal = 0

            ' Starts at 1, so grid row 0 is never printed.
            For i As Integer = 1 To Me.C1FlexGrid.Rows.Count - 1
                r = New RectangleF(pl, pt, 1000, 25)
                f.LineAlignment = StringAlignment.Center
                f.Alignment = StringAlignment.Near


                ' The break is tested before the row is drawn: with 17 rows, row 17 triggers it,
                ' the totals of rows 1–16 are printed, and row 17 goes to slot 0 of the new page.
                ' Exactly 16 rows add no page.
                If n1 = 16 Then
                    r = New RectangleF(pl, pt, 98, 25)
                    f.Alignment = StringAlignment.Far
                    r.Y = (Me.TextBox12.Location.Y + pt) * hr
                    r.X = (Me.TextBox12.Location.X + pl) * vr
                    Me.C1PdfDocument1.DrawString(FormatNumber(s1, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)


                    r = New RectangleF(pl, pt, 82, 25)
                    f.Alignment = StringAlignment.Far
                    r.Y = (Me.TextBox13.Location.Y + pt) * hr
                    r.X = (Me.TextBox13.Location.X + pl) * vr
                    Me.C1PdfDocument1.DrawString(FormatNumber(s7, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)


                    r = New RectangleF(pl, pt, 67, 25)
                    f.Alignment = StringAlignment.Far
                    r.Y = (Me.TextBox14.Location.Y + pt) * hr
                    r.X = (Me.TextBox14.Location.X + pl) * vr
                    Me.C1PdfDocument1.DrawString(FormatNumber(s8, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)


                    f.LineAlignment = StringAlignment.Center
                    f.Alignment = StringAlignment.Near

                    r = New RectangleF(pl, pt, 1000, 25)
                    ' These header strings are drawn before NewPage, so they land on the page
                    ' being finished.
                    r.Y = pt + (Me.TextBox8.Location.Y) * hr
                    r.X = pl + (Me.TextBox8.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(nPageX.ToString, myFont8, Brushes.Black, r, f)

                    r.X = pl + (Me.TextBox9.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox9.Text, myFont8, Brushes.Black, r, f)

                    r.Y = pt + (Me.TextBox10.Location.Y) * hr
                    r.X = pl + (Me.TextBox10.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox10.Text, myFont8, Brushes.Black, r, f)

                    r.Y = pt + (Me.TextBox11.Location.Y) * hr
                    r.X = pl + (Me.TextBox11.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox11.Text.Replace("-", "").Replace(" ", ""), myFont8, Brushes.Black, r, f) '資格契約

                    n2 = n2 + 1

                    r = New RectangleF(pl, pt, 1000, 25)
                    f.LineAlignment = StringAlignment.Center
                    f.Alignment = StringAlignment.Near

                    ' After NewPage the background, header fields and check marks are drawn again
                    ' so the new page matches the first.
                    Me.C1PdfDocument1.NewPage()
                    nPageX = nPageX + 1
                    Me.C1PdfDocument1.DrawImage(Bmp, C1PdfDocument1.PageRectangle)

                    r.Y = pt + (Me.TextBox1.Location.Y) * hr
                    r.X = pl + (Me.TextBox1.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, myFont8, Brushes.Black, r, f)

                    r.Y = pt + (Me.TextBox2.Location.Y) * hr
                    r.X = pl + (Me.TextBox2.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, myFont8, Brushes.Black, r, f)

                    r.Y = pt + (Me.TextBox3.Location.Y) * hr
                    r.X = pl + (Me.TextBox3.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, myFont8, Brushes.Black, r, f)

                    r.X = pl + (Me.TextBox4.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, myFont8, Brushes.Black, r, f)

                    r.X = pl + (Me.TextBox5.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, myFont8, Brushes.Black, r, f)

                    r.X = pl + (Me.TextBox6.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, myFont8, Brushes.Black, r, f)

                    r.X = pl + (Me.TextBox7.Location.X) * vr
                    Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, myFont8, Brushes.Black, r, f)


                    If CheckBox2.Checked = True Then
                        r.Y = pt + (Me.TextBox15.Location.Y) * hr
                        r.X = pl + (Me.TextBox15.Location.X) * vr
                        Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
                    End If

                    If CheckBox1.Checked = True Then
                        r.Y = pt + (Me.TextBox16.Location.Y) * hr
                        r.X = pl + (Me.TextBox16.Location.X) * vr
                        Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
                    End If

                    If CheckBox3.Checked = True Then
                        r.Y = pt + (Me.TextBox17.Location.Y) * hr
                        r.X = pl + (Me.TextBox17.Location.X) * vr
                        Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
                    End If

                    If CheckBox4.Checked = True Then
                        r.Y = pt + (Me.TextBox18.Location.Y) * hr
                        r.X = pl + (Me.TextBox18.Location.X) * vr
                        Me.C1PdfDocument1.DrawString("■", myFont8, Brushes.Black, r, f)
                    End If
                    ' Resetting the slot and the sums makes the next row start at the top of the
                    ' page and the totals count that page only.
                    n1 = 0
                    s1 = 0

                    s7 = 0
                    s8 = 0
                End If

                ' Each slot moves down by n3 points: in slot 3, Y = TextBox19.Y × 0.71 + 72.
                r.Y = (Me.TextBox19.Location.Y + pt) * hr + (n3 * n1)
                r.X = (Me.TextBox19.Location.X + pl) * vr
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid(i, 1).ToString, myFont8, Brushes.Black, r, f)

                r.X = (Me.TextBox20.Location.X + pl) * vr
                ' The name column joins grid columns 2, 3 and 4, upper-cased and separated by
                ' spaces.
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid(i, 2).ToString.ToUpper & " " & Me.C1FlexGrid(i, 3).ToString.ToUpper & " " & Me.C1FlexGrid(i, 4).ToString.ToUpper, myFont8, Brushes.Black, r, f)

                r = New RectangleF(pl, pt, 98, 25)
                f.Alignment = StringAlignment.Far
                ' All three amount columns take their Y from TextBox21, so they share one
                ' baseline; only X comes from TextBox21, TextBox22 and TextBox23.
                r.Y = (Me.TextBox21.Location.Y + pt) * hr + (n3 * n1)
                r.X = (Me.TextBox21.Location.X + pl) * vr
                Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid(i, 5), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

                r = New RectangleF(pl, pt, 82, 25)
                f.Alignment = StringAlignment.Far
                r.Y = (Me.TextBox21.Location.Y + pt) * hr + (n3 * n1)
                r.X = (Me.TextBox22.Location.X + pl) * vr
                Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid(i, 6), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

                r = New RectangleF(pl, pt, 67, 25)
                f.Alignment = StringAlignment.Far
                r.Y = (Me.TextBox21.Location.Y + pt) * hr + (n3 * n1)
                r.X = (Me.TextBox23.Location.X + pl) * vr
                Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid(i, 7), 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

                ' The sums are taken after drawing and are reset at each page break, so the footer
                ' totals are per page, not running totals. Option Strict Off lets the grid cell
                ' objects be added to Decimal directly.
                s1 = s1 + Me.C1FlexGrid(i, 5) '總薪資
                s7 = s7 + Me.C1FlexGrid(i, 6) '總薪資統計
                s8 = s8 + Me.C1FlexGrid(i, 7) '總薪資統計
                n1 = n1 + 1
            Next i

            ' The last page's totals are drawn after the loop; with no grid rows they print as 0.
            r = New RectangleF(pl, pt, 98, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox12.Location.Y + pt) * hr
            r.X = (Me.TextBox12.Location.X + pl) * vr
            Me.C1PdfDocument1.DrawString(FormatNumber(s1, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)


            r = New RectangleF(pl, pt, 82, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox13.Location.Y + pt) * hr
            r.X = (Me.TextBox13.Location.X + pl) * vr
            Me.C1PdfDocument1.DrawString(FormatNumber(s7, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

            r = New RectangleF(pl, pt, 67, 25)
            f.Alignment = StringAlignment.Far
            r.Y = (Me.TextBox14.Location.Y + pt) * hr
            r.X = (Me.TextBox14.Location.X + pl) * vr
            Me.C1PdfDocument1.DrawString(FormatNumber(s8, 2).ToString.Replace("$", "").ToString.Replace(".00", ""), myFont8, Brushes.Black, r, f)

            ' The PDF is saved, then StartAndWaitProcess is called; the file is deleted in Finally
            ' once that call returns.
            Me.C1PdfDocument1.Save(strTempExcelFile)
            StartAndWaitProcess(strTempExcelFile)
        Catch ex As Exception
            ' Shows the exception message. Exit Try still passes through Finally, so cleanup runs
            ' either way.
            MsgBox("列印錯誤，" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText) : Exit Try
        Finally
            ' Removes the temporary PDF whether printing succeeded or failed.
            If File.Exists(strTempExcelFile) Then
                My.Computer.FileSystem.DeleteFile(strTempExcelFile)
            End If
            ' Releases the image and both fonts on every path out of the Try.
            If Bmp IsNot Nothing Then Bmp.Dispose()
            myFont8.Dispose()
            myFont10.Dispose()
        End Try

    End Sub

    Private Sub ActPrint_Enter(sender As Object, e As EventArgs) Handles ActPrint.Enter
        ' Whenever the print button receives focus, focus moves straight to C1PictureBox1, so the
        ' button does not keep it.
        Me.C1PictureBox1.Focus()
    End Sub
End Class
