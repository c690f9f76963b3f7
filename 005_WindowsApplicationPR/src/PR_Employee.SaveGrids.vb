' Saves an employee's payroll setup from this form's controls to the database through a data
' context whose inserts and deletes are queued and then written by SubmitChanges. The
' direct-deposit method replaces the employee's account rows with up to two accounts read from
' text boxes and check boxes, and encrypts the bank numbers before storing them. The three grid
' methods turn each data row of their FlexGrid that has a key in column 1 into a default record
' for pay types, pre-tax deductions or miscellaneous deductions. When blnUpdate is True, each grid
' method first calls a delete helper and then stamps ChangedDate instead of CreateDate. Every
' method opens its own context and catches its own exceptions, so a failure appears only as a
' message box and is not passed to the caller.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports StringResources.StringDecoder
Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Pay-type grid read by UpdateEmployeePayTypeInfo: column 1 is the pay ID, 2 the method text,
    ''' 3 the rate, 4 the regular hours and 5 the department.
    ''' </summary>
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Pre-tax grid read by UpdateEmployeePreTaxDeductionInfo: column 1 is the ID, 2 the amount and
    ''' 3 the type text.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Miscellaneous-deduction grid read by UpdateEmployeeMiscDeductionInfo: columns 1 to 5 hold
    ''' the type ID, amount, type text, balance and decrease-pay value.
    ''' </summary>
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid

#Region "Employee Database Update"
    ''' <summary>
    ''' Rebuilds the employee's direct-deposit rows; the caller gets no result or signal, because
    ''' errors end in a message box.
    ''' </summary>
    Private Sub UpdateDirectDepositTable(id As String)
        Try
            Dim dc As MyDatabaseContext
            Dim msm As New WELSANOR.MainSecurityManager
            Dim emp As PR_DirectDepositInfo
            ' Existing accounts are deleted in the same SubmitChanges as the new ones, so a failed
            ' insert keeps them; clearing both boxes of both accounts leaves no direct-deposit rows.
            dc = New MyDatabaseContext(g_strConnectionString)
            ' CLng throws for a non-numeric id, which drops straight to the Catch before anything
            ' is queued.
            dc.PR_DirectDepositInfo.DeleteAllOnSubmit(dc.PR_DirectDepositInfo.Where(Function(p) p.EmpID = CLng(id)))

            ' An account is saved only when both its routing and account boxes have text;
            ' otherwise that slot is skipped.
            If TextBox17.Text.Length > 0 And TextBox18.Text.Length > 0 Then
                emp = New PR_DirectDepositInfo With {
                .EmpID = id
                }
                ' Text containing the looked-up marker is stored as a percentage once the string
                ' from GetString(969224) is removed; for example, 10 with the marker becomes 10
                ' with PercentageDirectDeposit True.
                If TextBox19.Text.Contains(GetString(969218)) Then
                    emp.AmountOrPercentage = Val(Replace(TextBox19.Text, GetString(969224), ""))
                    emp.PercentageDirectDeposit = True
                Else
                    ' Val reads only the leading number, so "250.75abc" gives 250.75 and text with
                    ' no leading digits gives 0.
                    emp.AmountOrPercentage = Val(TextBox19.Text)
                    emp.PercentageDirectDeposit = False
                End If

                ' The routing and account numbers are stored only in encrypted form, with
                ' g_MSGText passed as the second argument.
                emp.ABANumber = msm.StringEncrypt(TextBox17.Text, g_MSGText)
                emp.AccountNumber = msm.StringEncrypt(TextBox18.Text, g_MSGText)
                emp.ActiveAccount = CheckBox23.Checked
                emp.Savings = CheckBox25.Checked
                emp.CreateDate = Now
                dc.PR_DirectDepositInfo.InsertOnSubmit(emp)
            End If

            ' The second account reads its routing number from TextBox24 and its account number
            ' from TextBox23.
            If TextBox23.Text.Length > 0 And TextBox24.Text.Length > 0 Then
                emp = New PR_DirectDepositInfo With {
                .EmpID = id
                }
                If TextBox22.Text.Contains(GetString(969230)) Then
                    emp.AmountOrPercentage = Val(Replace(TextBox22.Text, GetString(969236), ""))
                    emp.PercentageDirectDeposit = True
                Else
                    emp.AmountOrPercentage = Val(TextBox22.Text)
                    emp.PercentageDirectDeposit = False
                End If

                emp.ABANumber = msm.StringEncrypt(TextBox24.Text, g_MSGText)
                emp.AccountNumber = msm.StringEncrypt(TextBox23.Text, g_MSGText)
                emp.ActiveAccount = CheckBox26.Checked
                emp.Savings = CheckBox24.Checked
                emp.CreateDate = Now
                dc.PR_DirectDepositInfo.InsertOnSubmit(emp)
            End If
            ' One SubmitChanges runs the delete and both inserts in a single transaction.
            dc.SubmitChanges()
        Catch ex As Exception
            MsgBox(GetString(969242) + ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one PR_EmployeePayDefault per keyed grid row; pass blnUpdate True when saving over
    ''' existing defaults.
    ''' </summary>
    Private Sub UpdateEmployeePayTypeInfo(id As String, Optional blnUpdate As Boolean = False)
        Try
            Dim dc = New MyDatabaseContext(g_strConnectionString)
            Dim emp As PR_EmployeePayDefault
            If blnUpdate Then
                ' DeleteEmployeePayInfo does not receive dc, so its work is not part of this
                ' method's SubmitChanges.
                DeleteEmployeePayInfo(id)
            End If
            ' Row 0 is the grid's header row, so a count of 1 means there is nothing to save and
            ' SubmitChanges is not called.
            If C1FlexGrid4.Rows.Count > 1 Then
                For i = 1 To C1FlexGrid4.Rows.Count - 1
                    ' Len of an empty cell is 0, so rows with no pay ID are skipped.
                    If Len(C1FlexGrid4(i, 1)) <> 0 Then
                        emp = New PR_EmployeePayDefault With {
                .EmpID = id
                }
                        ' Int rounds down after Val, so a cell holding "3.7" stores PayID 3.
                        emp.PayID = Int(Val(C1FlexGrid4(i, 1)))
                        ' There is no Case Else, so method text matching none of the four strings
                        ' leaves PayMethod as the new object holds it.
                        Select Case C1FlexGrid4(i, 2)
                            Case GetString(969338)
                                emp.PayMethod = 0
                            Case GetString(969354)
                                emp.PayMethod = 1
                            Case GetString(969370)
                                emp.PayMethod = 2
                            Case GetString(969394)
                                emp.PayMethod = 3
                        End Select

                        emp.Rate = Val(C1FlexGrid4(i, 3))
                        If IsNothing(C1FlexGrid4(i, 4)) Then
                            emp.RegHours = 0
                        ElseIf C1FlexGrid4(i, 4) IsNot Nothing AndAlso C1FlexGrid4(i, 4).ToString.Length > 0 Then
                            ' Hours are stored in the form ConvertRateHoursToMinutes returns; an
                            ' empty or missing cell stores 0.
                            emp.RegHours = ConvertRateHoursToMinutes(C1FlexGrid4(i, 4).ToString)
                        Else
                            emp.RegHours = 0
                        End If

                        emp.OTHours = 0
                        emp.DTHours = 0

                        ' An empty department cell defaults to department 1.
                        If IsNothing(C1FlexGrid4(i, 5)) Then
                            emp.DeptID = 1
                        ElseIf C1FlexGrid4(i, 5).ToString.Length = 0 Then
                            emp.DeptID = 1
                        Else
                            emp.DeptID = Int(Val(C1FlexGrid4(i, 5)))
                        End If

                        If blnUpdate Then
                            emp.ChangedDate = Now
                        Else
                            emp.CreateDate = Now
                        End If

                        dc.PR_EmployeePayDefault.InsertOnSubmit(emp)
                    End If
                Next
                dc.SubmitChanges()
            End If
        Catch ex As Exception
            MsgBox(GetString(969416) + ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the pay-type save, applied to the pre-tax grid, with
    ''' DeleteEmployeePreTaxInfo used on update.
    ''' </summary>
    Private Sub UpdateEmployeePreTaxDeductionInfo(id As String, Optional blnUpdate As Boolean = False)
        Try
            Dim dc = New MyDatabaseContext(g_strConnectionString)
            Dim emp As PR_EmployeePreTaxDefault
            If blnUpdate Then
                DeleteEmployeePreTaxInfo(id)
            End If
            If C1FlexGrid1.Rows.Count > 1 Then
                For i = 1 To C1FlexGrid1.Rows.Count - 1
                    If Len(C1FlexGrid1(i, 1)) <> 0 Then
                        emp = New PR_EmployeePreTaxDefault With {
                                .EmpID = id
                            }
                        emp.PreTaxID = Int(Val(C1FlexGrid1(i, 1)))
                        ' Appending "" turns an empty cell into an empty string, so Val returns 0
                        ' instead of failing on Nothing.
                        emp.Amount = Val(C1FlexGrid1(i, 2) & "")
                        Select Case C1FlexGrid1(i, 3) & ""
                            Case GetString(969512)
                                emp.PreTaxType = 1
                            Case GetString(969534)
                                emp.PreTaxType = 2
                            Case GetString(969572)
                                emp.PreTaxType = 3
                            Case GetString(969614)
                                emp.PreTaxType = 4
                            ' Type text that matches none of the four strings, including an empty
                            ' cell, is stored as PreTaxType 0.
                            Case Else
                                emp.PreTaxType = 0
                        End Select


                        If blnUpdate Then
                            emp.ChangedDate = Now
                        Else
                            emp.CreateDate = Now
                        End If

                        dc.PR_EmployeePreTaxDefault.InsertOnSubmit(emp)
                    End If
                Next
                dc.SubmitChanges()
            End If

        Catch ex As Exception
            MsgBox(GetString(969664) + ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other grid saves, applied to the miscellaneous-deduction grid, with
    ''' DeleteEmployeeMiscInfo used on update.
    ''' </summary>
    Private Sub UpdateEmployeeMiscDeductionInfo(id As String, Optional blnUpdate As Boolean = False)
        Try
            Dim dc = New MyDatabaseContext(g_strConnectionString)
            Dim emp As PR_EmployeeMiscDefault
            If blnUpdate Then
                DeleteEmployeeMiscInfo(id)
            End If
            If C1FlexGrid2.Rows.Count > 1 Then
                For i = 1 To C1FlexGrid2.Rows.Count - 1
                    If Len(C1FlexGrid2(i, 1)) <> 0 Then
                        emp = New PR_EmployeeMiscDefault With {
                                .EmpID = id
                            }
                        emp.DedTypeID = Int(Val(C1FlexGrid2(i, 1)))
                        emp.Amount = Val(C1FlexGrid2(i, 2))
                        Select Case C1FlexGrid2(i, 3) & ""
                            Case GetString(969760)
                                emp.MiscType = 1
                            Case GetString(969782)
                                emp.MiscType = 2
                            Case GetString(969800)
                                emp.MiscType = 3
                            Case GetString(969838)
                                emp.MiscType = 4
                            Case GetString(969880)
                                emp.MiscType = 5
                            Case Else
                                ' Any type text outside the five recognised strings is stored as
                                ' MiscType 0.
                                emp.MiscType = 0
                        End Select

                        emp.Balance = Val(C1FlexGrid2(i, 4) & "")

                        ' The cell object is assigned as it is, relying on implicit conversion to
                        ' the DecreasePay property's type; a value that cannot convert throws and
                        ' aborts the whole batch.
                        emp.DecreasePay = C1FlexGrid2(i, 5)

                        If blnUpdate Then
                            emp.ChangedDate = Now
                        Else
                            emp.CreateDate = Now
                        End If
                        dc.PR_EmployeeMiscDefault.InsertOnSubmit(emp)
                    End If
                Next
                ' Rows are written together at this point, so an exception from any row means none
                ' of this method's inserts are submitted.
                dc.SubmitChanges()
            End If
        Catch ex As Exception
            MsgBox(GetString(969930) + ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub

#End Region

End Class
