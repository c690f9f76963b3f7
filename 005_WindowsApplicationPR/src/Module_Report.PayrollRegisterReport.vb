' Renders a payroll register as a PDF with the C1Pdf library. Two helpers share one ten-column
' grid of fixed x positions: one draws a caption row at y 100, and the other draws a row of up to
' ten strings at a given y. PrintPayrollRegisterReport clears the document and queries
' check-register rows in a date range. It draws one line per check, adds page decoration, saves
' the file beside the executable and opens it.
Imports System.Data.Linq.SqlClient
Imports C1.C1Pdf

Partial Module Module_Report

    ''' <summary>
    ''' Draws the captions at y 100, from x 40 and then every 50 points from x 150 to x 550. When
    ''' blnPrintEmployeeName is false, only the first caption is skipped, so the other columns keep
    ''' their positions and x 40 stays blank.
    ''' </summary>
    Private Sub AddTableHeaderForWorkerCompensationReport(ByRef _c1pdf As C1PdfDocument, Optional blnPrintEmployeeName As Boolean = True)

        Dim sf As New StringFormat()
        Dim xOffset As Integer = 0, yOffset As Integer = 0
        Dim pageBounds As RectangleF = _c1pdf.PageRectangle
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near
        ' The 25-point height with LineAlignment Center centres each caption vertically in the
        ' band. The 1000-point width lets text run past the 50-point column spacing.
        Dim rec As New RectangleF(xOffset, yOffset, 1000, 25)

        rec.Y = yOffset + 100
        rec.X = xOffset + 40
        If blnPrintEmployeeName Then _c1pdf.DrawString("Employee Name", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 150
        _c1pdf.DrawString("SSN", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 200
        _c1pdf.DrawString("Date", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 250
        _c1pdf.DrawString("Hours", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 300
        _c1pdf.DrawString("Class Code", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 350
        _c1pdf.DrawString("Line Number", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 400
        _c1pdf.DrawString("Gross", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 450
        _c1pdf.DrawString("Gross Earned", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 500
        _c1pdf.DrawString("Gross Paid", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        rec.X = xOffset + 550
        _c1pdf.DrawString("Rate", fontReportLabelSmall_Bold, Brushes.Black, rec, sf)

        ' The rule sits at y 122 (100 + 22), just under the caption band, and spans x 30 to 590.
        _c1pdf.DrawLine(Pens.Gray, 30, rec.Y + 22, 590, rec.Y + 22)
    End Sub
    ''' <summary>
    ''' Data1 through Data10 go to the same x positions as the header captions, in order. Any value
    ''' not passed defaults to an empty string, so its column prints nothing. y is the top of the
    ''' 25-point band.
    ''' </summary>
    Private Sub AddBodyLineForWorkerCompensationReport(ByRef _c1pdf As C1PdfDocument, ByVal y As Integer, font As Font, Optional ByVal Data1 As String = "", Optional ByVal Data2 As String = "", _
                                               Optional ByVal Data3 As String = "", Optional ByVal Data4 As String = "", Optional ByVal Data5 As String = "", _
                                               Optional ByVal Data6 As String = "", Optional ByVal Data7 As String = "", Optional ByVal Data8 As String = "", _
                                               Optional ByVal Data9 As String = "", Optional ByVal Data10 As String = "")

        Dim sf As New StringFormat()

        Dim xOffset As Integer = 0
        Dim pageBounds As RectangleF = _c1pdf.PageRectangle

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near
        Dim rec As New RectangleF(0, 0, 1000, 25)

        rec.Y = y
        rec.X = xOffset + 40
        _c1pdf.DrawString(Data1, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 150
        _c1pdf.DrawString(Data2, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 200
        _c1pdf.DrawString(Data3, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 250
        _c1pdf.DrawString(Data4, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 300
        _c1pdf.DrawString(Data5, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 350
        _c1pdf.DrawString(Data6, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 400
        _c1pdf.DrawString(Data7, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 450
        _c1pdf.DrawString(Data8, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 500
        _c1pdf.DrawString(Data9, font, Brushes.Black, rec, sf)

        rec.X = xOffset + 550
        _c1pdf.DrawString(Data10, font, Brushes.Black, rec, sf)

    End Sub

    ''' <summary>
    ''' The query parses strDate1 and strDate2 with CDate, and the subtitle shows them as passed.
    ''' </summary>
    Friend Sub PrintPayrollRegisterReport(ByRef _c1pdf As C1PdfDocument, strDate1 As String, strDate2 As String, Optional strState As String = "", Optional strDepartment As String = "")

        Dim gc_strReportTitle As String = "Payroll Register Report"
        Dim gc_strReportSubTitle As String = "Date Range: " & strDate1 & " - " & strDate2

        Dim blnPrint As Boolean
        ' Clearing first stops content from an earlier call staying in the reused document.
        _c1pdf.Clear()
        Dim xOffset As Integer = 0, yOffset As Integer = 0 'myoffsets for x and y
        blnPrint = True
        Dim pageBounds As RectangleF = _c1pdf.PageRectangle
        Dim sf As New StringFormat()
        Dim _PR_DB As New MyDatabaseContext(g_strConnectionString)
        ' This grows by 25 per check, so check n (counting from 0) is drawn at y = 100 + 25n; the
        ' third check lands at 150. The loop never adds a page, so every row goes on the current
        ' page.
        Dim lineHeight As Integer = 0

        Try

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            Dim rec As New RectangleF(xOffset, yOffset, 1000, 25)

            ' Both date bounds are inclusive, only CheckType 2 is kept, and rows come in Id order.
            ' A date string that CDate cannot parse raises an exception, which the Catch below
            ' handles.
            Dim check As IOrderedQueryable(Of Main_CheckRegister) = From Main_CheckRegister In _PR_DB.Main_CheckRegister
                   Where (CDate(Main_CheckRegister.CheckDate) >= CDate(strDate1) And CDate(Main_CheckRegister.CheckDate) <= CDate(strDate2) AndAlso Main_CheckRegister.CheckType.Equals(2)) Select Main_CheckRegister Order By Main_CheckRegister.Id

            ' Count runs the query once, and the For Each runs it again to fetch the rows.
            If check.Count > 0 Then
                For Each i As Main_CheckRegister In check
                    rec.Y = yOffset + 100 + lineHeight
                    rec.X = xOffset + 40
                    ' This loop uses its own x positions (40, 140, 240, 340, 440), not the helper
                    ' grid.
                    _c1pdf.DrawString(i.PR_EmployeeInfo.LName + ", " + i.PR_EmployeeInfo.FName + " " + i.PR_EmployeeInfo.MInitial, fontReportLabel, Brushes.Black, rec, sf)
                    rec.X = xOffset + 140
                    _c1pdf.DrawString(i.PR_EmployeeInfo.EmpID, fontReportLabel, Brushes.Black, rec, sf)
                    rec.X = xOffset + 240
                    ' CStr on a Date formats it with the current culture's settings.
                    _c1pdf.DrawString(CStr(CDate(i.CheckDate)), fontReportLabel, Brushes.Black, rec, sf)
                    rec.X = xOffset + 340
                    _c1pdf.DrawString("Check No : " + i.CheckNumber.ToString(), fontReportLabel, Brushes.Black, rec, sf)
                    rec.X = xOffset + 440
                    _c1pdf.DrawString("Net : " + i.CheckTotalAmount.ToString(), fontReportLabel, Brushes.Black, rec, sf)
                    lineHeight += 25

                Next

            End If

            ' The headers, title, subtitle and footers are added only after the body rows are
            ' drawn.
            AddHeaders(_c1pdf)
            AddReportTitle(_c1pdf, gc_strReportTitle)
            AddReportSubTitle(_c1pdf, gc_strReportSubTitle)
            AddFooters(_c1pdf)

            Dim strCurrentpath As String

            ' Keeps the executable's folder with its trailing backslash, so C:\App\PR.exe gives
            ' C:\App\.
            strCurrentpath = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            ' The file name is fixed, so each run overwrites the previous file.
            Dim strFilePath As String = strCurrentpath & "PaymentTypeCodePayrollSummaryExpectationReport.pdf"

            _c1pdf.Save(strFilePath)
            ' Process.Start opens the saved PDF with whatever program is associated with .pdf
            ' files.
            Process.Start(strFilePath)


        Catch ex As Exception
            ' A failure in the query, drawing, saving or opening lands here, and the user only
            ' sees a message box.
            MsgBox("Occured Error : " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    End Module
