Imports System.Drawing
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports C1.C1Pdf
Imports C1.C1Pdf.Text
Imports System.Drawing.Drawing2D
Imports C1.Win.C1Command
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports WindowsApplication_PR.WindowsApplication_PR
Imports System.Linq

Partial Module Module_Report

    Friend fontReportTitle_Bold As New Font("Arial Unicode MS", 12, FontStyle.Bold)
    Friend fontSubReportTitle As New Font("Arial Unicode MS", 10)
    Friend fontReportLabel_Italic As New Font("Arial Unicode MS", 10, FontStyle.Italic)
    Friend fontReportLabel As New Font("Arial Unicode MS", 10)
    Friend fontReportLabelSmall_Bold As New Font("Arial Unicode MS", 8, FontStyle.Bold)
    Friend fontReportValue As New Font("Arial Unicode MS", 10)
    Friend fontReportValueSmall As New Font("Arial Unicode MS", 7)
    Friend fontReportValueSmall_Bold As New Font("Arial Unicode MS", 7, FontStyle.Bold)

#Region "Reporting Functions"

    Private Sub AddFooters(ByRef _c1pdf As C1PdfDocument)
        Dim i As Integer
        Dim sf As New StringFormat
        Dim strFooters As String = GetPreparerInfo()

        Dim r As RectangleF, iPageCount As Integer = _c1pdf.Pages.Count - 1
        For i = 0 To iPageCount
            _c1pdf.CurrentPage = i
            ' Alignment is reset on every page because the same StringFormat is switched to Far
            ' further down in the loop.
            sf.Alignment = StringAlignment.Center
            r = _c1pdf.PageRectangle
            r.Y = 750
            ' Centers across a fixed 612-point width whatever PageRectangle's width is. The
            ' narrower 570 box below pulls the right-aligned timestamp in from the edge.
            r.Width = 612
            _c1pdf.DrawString("Person who Prepared Report:  " & strFooters, fontReportValueSmall, Brushes.Gray, r, sf)

            sf.Alignment = StringAlignment.Far
            r.Width = 570
            _c1pdf.DrawString(Now.ToString("f"), fontReportValueSmall, Brushes.Gray, r, sf)

        Next
    End Sub
    Private Sub AddHeaders(ByRef _c1pdf As C1PdfDocument)
        Dim ii, iPageCount As Integer
        Dim sf As New StringFormat
        Dim strTitle As String
        Dim r As RectangleF

        iPageCount = _c1pdf.Pages.Count - 1
        For ii = 0 To iPageCount
            _c1pdf.CurrentPage = ii

            '---set the header's alignment and positioning
            r = _c1pdf.PageRectangle

            ' Reset each page because the Far alignment below changes the shared StringFormat.
            sf.Alignment = StringAlignment.Center
            r.Y = r.Top + 20
            r.Width = 612
            _c1pdf.DrawString(g_strMyCompanyName & " - " & g_strMyCompanyID & " Company ID", fontReportValueSmall, Brushes.Gray, r, sf)

            ' Page numbers are one-based, and the total comes from the finished document.
            strTitle = String.Format("Page {0} of {1}", ii + 1, _c1pdf.Pages.Count)
            sf.Alignment = StringAlignment.Far
            r.Width = 570
            _c1pdf.DrawString(strTitle, fontReportValueSmall, Brushes.Gray, r, sf)

        Next
    End Sub
    Private Sub AddReportTitle(ByRef _c1pdf As C1PdfDocument, ByVal strReportTitle As String)
        Dim sf As New StringFormat
        Dim iPageCount As Integer, i As Integer
        Dim r As RectangleF

        sf.Alignment = StringAlignment.Near
        iPageCount = _c1pdf.Pages.Count - 1

        For i = 0 To iPageCount
            _c1pdf.CurrentPage = i
            r = _c1pdf.PageRectangle
            ' The title at 50 and subtitle at 65 sit above the company block, which starts at 100.
            r.Y = r.Top + 50
            r.X = r.Left + 30
            _c1pdf.DrawString(strReportTitle, fontReportTitle_Bold, Brushes.Black, r, sf)
        Next
    End Sub
    Private Sub AddReportSubTitle(ByRef _c1pdf As C1PdfDocument, ByVal strReportSubTitle As String)
        Dim sf As New StringFormat
        Dim iPageCount As Integer, i As Integer
        Dim r As RectangleF

        sf.Alignment = StringAlignment.Near
        iPageCount = _c1pdf.Pages.Count - 1

        For i = 0 To iPageCount
            _c1pdf.CurrentPage = i
            r = _c1pdf.PageRectangle
            r.Y = r.Top + 65
            r.X = r.Left + 30
            _c1pdf.DrawString(strReportSubTitle, fontSubReportTitle, Brushes.Black, r, sf)
        Next
    End Sub
#End Region


    Friend Sub PrintNewEmployeeReport(ByRef _c1pdf As C1PdfDocument, _
                                                    ByVal strDate1 As String, _
                                                    ByVal strDate2 As String, _
                                                    Optional ByVal strState As String = "", _
                                                    Optional ByVal blnPrintDateOfBirth As Boolean = False)
        Dim strTitle As String = "NEW Employees Report"
        Dim strSubTitle As String = "Hired from " & strDate1 & " to " & strDate2
        Dim strFileName As String
        ' iX and iY are never assigned, so they stay 0 and every position below is an absolute
        ' page offset.
        Dim iX, iY As Integer

        ' Clear empties the caller's document so pages from an earlier report don't carry over.
        _c1pdf.Clear()
        Dim blnFirst As Boolean = True
        Dim rect1 As RectangleF = _c1pdf.PageRectangle
        Dim sf As New StringFormat
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim iRowHeigth As Integer = 0

        Try
            Dim htCompany As New Hashtable, cls As New WELSANOR.MainSecurityManager
            RetrieveCompanyInfomation(htCompany)

            Dim qCurrentState = GetStateID(strState, PR_StateIDType._SWTID)
            Dim strCode As String = GetStateCode(strState)

            Dim qPrint = From P In db.PR_EmployeeInfo _
                        Where (P.StateCode.Equals(strState) Or P.StateCode.Equals(strCode)) _
                        And P.DateHired >= strDate1 And P.DateHired <= strDate2 _
                        Order By P.LName Select P

            ' With no matching employees, no company block or headings are drawn. The page then
            ' holds only the end marker and the page decorations.
            If qPrint.Count > 0 Then
                For Each ee In qPrint
                    ' Each employee takes 40 units and the first row sits at offset 0, so a page
                    ' holds 12 rows (offsets 0 to 440). The 12th row pushes the offset to 480 and
                    ' starts a new page. The last row's third line lands at 215 + 440 + 20 = 675,
                    ' above the end marker at 720 and the footer at 750.
                    If iRowHeigth > 450 Then
                        _c1pdf.NewPage()
                        blnFirst = True
                        iRowHeigth = 0
                    End If

                    ' The company block and column headings repeat at the top of every page, not
                    ' just the first.
                    If blnFirst Then
                        '---Report Column Header
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        rect1 = New RectangleF(iX, iY, 1000, 25)
                        rect1.Y = iY + 100
                        rect1.X = iX + 40
                        _c1pdf.DrawString("Company ID: ", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 350
                        _c1pdf.DrawString("State ID: ", fontReportLabel, Brushes.Black, rect1, sf)

                        '---Report Column Data
                        rect1.Y = iY + 110 : rect1.X = iX + 40
                        _c1pdf.DrawString(htCompany.Item(0), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.X = iX + 350
                        _c1pdf.DrawString(qCurrentState, fontReportValue, Brushes.Black, rect1, sf)

                        rect1.X = iX + 40
                        rect1.Y = iY + 120
                        _c1pdf.DrawString(htCompany.Item(1), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 130
                        _c1pdf.DrawString(htCompany.Item(2), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 140
                        _c1pdf.DrawString(htCompany.Item(3), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 150
                        _c1pdf.DrawString(htCompany.Item(4), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 160
                        _c1pdf.DrawString(htCompany.Item(5) + ", " + htCompany.Item(6) + " " + htCompany.Item(7), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 170
                        _c1pdf.DrawString(htCompany.Item(8), fontReportValue, Brushes.Black, rect1, sf)

                        rect1.Y = iY + 180
                        rect1.X = iX + 350
                        ' This is the total for the whole query, not the number on this page.
                        ' Count runs the query against the database again each time it is
                        ' evaluated.
                        _c1pdf.DrawString("No. Employees Hired: " & qPrint.Count.ToString(), fontReportLabel, Brushes.Black, rect1, sf)

                        rect1.Y = iY + 200
                        rect1.X = iX + 40
                        _c1pdf.DrawString("Name", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 250
                        _c1pdf.DrawString("SSN", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 400
                        _c1pdf.DrawString("Date Hired", fontReportLabel, Brushes.Black, rect1, sf)
                        If blnPrintDateOfBirth Then
                            rect1.X = iX + 500
                            _c1pdf.DrawString("Date Of Birth", fontReportLabel, Brushes.Black, rect1, sf)
                        End If
                        blnFirst = False
                    End If

                    rect1.Y = iY + 215 + iRowHeigth : rect1.X = iX + 40
                    _c1pdf.DrawString(ee.FName & " " & ee.MInitial & " " & ee.LName, fontReportValue, Brushes.Black, rect1, sf)
                    rect1.X = iX + 250
                    ' SSN is stored encrypted and is written to the PDF decrypted with g_MSGText.
                    _c1pdf.DrawString(cls.StringDecrypt(ee.SSN, g_MSGText), fontReportValue, Brushes.Black, rect1, sf)
                    rect1.X = iX + 400
                    _c1pdf.DrawString(ee.DateHired, fontReportValue, Brushes.Black, rect1, sf)
                    If blnPrintDateOfBirth Then
                        rect1.X = iX + 500
                        ' A missing birth date leaves that cell blank rather than failing.
                        If Not IsNothing(ee.DateOfBirth) Then
                            _c1pdf.DrawString(ee.DateOfBirth, fontReportValue, Brushes.Black, rect1, sf)
                        End If
                    End If

                    rect1.Y = iY + 225 + iRowHeigth : rect1.X = iX + 40
                    ' Appending "" turns a Nothing Address2 into an empty string, so Len can test
                    ' it.
                    If Len(ee.Main_AddressInfo.Address2 & "") > 0 Then
                        _c1pdf.DrawString(ee.Main_AddressInfo.Address1 & ", " & ee.Main_AddressInfo.Address2, fontReportValue, Brushes.Black, rect1, sf)
                    Else
                        _c1pdf.DrawString(ee.Main_AddressInfo.Address1 & "", fontReportValue, Brushes.Black, rect1, sf)
                    End If

                    rect1.Y = iY + 235 + iRowHeigth : rect1.X = iX + 40
                    ' When City is Nothing, the whole city/state/zip line is left blank.
                    If Not IsNothing(ee.Main_AddressInfo.City) Then
                        _c1pdf.DrawString(ee.Main_AddressInfo.City & " " & ee.Main_AddressInfo.State & " " & ee.Main_AddressInfo.Zip, fontReportValue, Brushes.Black, rect1, sf)
                    End If

                    iRowHeigth += 40

                Next
            End If

            ' This is drawn on whichever page is current, which is the last page created.
            rect1.Y = iY + 720 : rect1.X = iX + 40
            _c1pdf.DrawString("******* END OF REPORT *******", fontReportValue, Brushes.Black, rect1, sf)

            ' Headers, titles and footers are drawn only after every row has been laid out,
            ' because "Page X of Y" needs the final page count. Each helper walks all pages by
            ' setting CurrentPage.
            AddHeaders(_c1pdf)
            AddReportTitle(_c1pdf, strTitle)
            AddReportSubTitle(_c1pdf, strSubTitle)
            AddFooters(_c1pdf)
            'Save the  document       
            Dim path As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            strFileName = path & "ELVABEX_Current_State_NEW_Employees_Report.pdf"
            _c1pdf.Save(strFileName)
            System.Diagnostics.Process.Start(strFileName)

        Catch ex As Exception
            ' Any failure before Save means no file is written or opened.
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


End Module
