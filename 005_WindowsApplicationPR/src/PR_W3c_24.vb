' Loads company details and the current year into a payroll form window, fills a set of amount
' boxes for the option the user picks, and prints the form by drawing each control's value into a
' PDF at a position scaled from that control's on-screen location. Load fills the title, the image
' and the company fields, builds the amount box array, then checks the first option, which
' triggers the first amount retrieval. Both print buttons clear the PDF, call Print_Overlay_W3c,
' save to a temporary file, run StartAndWaitProcess on it, then delete the file and dispose what
' the overlay put in the shared m_PrintResources list. The two print paths differ only in whether
' the blank form image and one extra label are drawn under the values.
Option Explicit On
Option Infer Off

Imports System.IO

Partial Friend Class PR_W3c_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The nineteen boxes TextBox14 to TextBox32, in the order RetrieveInformationFrom_W2 receives
    ''' them. This stays Nothing until the Load handler builds it, which is why Load checks
    ''' RadioButton1 only after building the array.
    ''' </summary>
    Dim myTextBoxArray As TextBox()
    ''' <summary>
    ''' Get the number of employee 
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_strEmployeeCount As String = String.Empty    ' Number of employee

    ''' <summary>
    ''' Asks RetrieveCompanyInfomation to fill a Hashtable, then reads it by the integer keys 0 to 3
    ''' and 5 to 7; key 4 is not read here. A missing key returns Nothing from a Hashtable, and
    ''' assigning Nothing to Text leaves the box empty rather than throwing.
    ''' </summary>
    Private Sub RetrieveInfomation_W3c()
        Try
            Dim l_hstbCompanyInfomation As New Hashtable
            RetrieveCompanyInfomation(l_hstbCompanyInfomation)

            TextBox1.Text = CType(l_hstbCompanyInfomation(0), String)
            TextBox10.Text = CType(l_hstbCompanyInfomation(1), String)
            TextBox11.Text = CType(l_hstbCompanyInfomation(2), String)
            TextBox12.Text = CType(l_hstbCompanyInfomation(3), String)
            ' Joins keys 5, 6 and 7 into one line with two separators from the string table. The +
            ' between Object values is resolved at run time and concatenates when the values are
            ' strings.
            TextBox13.Text = CType(l_hstbCompanyInfomation(5) + StringTable.GetString(896266) + l_hstbCompanyInfomation(6) + StringTable.GetString(896274) + l_hstbCompanyInfomation(7), String)
        Catch ex As Exception
            ' Any failure, including one inside RetrieveCompanyInfomation, is reported and
            ' swallowed, so the rest of Load still runs with whatever boxes were already filled.
            MsgBox(StringTable.GetString(896280) & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        End Try
    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub PR_W3c_24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' The title keeps its designer text and gets the global year appended between two string
        ' table pieces.
        Me.Text = Me.Text & StringTable.GetString(896384) & g_Year.ToString & StringTable.GetString(896392)

        C1PictureBox1.BackgroundImage = My.Resources.fw3c_24
        ' TextBox9 shows the year, and the overlay prints it on the first row of the form.
        TextBox9.Text = g_Year.ToString
        'Retrieve Infomation
        RetrieveInfomation_W3c()

        ' The array must exist before any option handler runs, because every handler passes it to
        ' the retrieval. Reordering it changes which box is at which position in what the
        ' retrieval receives.
        myTextBoxArray = New TextBox() {TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, _
                                        TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, _
                                        TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, _
                                        TextBox29, TextBox30, TextBox31, TextBox32}
        ' Setting Checked raises RadioButton1_CheckedChanged only if the button was not already
        ' checked, so this is what performs the first amount retrieval. If the designer had it
        ' checked already, no event would fire and the amount boxes would stay unfilled.
        RadioButton1.Checked = True
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Clearing first keeps pages drawn by an earlier print out of this one.
        C1PdfDocument1.Clear()
        ' Draws the values only, without the form image underneath.
        Print_Overlay_W3c()

        ' The temporary name is built from the database path, the company ID and two string table
        ' pieces; the company ID keeps companies sharing one path from using the same name.
        Dim l_strTempPDFFullFileName As String = g_strDatabasePath & g_strMyCompanyID & StringTable.GetString(896398)
        Dim l_strTempPDFFileName As String = l_strTempPDFFullFileName & StringTable.GetString(896404)
        Try
            ' If Save throws, StartAndWaitProcess is skipped and the error is reported; the
            ' Finally block still cleans up.
            C1PdfDocument1.Save(l_strTempPDFFileName)
            StartAndWaitProcess(l_strTempPDFFileName)
        Catch ex As Exception
            MsgBox(StringTable.GetString(896434) & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' The file may not exist when Save failed before creating it, so the delete is
            ' guarded. Deletion runs only after StartAndWaitProcess returns.
            If System.IO.File.Exists(l_strTempPDFFileName) Then
                My.Computer.FileSystem.DeleteFile(l_strTempPDFFileName)
            End If
            ' Runs even when saving fails, so the fonts and image from this print are released on
            ' every path.
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub
    ''' <summary>
    ''' Each value is drawn at margin + control location × ratio. For example, a box at X=200, Y=100
    ''' with left margin 10 and top margin 20 lands at X = 10 + 200 × 0.725 = 155 and Y = 20 + 100 ×
    ''' 0.71 = 91. When a line changes only X, the value shares the row of the previous one; when it
    ''' changes only Y, it shares the column.
    ''' </summary>
    Private Sub Print_Overlay_W3c(Optional ByVal blnPrintLGCopy As Boolean = False)
        ' Both margins start at 0 and stay 0 unless GetAdjustFormInformation overwrites them with
        ' the calibrated values.
        Dim l_intTopMargin As Integer = 0
        Dim l_intLeftMargin As Integer = 0

        ' Size 11 is for typed values, size 8 for option and checkbox marks, and size 12 for the
        ' extra label on the copy that includes the form image.
        Dim l_fntCurrent As New Font(StringTable.GetString(896532), 11)
        Dim l_fntMedium As New Font(StringTable.GetString(896558), 8)
        Dim l_fntLG As New Font(StringTable.GetString(896584), 12)
        Dim l_RectF As System.Drawing.RectangleF

        l_RectF = C1PdfDocument1.PageRectangle
        Dim format As New StringFormat
        ' Rows and columns use separate factors, so vertical and horizontal screen distances
        ' shrink by slightly different amounts on the page.
        Dim row_Ratio As Decimal = 0.71D
        Dim col_Ratio As Decimal = 0.725D

        ' The image is loaded and later handed to m_PrintResources even when it is not drawn.
        Dim l_imgAs4 As Image = My.Resources.fw3c_24

        ''GET THE LEFT AND TOP MARGIN AFTER CALIBRATION
        GetAdjustFormInformation(StringTable.GetString(896598), l_intLeftMargin, l_intTopMargin)

        Try

            ' Child Location values shift when the scrolling panel is scrolled. A negative Y, or
            ' any horizontal scroll, means positions no longer match the layout, so the panel is
            ' scrolled back to its origin before any Location is read.
            Dim r As Rectangle = C1PictureBox1.Bounds
            Dim pos As Point = r.Location

            If (pos.Y < 0) OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)   ' Align the position
            End If

            ' The full form image is drawn first and stretched to the page, so every value drawn
            ' after it lands on top.
            If blnPrintLGCopy Then
                C1PdfDocument1.DrawImage(l_imgAs4, C1PdfDocument1.PageRectangle)
            End If

            ' Text sits centred in the 25-unit height and starts at the left edge of each box.
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ' The 1000-unit width leaves room for long text on one line. Only X and Y change from
            ' here on.
            l_RectF = New RectangleF(l_intLeftMargin, l_intTopMargin, 1000, 25)

            l_RectF.Y = l_intTopMargin + (TextBox9.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox9.Location.X * col_Ratio)
            ' TextBox9 and TextBox26 share one row, so only X changes before TextBox26 is drawn.
            C1PdfDocument1.DrawString(TextBox9.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox26.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox26.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox10.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox10.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox10.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            ' TextBox11, TextBox12 and TextBox13 keep TextBox10's X and move down one row each.
            l_RectF.Y = l_intTopMargin + (TextBox11.Location.Y * row_Ratio)
            C1PdfDocument1.DrawString(TextBox11.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox12.Location.Y * row_Ratio)
            C1PdfDocument1.DrawString(TextBox12.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox13.Location.Y * row_Ratio)
            C1PdfDocument1.DrawString(TextBox13.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            ' Exactly one option mark is drawn. The final Else covers RadioButton4 and also the
            ' case where no option is checked. Marks are raised 5 units and use the smaller font.
            If RadioButton1.Checked Then
                l_RectF.Y = l_intTopMargin + (RadioButton1.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (RadioButton1.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896624), l_fntMedium, Brushes.Black, l_RectF, format)
            ElseIf RadioButton2.Checked Then
                l_RectF.Y = l_intTopMargin + (RadioButton2.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (RadioButton2.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896630), l_fntMedium, Brushes.Black, l_RectF, format)
            ElseIf RadioButton3.Checked Then
                l_RectF.Y = l_intTopMargin + (RadioButton3.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (RadioButton3.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896636), l_fntMedium, Brushes.Black, l_RectF, format)
            Else
                l_RectF.Y = l_intTopMargin + (RadioButton4.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (RadioButton4.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896642), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            ' Each of these checkboxes adds its own mark independently, so any combination can
            ' appear.
            If CheckBox8.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox8.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox8.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896648), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox9.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox9.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox9.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896654), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox10.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox10.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox10.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896660), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox11.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox11.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox11.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896666), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox12.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox12.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox12.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896672), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox13.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox13.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox13.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896678), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            ' TextBox2 holds the employee count written by the option handlers. TextBox34 to
            ' TextBox36 are drawn on the same row.
            l_RectF.Y = l_intTopMargin + (TextBox2.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox2.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox2.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox34.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox34.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox35.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox35.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox36.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox36.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            ' TextBox3 and TextBox27 share TextBox1's row.
            l_RectF.Y = l_intTopMargin + (TextBox1.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox1.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox1.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox3.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox3.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox27.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox27.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox4.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox4.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox4.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox25.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox25.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            ' CheckBox1 and CheckBox3 marks use their own rows, so each resets both X and Y.
            If CheckBox1.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox1.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox1.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896684), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            If CheckBox3.Checked Then
                l_RectF.Y = l_intTopMargin + (CheckBox3.Location.Y * row_Ratio) - 5
                l_RectF.X = l_intLeftMargin + (CheckBox3.Location.X * col_Ratio)
                C1PdfDocument1.DrawString(StringTable.GetString(896690), l_fntMedium, Brushes.Black, l_RectF, format)
            End If

            l_RectF.Y = l_intTopMargin + (C1DateEdit2.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (C1DateEdit2.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(C1DateEdit2.Text.ToString & "", l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox33.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox33.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox33.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            ' The second date is drawn on TextBox33's row.
            l_RectF.X = l_intLeftMargin + (c1DateEdit1.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(c1DateEdit1.Text.ToString & "", l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox5.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox5.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox5.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox7.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox7.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox6.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox6.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox6.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox8.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox8.Text, l_fntCurrent, Brushes.Black, l_RectF, format)


            ' Draw numbers
            l_RectF = New RectangleF(l_intLeftMargin, l_intTopMargin, 85, 25)
            ' Amounts are right-aligned in an 85-unit box, so their right edges line up. For a
            ' control at X=400 with margin 10, the box spans 10 + 400 × 0.725 = 300 to 385, and
            ' every digit string ends at 385.
            format.Alignment = StringAlignment.Far
            ''Left side of box
            l_RectF.Y = l_intTopMargin + (TextBox37.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox37.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox37.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            ' Each row pairs a box from TextBox37 to TextBox52 with one from the array, up to four
            ' values per row. TextBox25, TextBox26 and TextBox27 from the array are not drawn
            ' here; they appear above in the wide, left-aligned box.
            l_RectF.X = l_intLeftMargin + (TextBox14.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox14.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox38.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox38.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox15.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox15.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox39.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox39.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox39.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox16.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox16.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox40.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox40.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox17.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox17.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox41.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox41.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox41.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox18.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox18.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox42.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox42.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox19.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox19.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox43.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox43.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox43.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox20.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox20.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox44.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox44.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox21.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox21.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox45.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox45.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox45.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox22.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox22.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox46.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox46.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox46.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox23.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox23.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox47.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox47.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox24.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox24.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox48.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox48.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox48.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox28.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox28.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox49.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox49.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox49.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox29.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox29.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox50.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox50.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox30.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox30.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.Y = l_intTopMargin + (TextBox51.Location.Y * row_Ratio)
            l_RectF.X = l_intLeftMargin + (TextBox51.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox51.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox31.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox31.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            l_RectF.X = l_intLeftMargin + (TextBox52.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox52.Text, l_fntCurrent, Brushes.Black, l_RectF, format)
            l_RectF.X = l_intLeftMargin + (TextBox32.Location.X * col_Ratio)
            C1PdfDocument1.DrawString(TextBox32.Text, l_fntCurrent, Brushes.Black, l_RectF, format)

            If (blnPrintLGCopy) Then
                ' On the copy with the form image, one more label goes at a fixed offset of 541
                ' and 328 from the margins, not at a control position. It is still right-aligned
                ' in the 85-unit box because format keeps the Far alignment set above.
                l_RectF.Y = l_intTopMargin + 328
                ''FOR IRS COPY LIKE INSTRUCTION
                l_RectF.X = l_intLeftMargin + 541
                C1PdfDocument1.DrawString(StringTable.GetString(896696), l_fntLG, Brushes.Black, l_RectF, format)
            End If


        Catch ex As Exception
            ' A failure here leaves a partly drawn document, and the calling button still saves
            ' and opens it, because the error is not passed on.
            MsgBox(StringTable.GetString(896708) & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' The objects are registered even when drawing fails, and the calling button disposes
            ' them after Save.
            m_PrintResources.AddRange(New IDisposable() {l_imgAs4, l_fntCurrent, l_fntMedium, l_fntLG, format})
        End Try

    End Sub
    ''' <summary>
    ''' Only Enter is acted on; it is replaced by a key sequence taken from the string table, and
    ''' other keys are left alone.
    ''' </summary>
    Private Sub PR_W3c_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send(StringTable.GetString(896806))
        End If
    End Sub

    ''' <summary>
    ''' The event fires both when the button becomes checked and when it becomes unchecked.
    ''' Retrieval runs only on checked, but TextBox2 is set either way to whatever
    ''' m_strEmployeeCount holds after the latest retrieval.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            Call RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            ' Same pattern as RadioButton1, with the second employee type.
            Call RetrieveInformationFrom_W2(PR_EmployeeType._942, myTextBoxArray, m_strEmployeeCount)
        End If

        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            ' Same pattern as RadioButton1, with the third employee type.
            Call RetrieveInformationFrom_W2(PR_EmployeeType._943, myTextBoxArray, m_strEmployeeCount)
        End If

        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            ' Passes the same employee type as RadioButton1, so both options load the same
            ' amounts; the overlay still prints the mark for whichever option is checked.
            Call RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If

        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub ActPrintLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintLG.Click
        C1PdfDocument1.Clear()
        ' Passing True draws the blank form image under the values and adds the fixed-position
        ' label.
        Print_Overlay_W3c(True)

        ' Uses its own string table pieces for the temporary name.
        Dim l_strTempPDFFullFileName As String = g_strDatabasePath & g_strMyCompanyID & StringTable.GetString(896820)
        Dim l_strTempPDFFileName As String = l_strTempPDFFullFileName & StringTable.GetString(896826)
        Try

            C1PdfDocument1.Save(l_strTempPDFFileName)
            StartAndWaitProcess(l_strTempPDFFileName)
        Catch ex As Exception
            MsgBox(StringTable.GetString(896862) & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' Same cleanup as the plain print: delete the file only if Save created it, then
            ' dispose the overlay's resources even after a failure.
            If System.IO.File.Exists(l_strTempPDFFileName) Then
                My.Computer.FileSystem.DeleteFile(l_strTempPDFFileName)
            End If
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, format and form image the overlay draws with. The document reads them until it is
    ' saved, so the print buttons dispose them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
End Class
