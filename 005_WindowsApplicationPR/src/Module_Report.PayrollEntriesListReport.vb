' Builds a PDF check register for checks dated between two given values, reading
' Main_CheckRegister through a LINQ to SQL context and writing one row per check onto the caller's
' C1PdfDocument. The main routine clears the document, draws the column header, then the rows,
' starting a new page with a fresh header when the page fills, and finally a totals line and a
' record count. It then adds the page decorations, saves the PDF beside the executable and opens
' it. The row writer and the column header share the x offsets 40, 90, 140, 190, 270, 350, 430 and
' 510, so values line up under their labels. A second header layout and an XML reader that returns
' a preparer string sit beside them.
Imports C1.C1Pdf
Imports System.IO
Imports System.Xml
Imports System.Data.Linq
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic

Partial Module Module_Report

    ''' <summary>
    ''' The document is passed ByRef and cleared first, so any earlier content in the caller's
    ''' instance is lost. The state and department parameters are not read in this routine.
    ''' </summary>
    Friend Sub PrintPayrollListEntriesReport(ByRef _c1pdf As C1PdfDocument, strDate1 As String, strDate2 As String, Optional ByVal strState As String = "", Optional ByVal strDepartment As String = "")
        'Header 
        Dim strReportTitle As String = "Payroll Check Register Report"
        Dim strReportSubTitle As String = "All Codes - From: " & strDate1 & " Through " & strDate2

        'Now clear content  from the previus print 
        _c1pdf.Clear()
        Dim left As Integer = 0
        Dim top As Integer = 0
        Dim l_rectBody As RectangleF = _c1pdf.PageRectangle
        Dim l_stringFormat As New StringFormat
        Dim l_Row As Integer = 0
        Dim TotalrecordCount As New Integer
        Dim sngTotalGross, sngTotalPreTax, sngTotalTax, sngTotalDeduction, sngTotalNet As Decimal
        Dim sngFinalTotalGross, sngFinalTotalPreTax, sngFinalTotalTax, sngFinalTotalDeduction, sngFinalTotalNet As Decimal
        ' Turning off tracking makes the context read-only. LINQ to SQL needs this set before the
        ' first query runs.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False
        Try
            'Generate the basic of the header 
            AddTableHeaderForListPayrollEntriesReport(_c1pdf)

            l_stringFormat.LineAlignment = StringAlignment.Center
            l_stringFormat.Alignment = StringAlignment.Near

            l_rectBody = New RectangleF(left, top, 1000, 25)

            Dim CheckTable As Table(Of Main_CheckRegister) = db.Main_CheckRegister

            Dim CheckQuery As IQueryable(Of Main_CheckRegister)

            'Apply filters 
            '====================================================================
            CheckQuery = From C In CheckTable
                         Where
                             (C.CheckDate >= strDate1 And C.CheckDate <= strDate2)


            ' Only Id, EmpID, number, date and CheckTotalAmount come from the database. The gross,
            ' pre-tax, tax and deduction fields are the constant 0.
            Dim CheckRecords = From CheckRecord In CheckQuery
                               Select id = CheckRecord.Id, employeeCode = CheckRecord.PR_EmployeeInfo.EmpID, checkNumber = CheckRecord.CheckNumber, checkDate = CheckRecord.CheckDate,
                                   totalGross = 0, totalPreTax = 0, totalTax = 0, totalDeduction = 0, checkNet = CheckRecord.CheckTotalAmount
            ' Each Count call and the For Each below run the query against the database
            ' separately. With no matching checks, the record count stays 0 and the totals print
            ' as 0.00.
            If CheckRecords.Count > 0 Then
                TotalrecordCount = CheckRecords.Count
                For Each CheckRecord In CheckRecords
                    ' Rows advance 10 units from y = 120. The page breaks once l_Row passes 600,
                    ' so a page holds 61 rows at y 120 to 720, and the 62nd row (l_Row = 610) goes
                    ' to a new page at y = 120.
                    If l_Row > 600 Then
                        'print new page 
                        _c1pdf.NewPage()
                        AddTableHeaderForListPayrollEntriesReport(_c1pdf)
                        l_Row = 0
                    End If
                    sngTotalGross = 0
                    sngTotalPreTax = 0
                    sngTotalTax = 0
                    sngTotalDeduction = 0
                    ' "####0.00" prints two decimals and no grouping, so 1234.5 becomes "1234.50"
                    ' and 0 becomes "0.00".
                    sngTotalNet = CDec(CheckRecord.checkNet)

                    AddBodyLineForPayrollListEntriesReport(_c1pdf, 120 + l_Row, fontReportValueSmall, CheckRecord.employeeCode, CheckRecord.checkDate, CheckRecord.checkNumber, _
                      sngTotalGross.ToString("####0.00"), sngTotalPreTax.ToString("####0.00"), _
                      sngTotalTax.ToString("####0.00"), sngTotalDeduction.ToString("####0.00"), _
                      sngTotalNet.ToString("####0.00"))
                    sngFinalTotalGross = sngFinalTotalGross + sngTotalGross
                    sngFinalTotalPreTax = sngFinalTotalPreTax + sngTotalPreTax
                    sngFinalTotalTax = sngFinalTotalTax + sngTotalTax
                    sngFinalTotalDeduction = sngFinalTotalDeduction + sngTotalDeduction
                    sngFinalTotalNet = sngFinalTotalNet + sngTotalNet
                    l_Row = l_Row + 10
                Next
            End If
            ' The separator sits 10 units below the next free row position. For example, with
            ' three rows on the last page, l_Row = 30, rows are at 120, 130 and 140, the line is
            ' at y = 160 and the totals rectangle starts at 155.
            _c1pdf.DrawLine(Pens.Gray, 30, 120 + l_Row + 10, 590, 120 + l_Row + 10)

            AddBodyLineForPayrollListEntriesReport(_c1pdf, 125 + l_Row, fontReportValueSmall_Bold, "", "", "", sngFinalTotalGross.ToString("####0.00"), sngFinalTotalPreTax.ToString("####0.00"), _
            sngFinalTotalTax.ToString("####0.00"), sngFinalTotalDeduction.ToString("####0.00"), sngFinalTotalNet.ToString("####0.00"))

            l_rectBody.Y = 140 + l_Row
            l_rectBody.X = 40
            ' Prints how many checks were listed across all pages, not a money amount.
            _c1pdf.DrawString("Total Amount of :" & TotalrecordCount.ToString(), fontReportValueSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

            'Add header 
            AddHeaders(_c1pdf)

            'Add Report Title 
            AddReportTitle(_c1pdf, strReportTitle)

            'Add Report SubTitle 
            AddReportSubTitle(_c1pdf, strReportSubTitle)

            'Add Page footer 
            AddFooters(_c1pdf)


            ' Keeps the path up to and including the last backslash, so "C:\App\pr.exe" yields
            ' "C:\App\".
            Dim strPath As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            Dim strPdfOutput As String = strPath & "PayrollListEntriesReport.pdf"
            _c1pdf.Save(strPdfOutput)
            ' Opens the saved file with the program Windows associates with PDF files.
            System.Diagnostics.Process.Start(strPdfOutput)

        Catch ex As Exception
            ' Any failure in querying, drawing, saving or opening ends up here. The user sees a
            ' message box titled with g_MSGText and nothing is rethrown.
            MsgBox("Print to Excel worksheet error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one report row at height y. Data1 to Data8 land at the same x offsets as the column
    ''' labels. Each rectangle is 25 high with centered line alignment, so text is centered about
    ''' 12.5 units below y.
    ''' </summary>
    Private Sub AddBodyLineForPayrollListEntriesReport(ByRef _c1pdf As C1PdfDocument, ByVal y As Integer, ByVal font As Font, Optional ByVal Data1 As String = "", _
                                                       Optional ByVal Data2 As String = "", Optional ByVal Data3 As String = "", _
                                                       Optional ByVal Data4 As String = "", Optional ByVal Data5 As String = "", _
                                                       Optional ByVal Data6 As String = "", Optional ByVal Data7 As String = "", Optional ByVal Data8 As String = "")
        Dim l_rectBody As RectangleF
        Dim l_stringFormat As New StringFormat
        Dim left As Integer = 0

        l_rectBody = _c1pdf.PageRectangle

        l_stringFormat.LineAlignment = StringAlignment.Center
        l_stringFormat.Alignment = StringAlignment.Near

        ' The width of 1000 is not the column width, so long text is not cut at the next column.
        l_rectBody = New RectangleF(0, 0, 1000, 25)
        l_rectBody.Y = y
        l_rectBody.X = left + 40
        _c1pdf.DrawString(Data1, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 90
        _c1pdf.DrawString(Data2, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 140
        _c1pdf.DrawString(Data3, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 190
        _c1pdf.DrawString(Data4, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 270
        _c1pdf.DrawString(Data5, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 350
        _c1pdf.DrawString(Data6, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 430
        _c1pdf.DrawString(Data7, font, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 510
        _c1pdf.DrawString(Data8, font, Brushes.Black, l_rectBody, l_stringFormat)


    End Sub


    ''' <summary>
    ''' Draws the eight column labels at y = 100 and a gray rule at y = 122. The body starts at y =
    ''' 120 and is drawn below this line. It is called once per page by the main routine.
    ''' </summary>
    Private Sub AddTableHeaderForListPayrollEntriesReport(ByRef _c1pdf As C1PdfDocument)
        Dim l_rectBody As RectangleF
        Dim l_stringFormat As New StringFormat
        Dim left As Integer = 0
        Dim top As Integer = 0

        l_rectBody = _c1pdf.PageRectangle

        l_stringFormat.LineAlignment = StringAlignment.Center
        l_stringFormat.Alignment = StringAlignment.Near

        l_rectBody = New RectangleF(left, top, 1000, 25)
        l_rectBody.Y = top + 100
        l_rectBody.X = left + 40
        _c1pdf.DrawString("Employee", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 90
        _c1pdf.DrawString("Pay Date", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 140
        _c1pdf.DrawString("Check #", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 190
        _c1pdf.DrawString("Total Gross", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 270
        _c1pdf.DrawString("Total Pre Tax", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 350
        _c1pdf.DrawString("Total Tax", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 430
        _c1pdf.DrawString("Total Deduction", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 510
        _c1pdf.DrawString("Amount", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        _c1pdf.DrawLine(Pens.Gray, 30, l_rectBody.Y + 22, 590, l_rectBody.Y + 22)

    End Sub

    ''' <summary>
    ''' Alternative header with ten columns: Employee at x = 40, then labels every 50 units from 150
    ''' to 550. It uses the same y = 100 label row and y = 122 rule as the check register header.
    ''' </summary>
    Private Sub AddTableHeaderForRegisterReport(ByRef _c1pdf As C1PdfDocument)
        Dim l_rectBody As RectangleF
        Dim l_stringFormat As New StringFormat
        Dim left As Integer = 0
        Dim top As Integer = 0

        l_rectBody = _c1pdf.PageRectangle

        l_stringFormat.LineAlignment = StringAlignment.Center
        l_stringFormat.Alignment = StringAlignment.Near

        l_rectBody = New RectangleF(left, top, 1000, 25)
        l_rectBody.Y = top + 100
        l_rectBody.X = left + 40

        _c1pdf.DrawString("Employee", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)
        l_rectBody.X = left + 150
        _c1pdf.DrawString("Total", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 200
        _c1pdf.DrawString("Withholding", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 250
        _c1pdf.DrawString("Medicare", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 300
        _c1pdf.DrawString("Social", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 350
        _c1pdf.DrawString("Other1", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 400
        _c1pdf.DrawString("Other2", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 450
        _c1pdf.DrawString("Other3", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 500
        _c1pdf.DrawString("Other4", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)

        l_rectBody.X = left + 550
        _c1pdf.DrawString("Net Pay", fontReportLabelSmall_Bold, Brushes.Black, l_rectBody, l_stringFormat)


        _c1pdf.DrawLine(Pens.Gray, 30, l_rectBody.Y + 22, 590, l_rectBody.Y + 22)

    End Sub

    ''' <summary>
    ''' Returns the text of the first PAYERPREPARER element in PREPARERINFO.XML in the application
    ''' folder. It returns an empty string if the file is missing, no such element holds text, or
    ''' reading throws.
    ''' </summary>
    Private Function GetPreparerInfo() As String
        Dim strPrepareInfo As String = String.Empty
        Dim strPrepareInfoXMLPath As String = My.Application.Info.DirectoryPath & "\PREPARERINFO.XML"
        Try
            If System.IO.File.Exists(strPrepareInfoXMLPath) Then
                Using objReader As New XmlTextReader(strPrepareInfoXMLPath)
                ' With no resolver, external entities or DTDs referenced by the file are not
                ' fetched.
                objReader.XmlResolver = Nothing

                Do While objReader.Read()
                    Select Case objReader.NodeType
                        Case XmlNodeType.Element
                            If objReader.Name = "PAYERPREPARER" Then
                                ' Steps to the node right after the element start. If that node is
                                ' not text (for example an empty element, whitespace or a child
                                ' element), scanning continues to later elements.
                                objReader.Read()
                                If objReader.NodeType = XmlNodeType.Text Then
                                    strPrepareInfo = objReader.Value
                                    Exit Do
                                End If
                            End If
                    End Select
                Loop
                End Using
            End If

            Return strPrepareInfo

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function


End Module
