' Builds a quarterly state unemployment wage listing for the form's state: it clears the grid,
' loads qualifying employees, pay lines, pre-tax deduction lines and the distinct employees paid
' by checks of type 2 in the quarter, all excluding 1099 workers. For each paid employee it sums
' two amounts from that employee's lines, writes up to seven rows of decrypted identifier, name
' and both amounts, and counts every employee with a positive amount. Afterward it fills a page
' count and the two grid totals into text boxes. Any exception is shown in a message box.
Partial Class NV_NUCS_4072
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub AddEmployeeSUIInfo(ByVal datQuarterFirstDay As DateTime, ByVal datQuarterLastDay As Date)
        ' The state code is matched against each line's SUICode in the queries and again while
        ' summing.
        Dim strState As String = GetStateCode(g_strState)

        ' The grid is emptied of data and rows first, so repeated calls start fresh and the
        ' seven-row check later counts only rows added by this call.
        C1FlexGrid.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid.Rows.Count = 0

        Dim dbContext As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is off because the loaded records are only read, never saved back.
        dbContext.ObjectTrackingEnabled = False

        Dim rgEmployeeInfo As Object = Nothing

        Try
            Dim empID As Long

            ' Only employees flagged SUI are loaded, so a paid employee without the flag finds no
            ' match below and is skipped; Temp carries the encrypted SSN that is decrypted when
            ' written to the grid.
            Dim rgEmployeeInfos = (From p In dbContext.PR_EmployeeInfo
                                   Where p.SUI AndAlso p.EmpType <> PR_EmployeeType._1099
                                   Select New With {.id = p.Id, .EmployeeFName = p.FName, .EmployeeLName = p.LName, .EmployeeMInitial = p.MInitial, .Temp = p.SSN}).ToList

            Dim rgPayInformations = (From p In dbContext.PR_PayInformation
                                     Join pt In dbContext.PR_PayType On p.IdDescription Equals pt.IdDescription
                                     Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                         AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                         And p.SUICode = strState _
                                         And p.PayType _
                                         And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                     Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .PostID = p.PostID, .SUICode = p.SUICode,
                                                      .SUI = pt.SUI, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount,
                                                      .IdDescription = p.IdDescription, .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI}).ToList

            ' Pre-tax deduction lines match on either SUICode or StateOtherCode, but the summing
            ' loop keeps only lines whose SUICode equals the state.
            Dim rgPreTaxDeductions = (From p In dbContext.PR_PayInformation
                                      Join pt In dbContext.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                                      Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                          AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                          And (p.SUICode = strState Or p.StateOtherCode = strState) _
                                          And p.PayType = False _
                                          And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                      Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .PostID = p.PostID, .SUICode = p.SUICode,
                                                       .SUI = pt.SUI, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount,
                                                       .IdDescription = p.IdDescription, .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI}).ToList

            ' Distinct employee ids drive the outer loop, so each paid employee is processed once
            ' no matter how many checks they had.
            Dim rgCheckRegisters = (From p In dbContext.Main_CheckRegister
                                    Where p.CheckDate >= datQuarterFirstDay And p.CheckDate <= datQuarterLastDay _
                                        AndAlso p.CheckType.Equals(2) _
                                        And p.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                    Select p.IdEmployee Distinct).ToList

            Dim sngWages As Decimal = 0, sngTipsWage As Decimal = 0, sngTotalWage As Decimal = 0, sngTotalTipsWage As Decimal = 0
            Dim strUserName As String = String.Empty, strSUI As String = String.Empty

            Dim intEmployeeCount As Integer = 0

            Dim objSecurityManager As New WELSANOR.MainSecurityManager

            For intIndex As Integer = 0 To rgCheckRegisters.Count - 1
                empID = rgCheckRegisters(intIndex).Value

                rgEmployeeInfo = rgEmployeeInfos.Where(Function(p) p.id = empID).ToList

                ' Normally zero or one match per id, since the list is filtered by id.
                For intEmployee As Object = 0 To rgEmployeeInfo.Count - 1
                    Dim lngEmployeeID As Long
                    Dim rgEmployeePays As Object

                    strUserName = rgEmployeeInfo(intEmployee).EmployeeFName & " " & rgEmployeeInfo(intEmployee).EmployeeLName & " " & rgEmployeeInfo(intEmployee).EmployeeMInitial & ""

                    strSUI = rgEmployeeInfo(intEmployee).Temp & ""

                    sngWages = 0
                    sngTipsWage = 0

                    lngEmployeeID = rgCheckRegisters(intIndex).Value

                    ' Union is used only when deduction lines exist; otherwise the employee's pay
                    ' lines are used as they are.
                    If rgPreTaxDeductions.Count = 0 Then
                        rgEmployeePays = rgPayInformations.Where(Function(r) r.empID = lngEmployeeID).ToList
                    Else
                        ' The deduction list spans all employees, so the combined sequence is
                        ' filtered by employee again after the union and ordering by check date.
                        rgEmployeePays = rgPayInformations.Where(Function(r) r.empID = lngEmployeeID).Union(rgPreTaxDeductions).OrderBy(Function(r) r.CheckDate).Where(Function(r) r.empID = lngEmployeeID).ToList
                    End If

                    For intPay As Object = 0 To rgEmployeePays.Count - 1
                        ' Pay lines add to sngWages when IdDescription is above 4 and below 7, and
                        ' add to sngTipsWage when both the employee's and the pay type's SUI flags
                        ' are set. Deductions with TaxMethod 2 add to sngTipsWage when the
                        ' employee is flagged and the deduction's SUI flag is clear; other
                        ' deductions need both flags set.
                        If rgEmployeePays(intPay).SUICode = strState Then
                            If rgEmployeePays(intPay).PayType Then
                                If rgEmployeePays(intPay).IdDescription > 4 AndAlso rgEmployeePays(intPay).IdDescription < 7 Then
                                    sngWages += rgEmployeePays(intPay).TotalAmount
                                End If
                                If rgEmployeePays(intPay).SUICode = strState AndAlso rgEmployeePays(intPay).EmployeeSUI AndAlso rgEmployeePays(intPay).SUI Then
                                    sngTipsWage += rgEmployeePays(intPay).TotalAmount
                                End If
                            ElseIf rgEmployeePays(intPay).TaxMethod = 2 Then
                                If rgEmployeePays(intPay).SUICode = strState AndAlso rgEmployeePays(intPay).EmployeeSUI AndAlso Not rgEmployeePays(intPay).SUI Then
                                    sngTipsWage += rgEmployeePays(intPay).TotalAmount
                                End If
                            Else
                                If rgEmployeePays(intPay).SUICode = strState AndAlso rgEmployeePays(intPay).EmployeeSUI AndAlso rgEmployeePays(intPay).SUI Then
                                    sngTipsWage += rgEmployeePays(intPay).TotalAmount
                                End If
                            End If
                        End If
                    Next

                    ' Employees whose two sums are both zero or negative are neither counted nor
                    ' listed.
                    If sngTipsWage > 0 Or sngWages > 0 Then
                        intEmployeeCount += 1

                        ' At most 7 rows are written. The totals add only the rows written here,
                        ' while intEmployeeCount keeps counting every qualifying employee.
                        If C1FlexGrid.Rows.Count < 7 Then
                            C1FlexGrid.Rows.Add()
                            If strSUI.Length > 0 Then
                                ' An empty identifier leaves the column blank rather than being
                                ' decrypted.
                                C1FlexGrid(C1FlexGrid.Rows.Count - 1, 1) = objSecurityManager.StringDecrypt(strSUI, g_MSGText)
                            End If
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 2) = strUserName
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 3) = sngWages
                            C1FlexGrid(C1FlexGrid.Rows.Count - 1, 4) = sngTipsWage
                            sngTotalWage += sngWages
                            sngTotalTipsWage += sngTipsWage
                        End If
                    End If

                Next
            Next

            ' The first page holds 7 employees and each later page 20. For example, 27 employees
            ' gives (27-7) Mod 20 = 0, so 20/20+1 = 2 pages, while 28 gives 21 Mod 20 = 1, so
            ' Int(21/20)+2 = 3 pages.
            If intEmployeeCount > 7 Then
                TextBox26.Text = IIf((intEmployeeCount - 7) Mod 20 = 0, (intEmployeeCount - 7) / 20 + 1, Int((intEmployeeCount - 7) / 20) + 2)
            Else
                TextBox26.Text = "1"
            End If

            TextBox21.Text = FormatNumber(sngTotalWage, 2)
            TextBox22.Text = FormatNumber(sngTotalTipsWage, 2)
        Catch ex As Exception
            ' Errors end the method early, leaving any rows already written and the text boxes as
            ' they were.
            AMEMessageBoxShow(0, ex.Message)
        End Try

    End Sub

End Class
