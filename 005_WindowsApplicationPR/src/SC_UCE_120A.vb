' Shows one quarter's payroll in a form and prints it as a PDF laid out over a background image of
' the form. On load, RetrieveInfomation works out the quarter's first and last day from the shared
' year and quarter values, then fills the header text boxes, the grid and the gross payroll box.
' ActPrint_Click calls PrintPage, which places text at the screen positions of the text boxes and
' lists 24 grid rows per page. It then saves the file and passes its path to StartAndWaitProcess
' before deleting it. The fonts, format and image that PrintPage creates are kept in
' m_PrintResources until ActPrint_Click disposes them after the save.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid

Partial Class SC_UCE_120A
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' RetrieveInfomation must run before any print, because PrintPage reads only the text boxes
    ''' and the grid that it fills.
    ''' </summary>
    Private Sub SC_UCE_120A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim _State_ID As String = g_strState
        Dim Year As String = g_Year
        Dim Quarter As String = g_Quarter

        ' The quarter's first month is 3 * Quarter - 2. For example, quarter 3 gives July 1. A
        ' quarter outside 1 to 4 gives an invalid month, and the DateTime constructor throws.
        Dim StartDate As DateTime = New DateTime(Val(Year), 3 * Val(Quarter) - 2, 1)
        Dim EndDate As DateTime
        ' MidDate is the first day of the quarter's last month. One month later, minus one day, is
        ' that month's last day whatever its length. For quarter 3: September 1, then October 1,
        ' then September 30.
        Dim MidDate As DateTime = New DateTime(StartDate.Year, StartDate.Month + 2, 1)
        With MidDate
            EndDate = .AddMonths(1).AddDays(-1)
        End With
        Dim hstbl_CompanyInfo As New Hashtable
        RetrieveCompanyInfomation(hstbl_CompanyInfo)

        ' Shows the value stored under key 1 once RetrieveCompanyInfomation has filled the table.
        TextBox2.Text = hstbl_CompanyInfo.Item(1)
        TextBox3.Text = GetStateID(_State_ID, PR_StateIDType._SUIID)
        TextBox4.Text = EndDate.ToShortDateString
        Dim GrossPayroll As Decimal = 0.0
        ' The grid is filled for the StartDate to EndDate range. TextBox1 then shows GrossPayroll
        ' as it stands after the call, with two decimals.
        Retrieve_SC_UCE_120A_Infomation(C1FlexGrid1, GrossPayroll, StartDate, EndDate)
        TextBox1.Text = FormatNumber(GrossPayroll, 2)
    End Sub
#Region "PRINT PDF FILE"
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        ' PrintPage maps text box Location values onto the page. Resetting the panel's scroll to
        ' the top keeps those values from being shifted by scrolling.
        If C1PictureBox1.Bounds.Location.Y < 0 Then
            SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
        End If
        C1PdfDocument1.Clear()
        Dim _PDFFileOutput As String
        Dim _Folder As String = g_strDatabasePath & g_strMyCompanyID & "\123 FORM FOR QUARTER\"
        _PDFFileOutput = _Folder & "SC_UCE_120A.PDF"
        Try
            PrintPage()
            'Save PDF file
            IO.Directory.CreateDirectory(_PDFFileOutput.Substring(0, _PDFFileOutput.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(_PDFFileOutput)
            StartAndWaitProcess(_PDFFileOutput)
        Catch ex As Exception
            MsgBox("There has been a problem with the report generation system. Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block runs on success and on error. The PDF on disk therefore lasts only
            ' while StartAndWaitProcess runs.
            If IO.File.Exists(_PDFFileOutput) Then
                My.Computer.FileSystem.DeleteFile(_PDFFileOutput)
            End If
            C1PdfDocument1.Clear()
            ' Disposed only here, after Save, because the document reads these resources until it
            ' is saved.
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, format and form image the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    Private Sub PrintPage()
        Dim FontTitle As Font = New System.Drawing.Font("Arial", 11)
        Dim fontSmallInfo = New Font("Arial", 8)
        Dim fontBigInfo = New Font("Arial", 12)

        Dim CurrentPageY = 0
        Dim CurrentPageX = 0
        ' StepY scales X coordinates and StepX scales Y coordinates. For example, a box at (200,
        ' 100) on the form lands at (144, 71) on the page.
        Dim StepY As Single = 0.72
        Dim StepX As Single = 0.71
        Dim ItemRectangle As RectangleF = C1PdfDocument1.PageRectangle
        Dim StringFormat1 As New StringFormat()
        Dim PageCounter As Integer = 1
        Dim Total As Decimal = 0
        Dim image1 As Image = Nothing
        Try
            image1 = My.Resources.SC_UCE_120A
            'draw background for the whole page
            C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)
            StringFormat1.LineAlignment = StringAlignment.Center
            StringFormat1.Alignment = StringAlignment.Near
            ' Header fields use a 1000-wide, 25-high box with the text centred vertically, so only
            ' the top-left corner is taken from the text box.
            ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 1000, 25)
            ItemRectangle.Y = CurrentPageY + TextBox2.Location.Y * StepX
            ItemRectangle.X = CurrentPageX + TextBox2.Location.X * StepY
            C1PdfDocument1.DrawString(TextBox2.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
            ItemRectangle.X = CurrentPageX + TextBox3.Location.X * StepY
            C1PdfDocument1.DrawString(TextBox3.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
            ItemRectangle.X = CurrentPageX + TextBox4.Location.X * StepY
            C1PdfDocument1.DrawString(TextBox4.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
            ItemRectangle.Y = CurrentPageY + TextBox5.Location.Y * StepX
            ItemRectangle.X = CurrentPageX + TextBox5.Location.X * StepY
            ' TextBox5's position marks where the page number goes.
            C1PdfDocument1.DrawString(PageCounter.ToString, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)

            If C1FlexGrid1.Rows.Count > 0 Then
                Dim i As Integer = 0
                Dim HeigtSpan = 24
                For row As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    ' Row index i runs 0 to 23 on each page, so the 25th row starts a new page.
                    ' Before that, the current page's own total is written, then the background
                    ' and header are redrawn, and Total and i are reset. For example, 30 rows give
                    ' page 1 with rows 0 to 23 and page 2 with rows 24 to 29, each with its own
                    ' total.
                    If i > 23 Then
                        'Draw total
                        ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 90, 25)
                        ' Far alignment in a 90-wide box right-aligns the total, ending under the
                        ' TextBox1 column.
                        StringFormat1.Alignment = StringAlignment.Far
                        ItemRectangle.Y = CurrentPageY + TextBox1.Location.Y * StepX
                        ItemRectangle.X = CurrentPageX + TextBox1.Location.X * StepY
                        C1PdfDocument1.DrawString(FormatNumber(Total, 2).Replace("$", ""), FontTitle, Brushes.Black, ItemRectangle, StringFormat1)


                        'Creat NewPage
                        C1PdfDocument1.NewPage()
                        PageCounter = PageCounter + 1
                        'draw background for the whole page
                        C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)
                        'Type company information Here 
                        StringFormat1.LineAlignment = StringAlignment.Center
                        StringFormat1.Alignment = StringAlignment.Near
                        ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 1000, 25)
                        ItemRectangle.Y = CurrentPageY + TextBox2.Location.Y * StepX
                        ItemRectangle.X = CurrentPageX + TextBox2.Location.X * StepY
                        C1PdfDocument1.DrawString(TextBox2.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                        ItemRectangle.X = CurrentPageX + TextBox3.Location.X * StepY
                        C1PdfDocument1.DrawString(TextBox3.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                        ItemRectangle.X = CurrentPageX + TextBox4.Location.X * StepY
                        C1PdfDocument1.DrawString(TextBox4.Text, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                        ItemRectangle.Y = CurrentPageY + TextBox5.Location.Y * StepX
                        ItemRectangle.X = CurrentPageX + TextBox5.Location.X * StepY
                        C1PdfDocument1.DrawString(PageCounter.ToString, FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                        'Reset Total
                        Total = 0
                        'Reset i
                        i = 0
                    End If
                    ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 1000, 25)
                    StringFormat1.LineAlignment = StringAlignment.Center
                    StringFormat1.Alignment = StringAlignment.Near
                    ' Each row sits HeigtSpan (24) below the previous one, starting at TextBox6's
                    ' height. For example, i = 5 is 120 units below the first row.
                    ItemRectangle.Y = CurrentPageY + TextBox6.Location.Y * StepX + HeigtSpan * i
                    ' Grid columns 1 and 2 are placed 10 and 160 units right of TextBox6's scaled
                    ' X.
                    ItemRectangle.X = CurrentPageX + TextBox6.Location.X * StepY + 10
                    If Not IsNothing(C1FlexGrid1(row, 1)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 1).ToString(), FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                    End If
                    ItemRectangle.X = CurrentPageX + TextBox6.Location.X * StepY + 160
                    If Not IsNothing(C1FlexGrid1(row, 2)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 2).ToString(), FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                    End If
                    'Draw Ammount
                    ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 90, 25)
                    StringFormat1.Alignment = StringAlignment.Far
                    ItemRectangle.Y = CurrentPageY + TextBox6.Location.Y * StepX + HeigtSpan * i
                    ' Amounts share TextBox1's X, so they right-align in the same column as the
                    ' page total.
                    ItemRectangle.X = CurrentPageX + TextBox1.Location.X * StepY
                    If Not IsNothing(C1FlexGrid1(row, 3)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 3).ToString.Replace("$", ""), FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
                        ' A cell that is Nothing is neither drawn nor added, so it leaves the page
                        ' total unchanged.
                        Total += C1FlexGrid1(row, 3)
                    End If

                    i = i + 1
                Next
            End If
            'Draw total
            ItemRectangle = New RectangleF(CurrentPageX, CurrentPageY, 90, 25)
            StringFormat1.Alignment = StringAlignment.Far
            ItemRectangle.Y = CurrentPageY + TextBox1.Location.Y * StepX
            ItemRectangle.X = CurrentPageX + TextBox1.Location.X * StepY
            C1PdfDocument1.DrawString(FormatNumber(Total, 2).Replace("$", ""), FontTitle, Brushes.Black, ItemRectangle, StringFormat1)
        Finally
            ' Registered in Finally so that they reach ActPrint_Click's disposal even when drawing
            ' throws. If the resource image failed to load, image1 is still Nothing here.
            m_PrintResources.AddRange(New IDisposable() {image1, StringFormat1, FontTitle, fontSmallInfo, fontBigInfo})
        End Try
    End Sub
#End Region

    Private Sub SC_UCE_120A_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is sent on as a Tab keystroke, so it moves focus the way Tab does.
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
