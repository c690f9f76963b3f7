' Builds a month-by-month state withholding summary for the year and state picked in two combo
' boxes, then passes the filled grid to a report preview. Picking a state, or a year once a state
' is selected, runs RetrieveInfomation. It resets the grid to a header row plus twelve month rows,
' queries pay, pre-tax deduction and deduction records for non-1099 employees, and adds each
' amount into columns 2 to 4 of the row for that check's month. A grand-total row is then placed
' above the months. The OK button reads the grid as it stands into the report header text and
' shows the report dialog.
Option Explicit On
Imports System.Math
Imports C1.Win.C1FlexGrid
Partial Class PR_EmployerAnnualSWTReport
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Order matters here. Setting ComboBox1's index runs its handler, which skips loading while no
    ''' state is selected yet. Setting ComboBox2's index afterwards raises the state handler that
    ''' loads the grid, but only if the index actually changes.
    ''' </summary>
    Private Sub PR_EmployerAnnualSWTReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetYearList(ComboBox1)
        ComboBox1.SelectedIndex = 0
        GetCustomerStatesList(ComboBox2)
        ComboBox2.SelectedIndex = g_intDefaultIndexState_Setup
    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        Try
            Dim strHeader As String = String.Empty
            Dim rpt As New PR_ReportC1PrintDocument

            ' The report receives this form's grid itself, so it shows whatever RetrieveInfomation
            ' last wrote.
            rpt.fgTemp1 = Me.C1FlexGrid1
            ' Shared globals are set before the dialog opens, and the header string is stored in
            ' g_strReportParameters below.
            g_ReportIndex = 84
            strHeader = Me.ComboBox1.Text & " - " & Me.ComboBox2.Text
            ' Month rows make the count 13 or more once RetrieveInfomation has run. The "No data"
            ' text appears only when the grid still has just its header row. Row 1 holds the grand
            ' totals only when subtotals were added; otherwise it is January, whose empty cells
            ' read as empty text.
            If Me.C1FlexGrid1.Rows.Count > 2 Then
                strHeader = strHeader & " - Quarter: " & Me.C1FlexGrid1(1, 2) & " Due Date: " & Me.C1FlexGrid1(1, 3) & " " & Me.C1FlexGrid1(1, 4)
            Else
                strHeader = Me.ComboBox1.Text & " - " & Me.ComboBox2.Text & " - No data"
            End If
            g_strReportParameters = strHeader
            If rpt.ShowDialog() = DialogResult.OK Then
            End If
            ' The report is disposed once the dialog closes, whatever result it returned.
            rpt.Dispose()
        Catch ex As Exception
            MsgBox("Message: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Appends twelve rows after the existing ones. RetrieveInfomation first trims the grid to its
    ''' header, so row n is month n (row 3 is March). This lets the loops use a check's month
    ''' directly as the row index.
    ''' </summary>
    Private Sub UpdateTableAddMonth()
        For iMonth As Integer = 1 To 12
            Me.C1FlexGrid1.Rows.Add()
            Me.C1FlexGrid1(Me.C1FlexGrid1.Rows.Count - 1, 1) = MonthName(iMonth)
        Next
    End Sub
    Private Sub RetrieveInfomation()
        Dim yearConvert As String = Me.ComboBox1.Text
        Dim StateConvert As String = Me.ComboBox2.Text
        ' With the invariant culture the text reads as month/day/year, so year text Y gives
        ' January 1 and December 31 of Y.
        Dim iFromDate As Date = Date.Parse("01/01/" & yearConvert, System.Globalization.CultureInfo.InvariantCulture)
        Dim iToDate As Date = Date.Parse("12/31/" & yearConvert, System.Globalization.CultureInfo.InvariantCulture)
        Dim vPayInfo As Object = Nothing
        Dim tmpPayInfo As Object = Nothing
        ' Clearing the data and cutting the grid back to the header removes the previous months
        ' and total row, so reselecting does not pile up rows or sums.
        Me.C1FlexGrid1.Clear(ClearFlags.UserData)
        Me.C1FlexGrid1.Rows.Count = 1
        Dim iMonth As Integer = 0
        ' Any exception ends loading without a message, and the grid keeps whatever rows and sums
        ' were written before it.
        Try
            UpdateTableAddMonth()
            Dim idEmployee As Long = 0
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' Per-employee flags saying whether federal and state withholding apply to that
            ' employee.
            Dim ListEmp = (From e In db.PR_EmployeeInfo
                           Where e.EmpType <> PR_EmployeeType._1099
                           Select New With {.id = e.Id, .EmployeeFWT = e.FWT, .EmployeeSWT = e.SWT}).ToList
            ' Earnings lines (PayType true) joined to their pay type's FWT/SWT flags. They are
            ' limited to the year, check type 2, the selected state and non-1099 employees.
            Dim ListEmp1 = (From p In db.PR_PayInformation
                            Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription
                            Where CDate(p.Main_CheckRegister.CheckDate) >= iFromDate And CDate(p.Main_CheckRegister.CheckDate) <= iToDate AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                  And p.StateCode = StateConvert And p.PayType _
                                  And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate _
                                                                  , .PostID = p.PostID, .StateCode = p.StateCode, .FWT = pt.FWT, .SWT = pt.SWT _
                                                                  , .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount}).ToList

            ' Same filters for lines with PayType False, joined to pre-tax deduction definitions
            ' for their FWT/SWT flags.
            Dim ListEmp2 = (From p In db.PR_PayInformation
                            Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                            Where CDate(p.Main_CheckRegister.CheckDate) >= iFromDate And CDate(p.Main_CheckRegister.CheckDate) <= iToDate AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                  And p.StateCode = StateConvert And p.PayType = False _
                                  And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate _
                                                                  , .PostID = p.PostID, .StateCode = p.StateCode, .FWT = pt.FWT, .SWT = pt.SWT _
                                                                  , .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount}).ToList
            ' Deduction entries with description id 20 for the state. Their Amount feeds column 4.
            Dim ListPayInfo = (From d In db.PR_DeductionInformation
                               Where CDate(d.Main_CheckRegister.CheckDate) >= iFromDate And CDate(d.Main_CheckRegister.CheckDate) <= iToDate _
                                     And d.IdDescription.Equals(20) AndAlso d.Main_CheckRegister.CheckType.Equals(2) _
                                     And d.StateCode = StateConvert _
                                     And d.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                               Select New With {.empID = d.Main_CheckRegister.IdEmployee, .CheckDate = d.Main_CheckRegister.CheckDate _
                                                                             , .PostID = d.PostID _
                                                                             , .Amount = d.Amount}).ToList
            ' The employees to report come from the check register: distinct IDs whose SUI flag is
            ' set and whose SUICode equals the selected state. Pay lines for other employees are
            ' never visited.
            Dim ListEmpIDs As List(Of Long?) = (From c In db.Main_CheckRegister
                                                Where c.CheckDate >= iFromDate And c.CheckDate <= iToDate AndAlso c.CheckType.Equals(2) And c.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And c.PR_EmployeeInfo.SUI And c.PR_EmployeeInfo.SUICode = StateConvert
                                                Select EmpIdValue = c.IdEmployee).Distinct.ToList

            ' With no matching employees the grid keeps twelve empty months and gets no total row.
            If ListEmpIDs.Count > 0 Then
                For iEmp As Integer = 0 To ListEmpIDs.Count - 1
                    idEmployee = ListEmpIDs(iEmp).Value
                    vPayInfo = ListEmp.Where(Function(x) x.id.Equals(idEmployee)).ToList
                    ' Each matching employee-info row repeats the whole summation, including the
                    ' deduction loop below.
                    For k = 0 To vPayInfo.Count - 1
                        If ListEmp2.Count = 0 Then
                            tmpPayInfo = ListEmp1.Where(Function(x) x.empID.Equals(idEmployee)).ToList
                        Else
                            ' ListEmp2 holds every employee's rows, so the union is filtered by
                            ' employee again after sorting by check date.
                            tmpPayInfo = ListEmp1.Where(Function(x) x.empID.Equals(idEmployee)).Union(ListEmp2).OrderBy(Function(x) x.CheckDate).Where(Function(x) x.empID.Equals(idEmployee)).ToList
                        End If
                        For i = 0 To tmpPayInfo.Count - 1
                            If tmpPayInfo.Item(i).StateCode = StateConvert Then
                                ' For example, a check dated in March gives month 3 and adds into
                                ' row 3.
                                Dim datecheck As Date = Date.Parse(tmpPayInfo.Item(i).CheckDate)
                                iMonth = datecheck.Month
                                ' Earnings add to column 2 when both the employee and the pay type
                                ' carry FWT, and to column 3 when both carry SWT.
                                If tmpPayInfo.Item(i).PayType Then
                                    If vPayInfo.Item(k).EmployeeFWT AndAlso tmpPayInfo.Item(i).FWT Then
                                        ' A cell starts empty (Nothing), and the late-bound
                                        ' addition treats that as zero, so the first amount
                                        ' becomes the cell value.
                                        Me.C1FlexGrid1(iMonth, 2) += tmpPayInfo.Item(i).TotalAmount
                                    End If
                                    If tmpPayInfo.Item(i).StateCode = StateConvert AndAlso vPayInfo.Item(k).EmployeeSWT AndAlso tmpPayInfo.Item(i).SWT Then
                                        Me.C1FlexGrid1(iMonth, 3) += tmpPayInfo.Item(i).TotalAmount
                                    End If
                                Else
                                    ' For pre-tax deductions with TaxMethod 2, both columns take
                                    ' the amount when the deduction's flag is off. Otherwise
                                    ' column 2 needs the FWT flag on, while column 3 still needs
                                    ' SWT off. Take an employee under both taxes with a deduction
                                    ' flagged FWT but not SWT: under TaxMethod 1 it adds to both
                                    ' columns, under TaxMethod 2 only to column 3.
                                    If tmpPayInfo.Item(i).TaxMethod = 2 Then
                                        If vPayInfo.Item(k).EmployeeFWT AndAlso Not tmpPayInfo.Item(i).FWT Then
                                            Me.C1FlexGrid1(iMonth, 2) += tmpPayInfo.Item(i).TotalAmount
                                        End If
                                        If tmpPayInfo.Item(i).StateCode = StateConvert AndAlso vPayInfo.Item(k).EmployeeSWT AndAlso Not tmpPayInfo.Item(i).SWT Then
                                            Me.C1FlexGrid1(iMonth, 3) += tmpPayInfo.Item(i).TotalAmount
                                        End If
                                    Else
                                        If vPayInfo.Item(k).EmployeeFWT AndAlso tmpPayInfo.Item(i).FWT Then
                                            Me.C1FlexGrid1(iMonth, 2) += tmpPayInfo.Item(i).TotalAmount
                                        End If
                                        If tmpPayInfo.Item(i).StateCode = StateConvert AndAlso vPayInfo.Item(k).EmployeeSWT AndAlso Not tmpPayInfo.Item(i).SWT Then
                                            Me.C1FlexGrid1(iMonth, 3) += tmpPayInfo.Item(i).TotalAmount
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        'Find Deduction infor
                        tmpPayInfo = ListPayInfo.Where(Function(x) x.empID.Equals(idEmployee)).ToList
                        For j = 0 To tmpPayInfo.Count - 1
                            Dim datecheck As Date = Date.Parse(tmpPayInfo.Item(j).CheckDate)
                            iMonth = datecheck.Month
                            ' Deduction amounts go into column 4 of their check's month with no
                            ' flag checks.
                            Me.C1FlexGrid1(iMonth, 4) += tmpPayInfo.Item(j).Amount
                        Next
                    Next
                Next
                ' Old subtotals are cleared first. With AboveData, the grand-total row is inserted
                ' at row 1, above January, which is the row ActOk reads for its header.
                Me.C1FlexGrid1.Subtotal(AggregateEnum.Clear)
                Me.C1FlexGrid1.SubtotalPosition = SubtotalPositionEnum.AboveData
                ' A group column of -1 totals the whole grid, so each call sums one column (2, 3,
                ' then 4) over all twelve months.
                Me.C1FlexGrid1.Subtotal(AggregateEnum.Sum, 0, -1, 2, "Total Federal Income Wages")
                Me.C1FlexGrid1.Subtotal(AggregateEnum.Sum, 0, -1, 3, "Total FTW")
                Me.C1FlexGrid1.Subtotal(AggregateEnum.Sum, 0, -1, 4, "Notes")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Every state change reloads, since a state is now selected.
        RetrieveInfomation()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' A year change redraws the grid only when a state is selected.
        If Me.ComboBox2.SelectedIndex >= 0 Then
            RetrieveInfomation()
        End If
    End Sub

End Class
