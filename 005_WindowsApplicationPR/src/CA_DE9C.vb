' Builds a per-employee state wage listing for one quarter, plus header fields, on a ribbon form,
' and shows it in a C1FlexGrid. RetrieveInfomation first fills the period dates and three monthly
' employee counts. It then loads five in-memory lists with LINQ queries against a read-only
' database context. Each employee is matched against those lists in memory to total SUI wages, SWT
' wages and state withholding. The grid rows, the invalid-SSN warning and the total text boxes all
' come from that one pass, and the state code m_txtState and the ComboBox1 selection steer every
' filter.
Imports C1.Win.C1FlexGrid

Partial Friend Class CA_DE9C
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "RetrieveInfomation"
    Private Sub RetrieveInfomation()
        Dim e_State As String = g_strState
        Dim l_decTotalPayToDate As Decimal = 0
        Dim l_decTotalPayToDate1 As Decimal = 0
        Dim l_decTotalPayToDate2 As Decimal = 0
        Dim rc, td, add As Object
        Dim beginingOfPeriod, endOfPeriod, l_dtDueDate, l_dtDelinquentDate As DateTime
        Dim l_dtFrom, l_dtTo As DateTime
        Dim l_intPayPeriodType As Integer
        Dim context As MyDatabaseContext
        Dim p_EmployeeList As Object
        Dim p_PayType As Object
        Dim p_Tax As Object
        Dim l_blnInvalidSSN As Boolean
        Dim l_decSUIWages, l_decSWTWages, l_decDeduction As Decimal
        Dim l_strFName, l_strLName, l_strMInitial, l_strSSN As String

        ' Dropping user data and setting the row count to 1 keeps only the first grid row, so each
        ' employee row appended later lands at index 1 or above and Rows.Count - 1 always points
        ' at the newest row.
        C1FlexGrid1.Clear(ClearFlags.UserData)
        C1FlexGrid1.Rows.Count = 1
        beginingOfPeriod = GetDateForReport(TelmeTec._QuarterFirstDay)
        endOfPeriod = GetDateForReport(TelmeTec._QuarterLastDay)
        ' Moves the inclusive upper bound of the period from the start of the last day to 23:59 on
        ' that day, so checks dated later that day still pass the <= endOfPeriod filters below.
        endOfPeriod = endOfPeriod.AddHours(23)
        endOfPeriod = endOfPeriod.AddMinutes(59)
        l_dtDueDate = GetDateForReport(TelmeTec._QuarterDueDay)
        l_dtDelinquentDate = GetDateForReport(TelmeTec._QuarterDelinquentDay)
        ' For a four-digit year this keeps only the last two digits.
        TextBox5.Text = g_Year.ToString.Substring(2)
        TextBox4.Text = g_Quarter.ToString
        TextBox25.Text = Format(endOfPeriod, "")
        TextBox26.Text = Format(l_dtDueDate, "")
        TextBox30.Text = Format(l_dtDelinquentDate, "")

        ' ComboBox1 indexes 1, 2 and 3 map to 4, 1 and 5, and any other index, including none
        ' selected, gives 0. The same mapping picks the EmployeeClass filter in the employee loop
        ' below.
        l_intPayPeriodType = 0
        Select Case ComboBox1.SelectedIndex
            Case 1
                l_intPayPeriodType = 4
            Case 2
                l_intPayPeriodType = 1
            Case 3
                l_intPayPeriodType = 5
        End Select

        l_dtFrom = beginingOfPeriod
        ' Splits the quarter into three monthly windows. If the period starts on day 1 of month 4,
        ' the first window ends on the last day of month 4, the second covers month 5, and the
        ' third runs from the first of month 6 to endOfPeriod. Month + 2 must stay at most 12, or
        ' the DateTime constructor throws outside the Try block.
        l_dtTo = New DateTime(beginingOfPeriod.Year, beginingOfPeriod.Month + 1, 1).AddDays(-1)
        TextBox7.Text = GetNumberOfEmployeesSubjecttoSUIForState(l_dtFrom, l_dtTo, m_txtState, l_intPayPeriodType)
        l_dtTo = New DateTime(beginingOfPeriod.Year, beginingOfPeriod.Month + 2, 1).AddDays(-1)
        l_dtFrom = New DateTime(beginingOfPeriod.Year, beginingOfPeriod.Month + 1, 1)
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSUIForState(l_dtFrom, l_dtTo, m_txtState, l_intPayPeriodType)
        l_dtFrom = New DateTime(beginingOfPeriod.Year, beginingOfPeriod.Month + 2, 1)
        l_dtTo = endOfPeriod
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(l_dtFrom, l_dtTo, m_txtState, l_intPayPeriodType)

        context = New MyDatabaseContext(g_strConnectionString)
        ' Change tracking is turned off because this method only reads from the context.
        context.ObjectTrackingEnabled = False
        p_EmployeeList = Nothing
        p_PayType = Nothing
        l_blnInvalidSSN = False

        '// GET PAYROLL TAX Information
        Try
            Dim l_IDEmp As Long

            ' Candidate employees are those flagged for SUI or SWT and not of the 1099 type. The
            ' list is held in memory and filtered per employee in the loop.
            Dim p_EmployeeInfo = (From e In context.PR_EmployeeInfo
                                  Where (e.SUI Or e.SWT) AndAlso e.EmpType <> PR_EmployeeType._1099
                                  Select id = e.Id, EmployeeClass = e.Class, EmployeeFName = e.FName, EmployeeLName = e.LName,
                                         EmployeeMInitial = e.MInitial, Temp = e.SSN, EmployeeSUI = e.SUI, EmployeeSWT = e.SWT).ToList()

            ' Pay lines (PayType true) on type-2 checks in the period whose SUI code or
            ' other-state code is the selected state. The join adds the pay type's own SUI and SWT
            ' flags, which decide later whether each amount counts.
            Dim p_PayInfo = (From p In context.PR_PayInformation
                             Join pt In context.PR_PayType On p.IdDescription Equals pt.IdDescription
                             Where CDate(p.Main_CheckRegister.CheckDate) >= beginingOfPeriod And CDate(p.Main_CheckRegister.CheckDate) <= endOfPeriod AndAlso
                                   p.Main_CheckRegister.CheckType.Equals(2) And (p.SUICode = m_txtState Or p.StateOtherCode = m_txtState) And
                                   p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                             Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, p.StateCode,
                                    pt.SUI, pt.SWT, p.PayType, p.TaxMethod, p.TotalAmount).ToList()

            ' These rows mirror p_PayInfo, but for non-pay lines (PayType False) joined to pre-tax
            ' deductions. The same projected fields let the two lists be concatenated.
            Dim p_PreTAX = (From p In context.PR_PayInformation
                            Join pt In context.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                            Where CDate(p.Main_CheckRegister.CheckDate) >= beginingOfPeriod And CDate(p.Main_CheckRegister.CheckDate) <= endOfPeriod AndAlso
                                  p.Main_CheckRegister.CheckType.Equals(2) And (p.SUICode = m_txtState Or p.StateOtherCode = m_txtState) And
                                  p.PayType = False And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Select empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, p.StateCode,
                                   pt.SUI, pt.SWT, p.PayType, p.TaxMethod, p.TotalAmount).ToList()

            ' One entry per type-2 check in the period, holding the sum of that check's state
            ' withholding deductions for the selected state. An employee with several checks
            ' therefore gets several entries, and they are added together later.
            Dim p_Deduction = (From c In context.Main_CheckRegister
                               Where CDate(c.CheckDate) >= beginingOfPeriod And CDate(c.CheckDate) <= endOfPeriod AndAlso
                                     c.CheckType.Equals(2) AndAlso c.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                               Select empID = c.IdEmployee,
                                      Amount = (From d In context.PR_DeductionInformation
                                                Where d.StateCode = m_txtState AndAlso d.IdDescription = PR_DeductionDefault._StateWT AndAlso d.PostID.Equals(c.Id)
                                                Select d.Amount).Sum()).ToList()

            ' The distinct employee ids with checks in the period drive the outer loop. Each id is
            ' nullable, hence the .Value below.
            Dim p_Employee = (From c In context.Main_CheckRegister
                              Where CDate(c.CheckDate) >= beginingOfPeriod And CDate(c.CheckDate) <= endOfPeriod AndAlso
                                    c.CheckType.Equals(2) And c.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                              Select c.IdEmployee Distinct).ToList()

            l_decSUIWages = 0
            l_decSWTWages = 0
            l_decDeduction = 0
            l_strFName = String.Empty
            l_strLName = String.Empty
            l_strMInitial = String.Empty
            l_strSSN = String.Empty

            ' Inside this loop, rc, td, add and p_Tax are Object, so member access such as Count
            ' and Item(rc).EmployeeSUI is resolved late at run time.
            For i As Integer = 0 To p_Employee.Count - 1
                l_IDEmp = p_Employee(i).Value
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        ' An id that fails the class filter yields an empty list, which skips that
                        ' employee entirely.
                        p_EmployeeList = p_EmployeeInfo.Where(Function(emp) emp.id = l_IDEmp).Where(Function(emp) emp.EmployeeClass = 4).ToList()
                    Case 2
                        p_EmployeeList = p_EmployeeInfo.Where(Function(emp) emp.id = l_IDEmp).Where(Function(emp) emp.EmployeeClass = 1).ToList()
                    Case 3
                        p_EmployeeList = p_EmployeeInfo.Where(Function(emp) emp.id = l_IDEmp).Where(Function(emp) emp.EmployeeClass = 5).ToList()
                    Case Else
                        p_EmployeeList = p_EmployeeInfo.Where(Function(emp) emp.id = l_IDEmp).Where(Function(emp) emp.EmployeeClass IsNot Nothing).ToList()
                End Select

                For rc = 0 To p_EmployeeList.Count - 1
                    l_strFName = p_EmployeeList.Item(rc).EmployeeFName
                    l_strLName = p_EmployeeList.Item(rc).EmployeeLName
                    l_strMInitial = p_EmployeeList.Item(rc).EmployeeMInitial
                    l_strSSN = p_EmployeeList.Item(rc).Temp
                    ' The accumulators are reset for every matched employee record, so totals
                    ' never carry over between rows.
                    l_decSUIWages = 0
                    l_decSWTWages = 0
                    l_decDeduction = 0
                    Dim l_lngEmployeeID As Long = p_Employee(i).Value
                    Dim l_SecMngr As New WELSANOR.MainSecurityManager

                    If p_PreTAX.Count = 0 Then
                        p_Tax = p_PayInfo.Where(Function(s) s.empID = l_lngEmployeeID).ToList()
                    Else
                        ' Both queries project the same field names and types, so Concat can
                        ' combine them. The second Where is needed because p_PreTAX holds every
                        ' employee's rows.
                        p_Tax = p_PayInfo.Where(Function(s) s.empID = l_lngEmployeeID).Concat(p_PreTAX).OrderBy(Function(s) s.CheckDate).Where(Function(s) s.empID = l_lngEmployeeID).ToList()
                    End If

                    For td = 0 To p_Tax.Count - 1
                        ' A line counts only when its SUI or state code is the selected state. SUI
                        ' wages further need the SUICode match, and SWT wages the StateCode match.
                        If p_Tax.Item(td).SUICode = m_txtState Or p_Tax.Item(td).StateCode = m_txtState Then
                            If p_Tax.Item(td).PayType Then
                                If p_Tax.Item(td).SUICode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSUI AndAlso p_Tax.Item(td).SUI Then
                                    l_decSUIWages += p_Tax.Item(td).TotalAmount
                                End If
                                If p_Tax.Item(td).StateCode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSWT AndAlso p_Tax.Item(td).SWT Then
                                    l_decSWTWages += p_Tax.Item(td).TotalAmount
                                End If
                            Else
                                ' For pre-tax lines with TaxMethod 2 the deduction's flag is
                                ' inverted: an amount is added when its SUI or SWT flag is false.
                                ' For example, a 100.00 line with SUI false, SUICode matching and
                                ' the employee's SUI flag set adds 100.00 to SUI wages. Other
                                ' methods add an amount only when the flag is true, as for pay
                                ' lines.
                                If p_Tax.Item(td).TaxMethod = 2 Then
                                    If p_Tax.Item(td).SUICode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSUI AndAlso Not p_Tax.Item(td).SUI Then
                                        l_decSUIWages += p_Tax.Item(td).TotalAmount
                                    End If
                                    If p_Tax.Item(td).StateCode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSWT AndAlso Not p_Tax.Item(td).SWT Then
                                        l_decSWTWages += p_Tax.Item(td).TotalAmount
                                    End If
                                Else
                                    If p_Tax.Item(td).SUICode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSUI AndAlso p_Tax.Item(td).SUI Then
                                        l_decSUIWages += p_Tax.Item(td).TotalAmount
                                    End If
                                    If p_Tax.Item(td).StateCode = m_txtState AndAlso p_EmployeeList.Item(rc).EmployeeSWT AndAlso p_Tax.Item(td).SWT Then
                                        l_decSWTWages += p_Tax.Item(td).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next td

                    ' p_Tax is reused here to hold this employee's per-check withholding sums.
                    p_Tax = p_Deduction.Where(Function(s) s.empID = l_lngEmployeeID).ToList()
                    For add = 0 To p_Tax.Count - 1
                        l_decDeduction += p_Tax.Item(add).Amount
                    Next add

                    ' Employees whose three totals are all zero or below get no grid row and add
                    ' nothing to the form totals.
                    If l_decSUIWages > 0 Or l_decSWTWages > 0 Or l_decDeduction > 0 Then
                        C1FlexGrid1.Rows.Add()
                        If l_strSSN.Length > 0 Then
                            ' The stored SSN is decrypted before display. A decrypted value
                            ' shorter than 9 characters sets the flag for a single warning after
                            ' the loop, while a blank stored SSN leaves column 1 empty without
                            ' raising it.
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1) = l_SecMngr.StringDecrypt(l_strSSN, g_MSGText)
                            If C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1).ToString.Length < 9 Then
                                l_blnInvalidSSN = True
                            End If
                        End If
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 2) = l_strFName
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 3) = l_strMInitial
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 4) = l_strLName
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 5) = l_decSUIWages
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 6) = l_decSWTWages
                        C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 7) = l_decDeduction
                        ' Each amount is rounded to 2 decimals by FormatNumber and converted back
                        ' to Decimal before it is added. The form totals therefore equal the sum
                        ' of the rounded row values rather than the raw sums.
                        l_decTotalPayToDate = l_decTotalPayToDate + FormatNumber(l_decSUIWages, 2)
                        l_decTotalPayToDate1 = l_decTotalPayToDate1 + FormatNumber(l_decSWTWages, 2)
                        l_decTotalPayToDate2 = l_decTotalPayToDate2 + FormatNumber(l_decDeduction, 2)
                    End If
                Next rc
            Next i
        Catch ex As Exception
            ' Any failure during the queries or the loop stops row building and shows the message.
            ' Rows already added stay in the grid.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This step runs even after an error. It sorts the rows added so far ascending by
            ' column 4, the last name, and then shows the invalid-SSN warning at most once.
            C1FlexGrid1.Cols(4).Sort = SortFlags.Ascending
            C1FlexGrid1.Sort(SortFlags.UseColSort, 4)
            If l_blnInvalidSSN Then AMEMessageBoxShow(21, "")
        End Try

        ' The totals are shown only after the Try block, so after an error they reflect only the
        ' rows added before the failure.
        TextBox1.Text = FormatNumber(l_decTotalPayToDate, 2)
        TextBox2.Text = FormatNumber(l_decTotalPayToDate1, 2)
        TextBox3.Text = FormatNumber(l_decTotalPayToDate2, 2)
        TextBox23.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub
#End Region

End Class
