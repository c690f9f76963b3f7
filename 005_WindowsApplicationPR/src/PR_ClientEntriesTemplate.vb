' Loads every employee from the database into a grid, sorted by last then first name, with blank
' columns for rate and hours. The user can edit only the pay-method column, and OK writes the grid
' to ClientEntries.XML on the desktop. Load fills the grid through EmployeeRetrieveInfomation,
' which also turns on owner drawing so that the fixed first column shows row numbers. SaveToFile
' writes the grid rows one object at a time to a binary file.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports system.Threading.Thread
Friend Class PR_ClientEntriesTemplate
    Private Sub PR_ClientEntriesTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Casts the global style value to the ribbon's VisualStyle type.
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
EmployeeRetrieveInfomation()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim strDestopFolder, strFileData As String
        strDestopFolder = My.Computer.FileSystem.SpecialDirectories.Desktop
        strFileData = strDestopFolder & "\ClientEntries.XML"
        ' Writes only when at least one data row exists below the fixed header rows; otherwise the
        ' click does nothing and the form stays open.
        If C1FlexGrid1.Rows.Count > C1FlexGrid1.Rows.Fixed Then
            C1FlexGrid1.WriteXml(strFileData)
            MsgBox("File Created Successfully", MsgBoxStyle.Information)
            Me.Close()

        End If
    End Sub

    Private Sub C1FlexGrid1_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        'sets the row number in very first fixed column
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then
            ' Row numbers start at 1; with one fixed row, grid row 5 shows "5".
            Dim nr As Int32 = e.Row - C1FlexGrid1.Rows.Fixed + 1
            e.Text = nr.ToString()
        End If

    End Sub
    Private Sub SaveToFile(ByVal datFile As String)
		' One instance is reused for every row, and each Serialize call writes its current values,
		' so the file holds one record per row in grid order. The amount or rate is always written
		' as 0, and column 5 is never read.
		Dim x As New Class_ClientEntries
		Dim bFormatter As New BinaryFormatter

		' FileMode.Create replaces any existing file.
		Dim stream As System.IO.FileStream = New System.IO.FileStream(datFile, FileMode.Create)
		bFormatter = New BinaryFormatter
		Try
		' Column indices 1–11 follow the member order of the query's anonymous type; column 0 is
		' the row-number column.
		For i As Int32 = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
            x.EmployeeID = C1FlexGrid1.Item(i, 1)
            x.EmployeeCode = C1FlexGrid1.Item(i, 2)
            x.EmployeeName = C1FlexGrid1.Item(i, 3)
            x.EmployeePayMethod = C1FlexGrid1.Item(i, 4)
            x.EmployeeAmountOrRate = 0
            x.EmployeeRegHrs = C1FlexGrid1.Item(i, 6)
            x.EmployeeOTHrs = C1FlexGrid1.Item(i, 7)
            x.EmployeeDTHrs = C1FlexGrid1.Item(i, 8)
            x.EmployeeVacRegHrs = C1FlexGrid1.Item(i, 9)
            x.EmployeeSickRegHrs = C1FlexGrid1.Item(i, 10)
            x.EmployeeHolidayRegHrs = C1FlexGrid1.Item(i, 11)
            bFormatter.Serialize(stream, x)
        Next
		Finally
		stream.Close()
		End Try
    End Sub
    Private Sub EmployeeRetrieveInfomation()
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim dbx As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because the rows are only read for display.
            dbx.ObjectTrackingEnabled = False
            Dim mySingleEmployee = From EmpA In dbx.PR_EmployeeInfo
                                   Order By EmpA.LName, EmpA.FName
                                   Select New With {EmpA.Id, EmpA.EmpID, .EmployeeName = EmpA.LName & ", " & EmpA.FName, .Hourly = True, .Rate = "", .Hrs = "", .OT = "", .DT = "", .Vac = "", .Sick = "", .Holiday = ""}

            ' ToList runs the query once; the grid then binds to an in-memory list.
            Me.C1FlexGrid1.DataSource = mySingleEmployee.ToList
            C1FlexGrid1.Cols(1).Caption = "Employee SS#"
            ' Column 1 holds the record Id and is hidden.
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Employee Code"
            C1FlexGrid1.Cols(3).Caption = "Employee Name"
            C1FlexGrid1.Cols(4).Caption = "Pay Method"
            C1FlexGrid1.Cols(5).Caption = "Amount Or Rate"
            C1FlexGrid1.Cols(6).Caption = "Reg. Hrs"
            C1FlexGrid1.Cols(7).Caption = "OT Hrs"
            C1FlexGrid1.Cols(8).Caption = "DT Hrs"
            C1FlexGrid1.Cols(9).Caption = "Vac. Hrs"
            C1FlexGrid1.Cols(10).Caption = "Sick Hrs"
            C1FlexGrid1.Cols(11).Caption = "Holiday Hrs"

            C1FlexGrid1.AutoSizeCols()
            ' Owner drawing must be on for OwnerDrawCell to supply the row numbers.
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
            ' On any failure the message is shown and the grid is left unfilled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        ' Only column 4, the pay method, can be edited; edits in every other column are cancelled.
        Select Case e.Col
            Case 4
            Case Else
                e.Cancel = True
        End Select


    End Sub

End Class
