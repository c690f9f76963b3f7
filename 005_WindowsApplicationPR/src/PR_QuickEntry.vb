' Shows one grid row per employee for the payroll date picked in DateTimePicker1, lets the user
' type a rate and hour amounts, and saves the grid to an XML file named from the database path,
' company ID and that date. When the form loads and whenever the date picker loses focus, the grid
' is reloaded from that date's file if it exists, otherwise rebuilt from the employee table with
' blank entry columns. Each edit to an hours column is converted by ValidatingHoursFormat and then
' checked against patternHours. Right-clicking the grid opens a Print menu that hands the grid and
' date to a report form.
Imports System.Data.SqlClient
Imports C1.C1Preview
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports System.Text.RegularExpressions

Class PR_QuickEntry
    ''' <summary>
    ''' Each alternative matches a bad shape: a leading or trailing dot or colon, two or more dots
    ''' or colons in a row, or any character other than a digit, dot or colon; a value passes only
    ''' when nothing matches.
    ''' </summary>
    Dim patternHours As String = "^[.]|[^0-9.:]|[:]{2,}|^[:]|[.]{2,}|[.]$|[:]$$"

    Private Sub PR_QuickEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PR_QuickEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetEmployeeInfoTemplate()
    End Sub

    Private Sub GetEmployeeInfoTemplate()
        Dim strTemp As String
        Dim strPayrollDate As String
        strPayrollDate = Format(DateTimePicker1.Value, "MMddyy")   '  "020812" 
        ' One file per company and payroll date, so picking a date again reopens what was saved
        ' for it.
        strTemp = g_strDatabasePath & g_strMyCompanyID & "_PR_QuickEntry" & strPayrollDate & ".xml"
        If (IO.File.Exists(strTemp) = True) Then
            Me.C1FlexGrid1.ReadXml(strTemp)
        Else
            RetrieveEmployeesInfomation()
        End If
    End Sub

    Private Sub RetrieveEmployeesInfomation()
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim db As MyDatabaseContext
        Try
            db = New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' Rows are sorted by last name, then first name; the entry columns start as empty
            ' strings and Hourly starts as True.
            Dim detailInfo = (From fm In db.PR_EmployeeInfo Order By fm.LName, fm.FName
                              Select New With {fm.Id, fm.EmpID, .EmployeeName = fm.LName & ", " & fm.FName, .Hourly = True,
                              .Rate = "", .Hrs = "", .OT = "", .DT = "", .Vac = "", .Sick = "", .Holiday = ""}).ToList

            Me.C1FlexGrid1.DataSource = detailInfo
            ' These indexes follow the order of the anonymous type's properties, starting at 1
            ' (Id, EmpID, EmployeeName, Hourly, Rate, then the hour columns); BeforeEdit,
            ' AfterEdit and KeyPress use the same numbers.
            Me.C1FlexGrid1.Cols(1).Caption = "Id"
            Me.C1FlexGrid1.Cols(1).Visible = False
            Me.C1FlexGrid1.Cols(3).Caption = "Employee"
            Me.C1FlexGrid1.Cols(4).Caption = "Hourly"
            Me.C1FlexGrid1.Cols(5).Caption = "Rate"
            Me.C1FlexGrid1.Cols(6).Caption = "Hours"
            Me.C1FlexGrid1.Cols(7).Caption = "OT"
            Me.C1FlexGrid1.Cols(8).Caption = "DT"
            Me.C1FlexGrid1.Cols(9).Caption = "Vac"
            Me.C1FlexGrid1.Cols(10).Caption = "Sick"
            Me.C1FlexGrid1.Cols(11).Caption = "Holiday"
            Me.C1FlexGrid1.AutoSizeCols()
            Me.C1FlexGrid1.DrawMode = DrawModeEnum.OwnerDraw
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ActSave_Click(sender As Object, e As EventArgs) Handles ActSave.Click
        SaveToFile()
    End Sub

    Private Sub SaveToFile()
        Dim strTemp As String
        Dim strPayrollDate As String
        strPayrollDate = Format(DateTimePicker1.Value, "MMddyy")    '"020812" 
        strTemp = g_strDatabasePath & g_strMyCompanyID & "_PR_QuickEntry" & strPayrollDate & ".xml"
        If C1FlexGrid1.Rows.Count > 0 Then
            C1FlexGrid1.WriteXml(strTemp)
            MsgBox("Save completed successfully. ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Select Case e.Col
            ' Id, EmpID and employee name are read-only.
            Case 1, 2, 3
                e.Cancel = True
        End Select
    End Sub

    Private Sub C1FlexGrid1_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.AfterEdit
        Select Case e.Col
            Case 5  ' Rate
                Dim strRate As String
                strRate = Me.C1FlexGrid1.Item(e.Row, e.Col).ToString.Trim & ""
                ' A numeric rate such as "12.5" becomes "12.50"; anything else is blanked.
                Me.C1FlexGrid1.Item(e.Row, e.Col) = If(IsNumeric(strRate), FormatNumber(strRate, 2), "")

            Case 6, 7, 8, 9, 10, 11 ' hours
                Dim strHoursTemp As String
                strHoursTemp = Me.C1FlexGrid1.Item(e.Row, e.Col).ToString.Trim & ""
                ' An empty cell skips conversion and stays empty.
                If strHoursTemp.Length > 0 Then
                    strHoursTemp = ValidatingHoursFormat(strHoursTemp)
                    If GettingValidHoursFormat(strHoursTemp) = True Then
                        Me.C1FlexGrid1.Item(e.Row, e.Col) = strHoursTemp
                    Else
                        strHoursTemp = ""
                    End If
                End If
                ' A value that fails the pattern check is stored as an empty string, not kept.
                Me.C1FlexGrid1.Item(e.Row, e.Col) = strHoursTemp

        End Select
    End Sub

    ''' <summary>
    ''' Decimal hours become hours:minutes, so "7.5" gives "7:30" and "8" gives "8:00"; if no branch
    ''' applies, the result is empty.
    ''' </summary>
    Private Function ValidatingHoursFormat(strTemp As String) As String
        Dim iCounter As Integer
        Dim strResult As String = ""
        Dim varHours As Decimal
        iCounter = InStr(strTemp, ".")
        If iCounter > 0 Then
            ' Rounding to two places comes first, so "7.999" becomes 8.00 and gives "8:00".
            varHours = FormatNumber(strTemp, 2)
            Dim whole As Int64 = Math.Truncate(varHours)
            Dim fraction As Single = CSng(varHours - whole)
            ' Minutes are truncated, not rounded: 7.33 leaves 0.33, times 60 is about 19.8, and
            ' that gives "7:19".
            strResult = whole.ToString & ":" & FormatTwoDigits(CInt(Int(fraction * 60)))
        Else
            iCounter = InStr(strTemp, ":")
            If iCounter = 0 Then
                strResult = strTemp & ":00"
            ElseIf GettingValidHoursFormat(strTemp) Then
                strResult = strTemp
            Else
                ' A trailing colon is completed, so "8:" becomes "8:00".
                If iCounter = strTemp.Length Then
                    strResult = strTemp & "00"
                ElseIf iCounter <> strTemp.Length - 2 Then
                    strResult = strTemp & ":00"
                End If
            End If
        End If
        Return strResult
    End Function

    Private Function GettingValidHoursFormat(ByRef value As String) As Boolean

        Return Not Regex.IsMatch(value, patternHours)
    End Function

    Private Function FormatTwoDigits(i As Integer) As String
        ' Pads minutes to two digits, so 5 becomes "05".
        If i < 10 Then
            Return "0" & i.ToString
        Else
            Return i.ToString()
        End If
    End Function


    Private Sub DateTimePicker1_Leave(sender As Object, e As EventArgs) Handles DateTimePicker1.Leave
        ' Reloading replaces the whole grid, so edits not yet saved for the previous date are
        ' dropped.
        GetEmployeeInfoTemplate()
    End Sub

    Private Sub DateTimePicker1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DateTimePicker1.KeyPress
        ' Enter (13) moves on only when the picker text parses as a date.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(DateTimePicker1.Text) Then
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub

    Private Sub C1FlexGrid1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles C1FlexGrid1.KeyPress
        Dim col As Integer = Me.C1FlexGrid1.Col
        Select Case col
            Case 5
                ' In the Rate column only digits, control keys such as Backspace, and the dot get
                ' through; other columns are not filtered here.
                If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub C1FlexGrid1_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDown
        ' Determine whether the button pressed is the right mouse button.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim CMenu As System.Windows.Forms.ContextMenuStrip = New ContextMenuStrip
            CMenu.Items.Add("Print") ' Add user option to menu
            CMenu.Show(Me.C1FlexGrid1, New Point(e.X, e.Y))
            AddHandler CMenu.Items(0).Click, AddressOf PrintReport_Line_Click
            ' Dispose is queued with BeginInvoke so the menu is not destroyed while its own Closed
            ' event is still running.
            AddHandler CMenu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf CMenu.Dispose))
        End If
    End Sub

    Private Sub PrintReport_Line_Click()
        Using frm As New PR_ReportC1PrintDocument
            ' The report form reads its input from these shared globals, so they are set before
            ' ShowDialog; the dialog result is not used.
            g_ReportIndex = 98
            frm.fgTemp1 = Me.C1FlexGrid1
            g_strReportParameters = DateTimePicker1.Value
            If frm.ShowDialog() = DialogResult.OK Then
            End If
        End Using
    End Sub

End Class
