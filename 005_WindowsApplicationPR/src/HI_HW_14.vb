' Fills in a state wage and withholding form for a month or a quarter of the configured year, and
' prints it as a PDF. On load, the form fills the period list and the employer fields, then
' selects the current quarter. That selection raises SelectedIndexChanged, which runs
' CalculateReport to sum subject wages and state withholding for the chosen period into the amount
' boxes. PrintReport reads only what the controls hold: it draws their text over a background
' image of the form at scaled positions, saves the PDF, opens it, and deletes the file afterwards.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.C1Report
Imports C1.Win.C1Input
Imports System.DateTime
Imports System.IO
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports C1.C1Preview
Imports System.Drawing
Imports C1.Util


Friend Class HI_HW_14
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs RetrieveInfomation before setting SelectedIndex, so the employer fields are filled
    ''' before the selection change triggers CalculateReport. If g_Quarter is not 1 to 4, no index
    ''' is chosen, CalculateReport never runs, and the amount boxes stay empty.
    ''' </summary>
    Private Sub HI_HW_14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Dim item As Object
        For Each item In listMonthAUX
            ComboBox1.Items.Add(item)
        Next item
        RetrieveInfomation()
        CheckBox2.Checked = True
        ' Indexes 12 to 15 are the quarter entries, so quarter 1 maps to index 12.
        Select Case g_Quarter
            Case 1
                ComboBox1.SelectedIndex = 12
            Case 2
                ComboBox1.SelectedIndex = 13
            Case 3
                ComboBox1.SelectedIndex = 14
            Case 4
                ComboBox1.SelectedIndex = 15
        End Select
    End Sub

    ''' <summary>
    ''' Derives the period from the selected index. Indexes 0 to 11 are single months and higher
    ''' indexes are quarters. It also sets the month or quarter check box to match, which
    ''' PrintReport turns into an X.
    ''' </summary>
    Private Sub CalculateReport()
        Dim tmpDateBegin, tmpDateEnd As Date
        Dim curTotalWage As Decimal
        Dim i As Integer
        i = 0
        ' Both totals are cleared before the period is recomputed.
        TextBox8.Text = ""
        TextBox9.Text = ""
        If ComboBox1.SelectedIndex < 12 Then
            CheckBox1.Checked = True
            CheckBox2.Checked = False
            ' For a month, the range runs from the first day to the day before the next month
            ' starts. For example, index 1 gives Feb 1 to Feb 28, or Feb 29 in a leap year.
            tmpDateBegin = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1)
            tmpDateEnd = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1).AddMonths(1).AddDays(-1)
        Else
            CheckBox1.Checked = False
            CheckBox2.Checked = True
            ' For a quarter, index 13 gives i = 2 and a start month of 3*2-2 = 4. The end is June
            ' 1, plus one month to July 1, minus one day to June 30.
            i = ComboBox1.SelectedIndex - 11
            tmpDateBegin = New Date(g_Year, 3 * i - 2, 1)
            tmpDateEnd = New Date(tmpDateBegin.Year, tmpDateBegin.Month + 2, 1).AddMonths(1).AddDays(-1)
        End If

        curTotalWage = 0
        curTotalWage = GetStateTotalSubjectWagesSWTPaid(tmpDateBegin, tmpDateEnd, g_strState) 'Sum of subject wages for all employees
        TextBox8.Text = FormatNumber(curTotalWage, 2)

        curTotalWage = GetStateDeductionAmountExept1099(tmpDateBegin, tmpDateEnd, g_strState, PR_DeductionDefault._StateWT)  'SWT amount for all employees
        TextBox9.Text = FormatNumber(curTotalWage, 2)

        ' Fixed text placed in these boxes. When printed it is parsed as a number, so "04.24"
        ' comes out as "4.24".
        TextBox16.Text = "04.24"
        TextBox17.Text = "03.24"

        ' The withholding total is repeated into three more boxes, so they always equal TextBox9
        ' after each recalculation.
        TextBox12.Text = TextBox9.Text
        TextBox18.Text = TextBox9.Text
        TextBox19.Text = TextBox9.Text

    End Sub
    ''' <summary>
    ''' Fills the year, state ID and employer fields that PrintReport draws later.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim tmpState, tmpYear As String
        Dim aryHash As Collections.Hashtable
        tmpState = g_strState
        tmpYear = CStr(g_Year)

        aryHash = New Collections.Hashtable
        ' Takes the last two digits of the year, so 2024 gives "24". PrintReport later joins this
        ' to the period label.
        TextBox1.Text = Mid(tmpYear, 3, 2)

        ' The state ID is upper-cased first, so the two prefixes are removed whatever their
        ' original case.
        TextBox2.Text = GetStateID(tmpState, PR_StateIDType._SWTID).ToUpper().Replace("HI-WH-", "").Replace("HI-HW-", "")


        RetrieveCompanyInfomation(aryHash)
        ' Characters 6 to 9 of the first company value go in TextBox3, and the second value goes
        ' in TextBox4. Option Strict Off lets these Object items go into Text without casts.
        TextBox3.Text = Mid(aryHash.Item(0), 6, 4)
        TextBox4.Text = aryHash.Item(1)
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Builds a one-page PDF with the form image as background, then overlays each control's text
    ''' at its on-screen position times ratioX/ratioY. For example, a box at X = 400 lands at 290 on
    ''' the page.
    ''' </summary>
    Private Sub PrintReport()
        Dim fontTitle As New Font(mLoadResString(1146572), 11)
        Dim fontContent As New Font(mLoadResString(1146598), 8)
        Dim fontTotal As New Font(mLoadResString(1146624), 9, FontStyle.Bold)
        C1PictureBox1.Focus()
        ' Clears any content from an earlier print, so each run starts from an empty document.
        C1PdfDocument1.Clear()
        Dim reportFilePath = g_strDatabasePath & g_strMyCompanyID & mLoadResString(1146650)
        Dim rptFileName As String = reportFilePath & mLoadResString(1146656)
        Dim x = 0
        Dim y = 0
        Dim ratioX As Single = 0.725
        Dim ratioY As Single = 0.71
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat()
        Try
            Dim b As Image = My.Resources.Resources.HI_hw14
            ' The image is drawn first so that every string drawn after it lies on top.
            C1PdfDocument1.DrawImage(b, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' The 1000-wide rectangle with Near alignment keeps the header text left-aligned at
            ' each control's position.
            Dim svRect As New RectangleF(x, y, 1000, 25)
            Dim month1 As Integer = 1
            Dim month001 As String = ""
            ' This header value takes its Y from TextBox1 and its X from TextBox3.
            svRect.Y = y + TextBox1.Location.Y * ratioY
            svRect.X = x + TextBox3.Location.X * ratioX
            If ComboBox1.SelectedIndex < 12 Then
                ' Month indexes become two-digit numbers, so index 2 gives "03". With TextBox1 =
                ' "24", the printed label is "0324". Quarter indexes use a resource string
                ' instead.
                month1 = month1 + ComboBox1.SelectedIndex
                month001 = month1.ToString
                month001 = CStr(IIf(month001.Length > 1, month001, "0" + month001))
            Else
                Select Case ComboBox1.SelectedIndex
                    Case 12
                        month001 = mLoadResString(1146690)
                    Case 13
                        month001 = mLoadResString(1146698)
                    Case 14
                        month001 = mLoadResString(1146706)
                    Case Else
                        month001 = mLoadResString(1146714)
                End Select
            End If

            C1PdfDocument1.DrawString(month001 + TextBox1.Text, fontContent, Brushes.Black, svRect, sf)
            svRect.X = x + TextBox2.Location.X * ratioX
            svRect.Y = y + TextBox2.Location.Y * ratioY
            C1PdfDocument1.DrawString(TextBox2.Text, fontContent, Brushes.Black, svRect, sf)
            svRect.X = x + TextBox3.Location.X * ratioX
            svRect.Y = y + TextBox3.Location.Y * ratioY
            C1PdfDocument1.DrawString(TextBox3.Text, fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox4.Location.Y * ratioY
            svRect.X = x + TextBox4.Location.X * ratioX
            C1PdfDocument1.DrawString(TextBox4.Text, fontContent, Brushes.Black, svRect, sf)

            svRect.X = x + TextBox5.Location.X * ratioX
            svRect.Y = y + TextBox5.Location.Y * ratioY
            C1PdfDocument1.DrawString(TextBox5.Text, fontTotal, Brushes.Black, svRect, sf)
            svRect.X = x + TextBox6.Location.X * ratioX
            svRect.Y = y + TextBox6.Location.Y * ratioY
            C1PdfDocument1.DrawString(TextBox6.Text, fontTitle, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox7.Location.Y * ratioY
            svRect.X = x + TextBox7.Location.X * ratioX
            C1PdfDocument1.DrawString(TextBox7.Text, fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox20.Location.Y * ratioY
            svRect.X = x + TextBox20.Location.X * ratioX
            C1PdfDocument1.DrawString(TextBox20.Text, fontContent, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox21.Location.Y * ratioY
            svRect.X = x + TextBox21.Location.X * ratioX
            C1PdfDocument1.DrawString(TextBox21.Text, fontContent, Brushes.Black, svRect, sf)
            ' TextBox22 keeps TextBox21's Y and only moves horizontally.
            svRect.X = x + TextBox22.Location.X * ratioX
            C1PdfDocument1.DrawString(TextBox22.Text, fontContent, Brushes.Black, svRect, sf)

            ' Each checked box is marked by drawing an "X" at its position. Unchecked boxes draw
            ' nothing.
            If CheckBox1.Checked Then
                svRect.Y = y + CheckBox1.Location.Y * ratioY
                svRect.X = x + CheckBox1.Location.X * ratioX
                C1PdfDocument1.DrawString("X", fontContent, Brushes.Black, svRect, sf)
            End If

            If CheckBox2.Checked Then
                svRect.Y = y + CheckBox2.Location.Y * ratioY
                svRect.X = x + CheckBox2.Location.X * ratioX
                C1PdfDocument1.DrawString("X", fontContent, Brushes.Black, svRect, sf)
            End If
            If CheckBox3.Checked Then
                svRect.Y = y + CheckBox3.Location.Y * ratioY
                svRect.X = x + CheckBox3.Location.X * ratioX
                C1PdfDocument1.DrawString("X", fontContent, Brushes.Black, svRect, sf)
            End If
            If CheckBox4.Checked Then
                svRect.Y = y + CheckBox4.Location.Y * ratioY
                svRect.X = x + CheckBox4.Location.X * ratioX
                C1PdfDocument1.DrawString("X", fontContent, Brushes.Black, svRect, sf)
            End If

            If CheckBox5.Checked Then
                svRect.Y = y + CheckBox5.Location.Y * ratioY
                svRect.X = x + CheckBox5.Location.X * ratioX
                C1PdfDocument1.DrawString("X", fontContent, Brushes.Black, svRect, sf)
            End If

            ' Amounts use a narrow, right-aligned rectangle so the last digits line up at its
            ' right edge.
            svRect = New RectangleF(x, y, 80, 25)
            sf.Alignment = StringAlignment.Far
            ' This X is reused for TextBox9, 12 to 15, 18 and 19 below. Only their Y changes.
            svRect.X = x + TextBox8.Location.X * ratioX
            svRect.Y = y + TextBox8.Location.Y * ratioY
            ' Empty boxes are skipped. A non-numeric entry makes Double.Parse throw, which is
            ' reported by the Catch below. FormatNumber adds grouping, so 1234.5 prints as
            ' "1,234.50", and any "$" is removed.
            If TextBox8.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox9.Location.Y * ratioY
            If TextBox9.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox12.Location.Y * ratioY
            If TextBox12.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox13.Location.Y * ratioY
            If TextBox13.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox14.Location.Y * ratioY
            If TextBox14.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox15.Location.Y * ratioY
            If TextBox15.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)


            svRect.Y = y + TextBox18.Location.Y * ratioY
            If TextBox18.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)
            svRect.Y = y + TextBox19.Location.Y * ratioY
            If TextBox19.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            ' From here the amounts use TextBox10's X column.
            svRect.X = x + TextBox10.Location.X * ratioX
            svRect.Y = y + TextBox10.Location.Y * ratioY
            If TextBox10.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox11.Location.Y * ratioY
            If TextBox11.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)


            svRect.Y = y + TextBox16.Location.Y * ratioY
            If TextBox16.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            svRect.Y = y + TextBox17.Location.Y * ratioY
            If TextBox17.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace("$", ""), fontContent, Brushes.Black, svRect, sf)

            ' The file path joins the database path, the company ID and two resource strings.
            C1PdfDocument1.Save(rptFileName)

            StartAndWaitProcess(rptFileName)


        Catch ex As Exception
            MsgBox(g_MSGText & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Runs after StartAndWaitProcess has returned, or after an error, so the saved PDF is
            ' deleted whenever it exists.
            If IO.File.Exists(rptFileName) Then
                My.Computer.FileSystem.DeleteFile(rptFileName)
            End If
            sf.Dispose()
            fontTitle.Dispose()
            fontContent.Dispose()
            fontTotal.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Every change of period recalculates the totals. This includes the selection made during
    ''' load.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CalculateReport()
    End Sub
End Class
