' Shows a quarterly state withholding form for the globally selected state, year and quarter, and
' prints it through a temporary PDF. On load, the text boxes are filled from company details, the
' state ID, the quarter's last day and the quarter's state withholding total for all employees.
' Printing clears the PDF document, saves it under the company's Form folder, passes that file to
' StartAndWaitProcess, then deletes it.
Imports C1.C1Pdf

Friend Class MT_MW_1
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub MT_MW_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim dtStartDay As DateTime
        Dim dtEndDay As DateTime
        Dim strState As String
        Dim strYear, strQuarter As String

        strState = g_strState
        strYear = g_Year
        strQuarter = g_Quarter

        ' Quarter q starts in month 3q-2. For example, year 2024 and quarter 2 give April 1, dt1
        ' is June 1, and the end day is June 30. A quarter outside 1–4, or a non-numeric one,
        ' makes the DateTime constructor throw.
        dtStartDay = New DateTime(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        Dim dt1 As DateTime = New DateTime(dtStartDay.Year, dtStartDay.Month + 2, 1)
        Dim dt2 As DateTime = dt1
        dtEndDay = dt2.AddMonths(1).AddDays(-1)

        Dim _Hashtable As Hashtable
        _Hashtable = New Hashtable

        RetrieveCompanyInfomation(_Hashtable)
        TextBox7.Text = _Hashtable(0)
        TextBox1.Text = _Hashtable(1)
        TextBox3.Text = _Hashtable(3)
        ' Entries 5, 6 and 7 are joined on one line in the form "a, b c".
        TextBox4.Text = _Hashtable(5) & ", " & _Hashtable(6) & " " & _Hashtable(7)
        TextBox5.Text = _Hashtable(8)

        TextBox9.Text = GetStateID(g_strState, PR_StateIDType._SWTID)
        TextBox8.Text = Format(dtEndDay, "MM/dd/yyyy")

        Dim _decStateWT As Decimal = 0
        ' Uses the same range as the displayed end date, so the total covers exactly the quarter.
        _decStateWT = GetStateDeductionAmountExept1099ForAllEmployees(dtStartDay, dtEndDay, strState, PR_DeductionDefault._StateWT)

        TextBox6.Text = FormatNumber(_decStateWT, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fNormal As Font = New Font("Verdana", 12)
        Dim fTitle As Font = New Font("Verdana", 24, FontStyle.Bold)

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim _StrFile As String = g_strDatabasePath & g_strMyCompanyID & "\Form\"
        Dim _StrFileJ As String = _StrFile & "_TempPrint.pdf"

        Dim _X, _Y As Integer
        _X = 0
        _Y = 0

        Dim _FactorX As Single = 0.73
        Dim _FactorY As Single = 0.715

        Dim _rect As RectangleF
        _rect = C1PdfDocument1.PageRectangle
        Dim _sf As New StringFormat()

        Try
            ' The file must exist before its path is handed to StartAndWaitProcess.
            C1PdfDocument1.Save(_StrFileJ)
            Module_Main.StartAndWaitProcess(_StrFileJ)
        Catch exp As Exception
            MsgBox("Can't print out the report." & exp.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs even if saving or the process call threw. The existence check skips the delete
            ' when Save never created the file.
            If System.IO.File.Exists(_StrFileJ) Then
                My.Computer.FileSystem.DeleteFile(_StrFileJ)
            End If
            fNormal.Dispose()
            fTitle.Dispose()
            _sf.Dispose()
        End Try
    End Sub

End Class
