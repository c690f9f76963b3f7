' Fills the form with quarter dates, company and state identifiers, and a grid of per-employee
' rows with a tax total, then renders that on-screen data into a PDF. Load calls
' RetrieveInfomation to populate the text boxes and grid. PrintReport reads only those controls,
' so the PDF shows whatever is displayed at print time. Text boxes are drawn at their scaled form
' positions, and grid rows are laid out six per page, each page carrying its own total of column
' 6.
Imports System.IO
Imports C1.Win.C1FlexGrid
Partial Friend Class WA_5208B

#Region "Close"
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "FORM LOAD"
    Private Sub WA_5208B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
#End Region

#Region "RETRIEVE INFOMATION && DISPLAY"
    Private Sub RetrieveInfomation()
        'Retrieve Date
        Dim _DateFirst As Date = GetDateForReport(TelmeTec._QuarterFirstDay)
        Dim _DateEnd As Date = GetDateForReport(TelmeTec._QuarterLastDay)
        Dim _DateDel As Date = GetDateForReport(TelmeTec._QuarterDelinquentDay)

        TextBox1.Text = Format(_DateEnd, "dd MMMMMMMM, yyyy")
        TextBox6.Text = Format(_DateDel, "dd/MM/yyyy")

        'Retrieve Infomation
        Dim _Hashtable As New Hashtable
        RetrieveCompanyInfomation(_Hashtable)    'Retrieve Company Infomation

        ' Keys 0 and 1 are filled by RetrieveCompanyInfomation. Line breaks are stripped so each
        ' value prints on one line inside the 25-unit-high rectangle used by PrintReport.
        TextBox4.Text = _Hashtable(0).ToString.Replace(vbCrLf, "")
        TextBox2.Text = _Hashtable(1)

        'Retrieve State ID
        TextBox5.Text = GetStateID(g_strState, PR_StateIDType._SWTID).Replace(vbCrLf, "")
        TextBox3.Text = GetStateID(g_strState, PR_StateIDType._SUIID).Replace(vbCrLf, "")

        'Retrieve Employee Infomation
        Dim _TotalTaxAVG As Decimal = 0
        ' _TotalTaxAVG starts at zero, and whatever value the call leaves in it is shown in
        ' TextBox7.
        Retrieve5208B_Infomation(C1FlexGrid1, _DateFirst, _DateEnd, _TotalTaxAVG)
        ' Sorting ascending on column 2 fixes the print order, because PrintReport walks the rows
        ' from top to bottom.
        C1FlexGrid1.Cols(2).Sort = SortFlags.Ascending
        C1FlexGrid1.Sort(SortFlags.UseColSort, 2)

        TextBox7.Text = FormatNumber(_TotalTaxAVG, 2)
    End Sub
#End Region

#Region "PRINT"
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()

        Dim _Font As New Font("Verdana", 12)
        Dim _FontTXT As New Font("Verdana", 8)
        Dim _X As Single
        Dim _Y As Single

        'Xoa du lieu cu
        C1PictureBox1.Focus()
        ' Clearing removes pages from an earlier print, so repeated clicks do not pile content
        ' into one document.
        C1PdfDocument1.Clear()

        Dim _LinkURL As String = g_strDatabasePath + g_strMyCompanyID + "/DAILYREPORT/"
        Dim _SaveURL As String
        _SaveURL = _LinkURL + "NEWTEMP.pdf"

        Dim X As Integer = 0
        Dim Y As Integer = 0
        ' These factors map form positions to PDF positions. For example, a box at (100, 200) is
        ' drawn at (73, 143).
        _X = 0.73
        _Y = 0.715

        Dim _Rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()

        Try
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near

            ' The 1000-unit width keeps text from wrapping, and the centered LineAlignment centres
            ' it vertically within the 25-unit height.
            _Rec = New RectangleF(X, Y, (1000), (25))

            _Rec.X = X + (TextBox1.Location.X * _X)
            _Rec.Y = Y + (TextBox1.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox1.Text, _Font, Brushes.Black, _Rec, stringFormat)

            _Rec.X = X + (TextBox2.Location.X * _X)
            _Rec.Y = Y + (TextBox2.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox2.Text, _Font, Brushes.Black, _Rec, stringFormat)

            _Rec.X = X + (TextBox3.Location.X * _X)
            _Rec.Y = Y + (TextBox3.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox3.Text, _Font, Brushes.Black, _Rec, stringFormat)

            _Rec.X = X + (TextBox4.Location.X * _X)
            _Rec.Y = Y + (TextBox4.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox4.Text, _Font, Brushes.Black, _Rec, stringFormat)

            _Rec.X = X + (TextBox5.Location.X * _X)
            _Rec.Y = Y + (TextBox5.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox5.Text, _Font, Brushes.Black, _Rec, stringFormat)

            _Rec.X = X + (TextBox6.Location.X * _X)
            _Rec.Y = Y + (TextBox6.Location.Y * _Y)
            C1PdfDocument1.DrawString(TextBox6.Text, _Font, Brushes.Black, _Rec, stringFormat)

            Dim _Total As Decimal = 0
            Dim _Count As Integer = 0
            ' Row 0 is the grid header, so data starts at row 1. When a seventh row arrives, a new
            ' page starts and the running total resets, which makes each printed total per page.
            For i As Integer = 1 To C1FlexGrid1.Rows.Count - 1
                If _Count = 6 Then
                    C1PdfDocument1.NewPage()
                    _Count = 0
                    _Total = 0
                End If

                _Rec = New RectangleF(X, Y, (1000), (25))
                stringFormat.LineAlignment = StringAlignment.Center
                stringFormat.Alignment = StringAlignment.Near
                ' Each employee takes 80 units of height, with its first line at 220 and its
                ' second at 255 plus 80 per earlier row. For example, the third row (_Count 2)
                ' prints at 380 and 415.
                _Rec.Y = Y + _Count * 80 + 220
                _Rec.X = X + 40
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, _Font, Brushes.Black, _Rec, stringFormat)
                _Rec.X = X + 435
                ' Appending "" turns an empty cell into an empty string before dashes are removed.
                C1PdfDocument1.DrawString((C1FlexGrid1.Item(i, 1) & "").Replace("-", ""), _Font, Brushes.Black, _Rec, stringFormat)

                _Rec.Y = Y + _Count * 80 + 255
                _Rec.X = X + 40
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 3).ToString, _Font, Brushes.Black, _Rec, stringFormat)
                _Rec.X = X + 275
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString, _Font, Brushes.Black, _Rec, stringFormat)
                _Rec.X = X + 325
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 5).ToString, _Font, Brushes.Black, _Rec, stringFormat)

                ' The 125-wide rectangle with Far alignment right-aligns the amount so that its
                ' right edge sits at 575.
                _Rec = New RectangleF(X, Y, (125), (25))
                stringFormat.Alignment = StringAlignment.Far
                _Rec.Y = Y + _Count * 80 + 255
                _Rec.X = X + 450
                C1PdfDocument1.DrawString(UpdateStringField(C1FlexGrid1.Item(i, 6).ToString, AME_PrintFormatString._FormatTwo), _Font, Brushes.Black, _Rec, stringFormat)

                _Total += FormatNumber(C1FlexGrid1.Item(i, 6).ToString, 2)
                _Count = _Count + 1
                ' A full page gets its total here, since the next iteration starts a fresh page
                ' and resets _Total.
                If _Count = 6 Then
                    _Rec.Y = Y + 710
                    _Rec.X = X + 450
                    C1PdfDocument1.DrawString(UpdateStringField(Format(_Total, "###,###,##0.00").ToString, AME_PrintFormatString._FormatTwo), _Font, Brushes.Black, _Rec, stringFormat)
                End If
            Next

            ' This covers a partly filled last page, or an empty grid, where 0.00 is drawn. A last
            ' page holding exactly six rows was already totalled inside the loop.
            If _Count <> 6 Then
                _Rec.Y = Y + 710
                _Rec.X = X + 450
                C1PdfDocument1.DrawString(UpdateStringField(Format(_Total, "###,###,##0.00").ToString, AME_PrintFormatString._FormatTwo), _Font, Brushes.Black, _Rec, stringFormat)
            End If

            ' The folder is taken as everything before the last slash and created first, so the
            ' save has a folder to write into.
            IO.Directory.CreateDirectory(_SaveURL.Substring(0, _SaveURL.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(_SaveURL)
            StartAndWaitProcess(_SaveURL)

        Catch ex As Exception
            MsgBox("Looib truyen du lieu : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally runs after both success and error. It removes the temporary file once
            ' StartAndWaitProcess returns or the draw fails, and it disposes the fonts and format.
            If (System.IO.File.Exists(_SaveURL)) = True Then
                My.Computer.FileSystem.DeleteFile(_SaveURL)
            End If
            stringFormat.Dispose()
            _FontTXT.Dispose()
            _Font.Dispose()
        End Try

    End Sub

#End Region

End Class
