' Lets the user choose a check-date range and builds a grid that the report document receives on
' OK. The grid has one row per distinct school-district add code and employee pair, with W-2
' wages, non-W-2 wages and state tax. Loading the form, or pressing Enter in the end-date box,
' calls RetrieveInfomation. That method first rewrites the add codes on checks in the range
' through UpdateDeductionInfomation, then queries and fills the grid. The report settings travel
' through the globals g_ReportIndex and g_strReportParameters, set just before the dialog opens.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid

Partial Friend Class OH_SchoolDistrictTaxReport

    Private Sub OH_SchoolDistrictTaxReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter

        ' A quarter of zero leaves both dates empty and the grid unloaded.
        If (strQuarter > 0) Then

            ' Start month is the quarter's first month: quarter 2 gives 3*2-2 = 4, so the range
            ' starts on April 1.
            Dim datfromday As Date = New DateTime(Val(strYear), 3 * Val(strQuarter) - 2, 1)
            Dim dattoDay As Date = New DateTime(datfromday.Year, datfromday.Month + 2, 1)
            ' First day of the quarter's last month, plus one month, minus one day: quarter 2
            ' gives June 30 and quarter 4 gives December 31; the month never passes 12.
            dattoDay = dattoDay.AddMonths(1).AddDays(-1)

            Me.c1DateEdit1.Value = datfromday
            Me.C1DateEdit2.Value = dattoDay
            RetrieveInfomation()
        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim strSelectedDate As String = String.Empty

            Dim docReport As New PR_ReportC1PrintDocument
            docReport.fgTemp1 = Me.C1FlexGrid1
            g_ReportIndex = 80

            ' Parameters are the start text, a comma, the end text and a trailing comma.
            strSelectedDate = c1DateEdit1.Text + "," + Me.C1DateEdit2.Text + ","
            g_strReportParameters = strSelectedDate

            If docReport.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If

        Catch ex As Exception
            MsgBox("LOAD REPORT ERROR:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub OH_SchoolDistrictTaxReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter on an unparsable start date clears the box instead of moving focus.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{tab}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' A valid range within one calendar year advances focus and reloads. A range
                ' crossing a year resets the end to the start without reloading. A start that is
                ' missing or after the end also resets the end, but advances and reloads.
                If IsDate(c1DateEdit1.Text) AndAlso Not (CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text)) Then
                    If DatePart(DateInterval.Year, CDate(c1DateEdit1.Text)) = DatePart(DateInterval.Year, CDate(C1DateEdit2.Text)) Then
                        SendKeys.Send("{tab}")
                        RetrieveInfomation()
                    Else
                        C1DateEdit2.Value = c1DateEdit1.Value
                    End If
                Else
                    C1DateEdit2.Value = c1DateEdit1.Value
                    SendKeys.Send("{tab}")
                    RetrieveInfomation()
                End If
            Else
                C1DateEdit2.Value = c1DateEdit1.Value
                SendKeys.Send("{tab}")
                RetrieveInfomation()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every employee once and then walks the checks dated in the range. Each check whose
    ''' employee Id matches exactly one employee gets that employee's AddCode1 passed to
    ''' UpdateAddCodeAfterEditCheck. Checks with no match or several matches are left as they are.
    ''' </summary>
    Private Sub UpdateDeductionInfomation(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        Dim dbContext As New MyDatabaseContext(g_strConnectionString)
        dbContext.ObjectTrackingEnabled = False

        Dim listEmployeeSrc As List(Of PR_EmployeeInfo) = (From e In dbContext.PR_EmployeeInfo
                                                           Select e).ToList
        dbContext.Dispose()

        Dim listEmployee As New List(Of PR_EmployeeInfo)

        Dim strSQL As String = "select * from Main_CheckRegister where Main_CheckRegister.CheckDate BETWEEN @FirstDay and @LastDay"

        Using cn As New SqlCeConnection(g_strConnectionString), _
                            cm As New SqlCeCommand(strSQL, cn)
            cm.Parameters.AddWithValue("@FirstDay", datFirstDay)
            cm.Parameters.AddWithValue("@LastDay", datLastDay)
            cn.Open()

            ' An exception while reading ends the loop without a message, so later checks keep
            ' their old code; the connection is still closed.
            Try
                Using reader As SqlCeDataReader = cm.ExecuteReader()
                    While reader.Read
                        Dim strCurAddCode As String = String.Empty
                        Dim strCheckID As String = reader("IdEmployee").ToString()
                        listEmployee = listEmployeeSrc.Where(Function(e) e.Id = strCheckID).ToList

                        If listEmployee.Count = 1 Then
                            strCurAddCode = listEmployee(0).AddCode1.ToString()
                            UpdateAddCodeAfterEditCheck(CType(reader("CheckID"), Long), strCurAddCode)
                        End If
                    End While
                End Using
            Catch ex As Exception
            Finally
                cn.Close()
            End Try
        End Using
    End Sub

    Private Sub RetrieveInfomation()
        Dim strReportCode As String = "OH"
        ' Both boxes must parse as dates, otherwise the grid is left as it was.
        If Not IsDate(c1DateEdit1.Text) OrElse Not IsDate(C1DateEdit2.Text) Then Exit Sub
        Dim datFirstQuarter As Date = DateTime.Parse(c1DateEdit1.Text)
        Dim datSecondQuarter As Date = DateTime.Parse(C1DateEdit2.Text)
        ' Add codes are refreshed before the query so the grid groups by each employee's current
        ' code.
        UpdateDeductionInfomation(datFirstQuarter, datSecondQuarter)

        C1FlexGrid1.Clear(ClearFlags.UserData)
        ' Removes all data rows and keeps only the header row.
        C1FlexGrid1.Rows.Count = 1

        Dim dbContext As New MyDatabaseContext(g_strConnectionString)
        dbContext.ObjectTrackingEnabled = False

        Dim dblW2Wages As Decimal = 0
        Dim dblNotW2Wages As Decimal = 0
        Dim dblStateTax As Decimal = 0

        Try
            ' Pulls deductions with state code "OH" on checks of type 2 in the range. The Distinct
            ' yields one row per add code, employee and name, and SchoolDistrictCode is the same
            ' value as AddCode.
            Dim query = From d In dbContext.PR_DeductionInformation
                                    Join c In dbContext.Main_CheckRegister On d.PostID Equals c.Id
                                    Where c.CheckDate >= datFirstQuarter And c.CheckDate <= datSecondQuarter AndAlso _
                                    c.CheckType.Equals(2) AndAlso d.StateCode = strReportCode
                                    Order By d.AddCode
                                    Select AddCode = d.AddCode, SchoolDistrictCode = d.AddCode, EmployeeID = c.IdEmployee, _
                                    EmployeeName = c.PR_EmployeeInfo.LName & " " & c.PR_EmployeeInfo.FName & " " & c.PR_EmployeeInfo.MInitial
                                    Distinct

            If query IsNot Nothing Then
                For Each result In query
                    If Not IsNothing(result.AddCode) Then
                        ' The totals are reset for each row. They are passed to the helper and
                        ' read back into columns 4 to 6 after it returns.
                        dblW2Wages = 0
                        dblNotW2Wages = 0
                        dblStateTax = 0

                        C1FlexGrid1.Rows.Add()
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1) = result.EmployeeID
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 2) = result.EmployeeName
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 3) = result.SchoolDistrictCode

                        GetSchoolDistrictSubjestWagesInformation(dbContext, datFirstQuarter, datSecondQuarter, strReportCode, CType(result.AddCode, Long), CType(result.EmployeeID, Long), dblW2Wages, dblNotW2Wages, dblStateTax)

                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 4) = dblW2Wages
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 5) = dblNotW2Wages
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 6) = dblStateTax
                    End If
                Next
            End If
        Catch ex As Exception
            ' On any failure the grid is cut back to its header, so a partial list is never kept
            ' for the report.
            C1FlexGrid1.Rows.Count = 1
            MsgBox("LOAD REPORT ERROR:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The context is disposed whether the fill succeeds or fails.
            dbContext.Dispose()
        End Try
    End Sub
End Class
