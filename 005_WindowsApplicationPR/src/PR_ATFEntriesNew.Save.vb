' Builds one wage check from the form's entry fields, queues it with payroll detail rows read from
' four grids, and commits them together. A new identity number is reserved first and used both as
' the check's Id and as PostID on every child row, and each child row is also linked to the check
' object. The C1FlexGrid2 deduction rows are read before the pay grids, because flags set there
' for codes 22 and 23 decide whether later pay rows get their local fields. Rows are only queued
' on one data context. Nothing reaches the database until SubmitChanges runs in the Finally block,
' and only after the Try block has reached its end.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command

Partial Friend Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Function SaveCheck() As Boolean
        ' Set to True only as the last step of the Try block. The Finally block checks it to
        ' decide whether to submit, so any exception leaves every queued row unsaved.
        Dim bFunctionResult As Boolean = False
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim idPrMainEntry As Long

        ' The identity is reserved before the Try block, so a failure while reading it skips the
        ' error message and the Finally block.
        idPrMainEntry = Module_Main.GetNextIdentityNumber(Main_GetSerialData.CheckCHKNumber)
        Dim oNewCheck As Main_CheckRegister
        Dim oMainEntry As Object
        Dim oPrEntry As Object
        Dim lPreviousMethod As Int64
        Dim iRowIndex As Integer
        Dim sCheckNumber As String
        Dim sMessageText As String
        Try
            Dim bPassViolationDKCK As Boolean = False
            Dim bPassViolationWTCL As Boolean = False

            ' The check is built as an object in memory, and child rows reference both it and
            ' idPrMainEntry. Because of that, the check and all its detail rows are inserted by
            ' the same SubmitChanges call.
            oNewCheck = New Main_CheckRegister With {.CheckType = CheckTypeEnum.Wages, .PrEntryMethod = PR_TypeEntries._ATF, .GLPosted = False}

            With oNewCheck
                .Id = idPrMainEntry
                .UserID = g_UserID
                .PrBeginPeriodDate = C1DateEdit2.Value
                .CheckTotalAmount = FormatNumber(ConvertCurrentToDouble(TextBox2.Text), 2)
                .CheckDate = C1DateEdit1.Value
                ' Appending an empty string turns a Nothing Text into "", so CheckNumber is never
                ' Nothing.
                .CheckNumber = TextBox1.Text & ""
                .CreateDate = Now
                .PrDirectDeposit = CheckBox1.Checked
                .PrEndPeriodDate = C1DateEdit3.Value
                .IdCheckingAccount = ComboBox2.SelectedValue
                ' The employee comes from the first row, second column, of C1FlexGrid6, not from a
                ' field on the form.
                .IdEmployee = C1FlexGrid6.Item(0, 1)
                .CheckVoid = False
                .PrWeeksWorked = ComboBox4.Text
                .ChangedDate = Now.ToShortDateString()
            End With

            ' Only queues the insert; the check is written by SubmitChanges in the Finally block.
            db.Main_CheckRegister.InsertOnSubmit(oNewCheck)

            ' Data rows start after the fixed header rows. A row is skipped when column 0 or
            ' column 1 is empty or when the amount in column 1 is zero.
            For iRowIndex = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                If C1FlexGrid2(iRowIndex, 0) IsNot Nothing AndAlso C1FlexGrid2(iRowIndex, 1) IsNot Nothing AndAlso C1FlexGrid2(iRowIndex, 1) <> 0 Then
                    oMainEntry = New PR_DeductionInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}

                    oMainEntry.Amount = FormatNumber(C1FlexGrid2(iRowIndex, 1), 2)
                    '----------------DK/ACC---------------------------
                    Select Case C1FlexGrid2(iRowIndex, 0)
                        ' Codes 20 to 23 take their state code from ComboBox9, except 21, which
                        ' uses ComboBox6.
                        Case 20
                            oMainEntry.StateCode = ComboBox9.Text
                        Case 21
                            oMainEntry.StateCode = ComboBox6.Text
                        Case 22
                            oMainEntry.StateCode = ComboBox9.Text
                            oMainEntry.LocalID = C1FlexGrid7(0, 0)
                            ' Codes 22 and 23 also raise flags that the pay loops below read. This
                            ' is why this loop must run before the C1FlexGrid1 and C1FlexGrid3
                            ' loops.
                            bPassViolationDKCK = True
                        Case 23
                            oMainEntry.StateCode = ComboBox9.Text
                            oMainEntry.LocalID = C1FlexGrid8(0, 0)
                            bPassViolationWTCL = True
                        Case Else
                            ' For any other code, StateCode is set only when both displayed texts
                            ' match exactly. Otherwise it is left unset.
                            If C1FlexGrid2.GetDataDisplay(iRowIndex, 0).ToString = "5503 WT PAYROLL TAXES" AndAlso ComboBox6.Text = "5501 COMP" Then
                                oMainEntry.StateCode = ComboBox6.Text
                            End If
                    End Select
                    '----------------END OF DK/ACC--------------------

                    oMainEntry.IdDescription = C1FlexGrid2(iRowIndex, 0)

                    db.PR_DeductionInformation.InsertOnSubmit(oMainEntry)
                End If
            Next

            ' C1FlexGrid4 rows follow the same skip rule as C1FlexGrid2. The only special case is
            ' the same text match for StateCode.
            For iRowIndex = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1

                If C1FlexGrid4(iRowIndex, 0) IsNot Nothing AndAlso C1FlexGrid4(iRowIndex, 1) IsNot Nothing AndAlso C1FlexGrid4(iRowIndex, 1) <> 0 Then
                    oMainEntry = New PR_DeductionInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}

                    oMainEntry.Amount = FormatNumber(C1FlexGrid4(iRowIndex, 1), 2)
                    '----------------DK/ACC---------------------------

                    If C1FlexGrid4.GetDataDisplay(iRowIndex, 0).ToString = "5503 WT PAYROLL TAXES" AndAlso ComboBox6.Text = "5501 COMP" Then
                        oMainEntry.StateCode = ComboBox6.Text
                    End If

                    '----------------END OF DK/ACC--------------------

                    oMainEntry.IdDescription = C1FlexGrid4(iRowIndex, 0)

                    db.PR_DeductionInformation.InsertOnSubmit(oMainEntry)
                End If

            Next

            ' Reused as the description code of the current row in both pay loops. Each row
            ' overwrites it before it is read.
            lPreviousMethod = 0

            For iRowIndex = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' In this grid, the total is in column 9. Rows with an empty or zero total, or an
                ' empty column 0, are skipped.
                If C1FlexGrid1(iRowIndex, 0) IsNot Nothing AndAlso C1FlexGrid1(iRowIndex, 9) IsNot Nothing AndAlso C1FlexGrid1(iRowIndex, 9) <> 0 Then
                    oPrEntry = New PR_PayInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}

                    With oPrEntry
                        lPreviousMethod = C1FlexGrid1(iRowIndex, 0)

                        ' Codes 5, 7 and 9 also queue a deduction row with the same total and
                        ' code. For example, code 7 with a total of 80 adds a pay row and a
                        ' deduction row, each for 80.00.
                        If lPreviousMethod = 5 Or lPreviousMethod = 7 Or lPreviousMethod = 9 Then
                            oMainEntry = New PR_DeductionInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}
                            oMainEntry.Amount = FormatNumber(C1FlexGrid1(iRowIndex, 9), 2)
                            oMainEntry.IdDescription = lPreviousMethod

                            db.PR_DeductionInformation.InsertOnSubmit(oMainEntry)
                        End If

                        ' RegHours and Rate default to zero so they have a value when their cells
                        ' are empty. OTHours and DTHours have no default and stay unset for empty
                        ' cells.
                        .RegHours = 0
                        .PayType = True
                        .IdDescription = lPreviousMethod
                        .Rate = 0

                        If C1FlexGrid1(iRowIndex, 1) IsNot Nothing Then
                            .Rate = FormatNumber(C1FlexGrid1(iRowIndex, 1), 2)
                        End If

                        ' Columns 5 to 7 hold regular, overtime and double-time hours as text.
                        ' ConvertRateHoursToMinutes converts each one before it is stored.
                        If C1FlexGrid1(iRowIndex, 5) IsNot Nothing AndAlso C1FlexGrid1(iRowIndex, 5).ToString.Length > 0 Then
                            .RegHours = ConvertRateHoursToMinutes(C1FlexGrid1(iRowIndex, 5).ToString)
                        End If

                        If C1FlexGrid1(iRowIndex, 6) IsNot Nothing AndAlso C1FlexGrid1(iRowIndex, 6).ToString.Length > 0 Then
                            .OTHours = ConvertRateHoursToMinutes(C1FlexGrid1(iRowIndex, 6).ToString)
                        End If

                        If C1FlexGrid1(iRowIndex, 7) IsNot Nothing AndAlso C1FlexGrid1(iRowIndex, 7).ToString.Length > 0 Then
                            .DTHours = ConvertRateHoursToMinutes(C1FlexGrid1(iRowIndex, 7).ToString)
                        End If

                        If C1FlexGrid1(iRowIndex, 2) IsNot Nothing Then
                            .RegAmount = FormatNumber(C1FlexGrid1(iRowIndex, 2), 2)
                        End If

                        If C1FlexGrid1(iRowIndex, 3) IsNot Nothing Then
                            .OTAmount = FormatNumber(C1FlexGrid1(iRowIndex, 3), 2)
                        End If

                        If C1FlexGrid1(iRowIndex, 4) IsNot Nothing Then
                            .DTAmount = FormatNumber(C1FlexGrid1(iRowIndex, 4), 2)
                        End If

                        .TotalAmount = FormatNumber(C1FlexGrid1(iRowIndex, 9), 2)

                        ' An empty column 10 falls back to the form's m_EmployeeWCRate. Otherwise
                        ' the row's own rate is used.
                        If IsNothing(C1FlexGrid1(iRowIndex, 10)) Then
                            .WorkCompRate = m_EmployeeWCRate
                        Else
                            .WorkCompRate = C1FlexGrid1(iRowIndex, 10)
                        End If

                        If C1FlexGrid1(iRowIndex, 11) IsNot Nothing Then
                            ' The texts "WT" and "Non Billable" both store PCNumber 1. Any other
                            ' value in column 11 is stored as it is.
                            If C1FlexGrid1(iRowIndex, 11).ToString = "WT" Or C1FlexGrid1(iRowIndex, 11).ToString = "Non Billable" Then
                                .PCNumber = 1
                            Else
                                .PCNumber = C1FlexGrid1(iRowIndex, 11)
                            End If
                        End If

                        ' Empty combo boxes leave the matching codes unset instead of storing
                        ' empty strings.
                        If ComboBox9.Text.Length > 0 Then
                            .StateCode = ComboBox9.Text
                        End If
                        If ComboBox6.Text.Length > 0 Then
                            .StateOtherCode = ComboBox6.Text
                        End If
                        If ComboBox7.Text.Length > 0 Then
                            .SUICode = ComboBox7.Text
                        End If
                        If C1FlexGrid7(0, 0) IsNot Nothing Then
                            ' UCase makes the test ignore case, so "None" and "NONE" both match.
                            sCheckNumber = UCase(C1FlexGrid7.GetDataDisplay(0, 0).ToString)
                            ' IdLocal is set when the displayed local reads NO SUBJECT or NONE, or
                            ' when a code 22 deduction row raised bPassViolationDKCK. In every
                            ' other case, it stays unset.
                            If sCheckNumber = "NO SUBJECT" OrElse sCheckNumber = "NONE" Then
                                .IdLocal = C1FlexGrid7(0, 0)
                            ElseIf bPassViolationDKCK Then
                                .IdLocal = C1FlexGrid7(0, 0)
                            End If
                        End If

                        ' The other local follows the same rule, with C1FlexGrid8 and the code 23
                        ' flag bPassViolationWTCL.
                        If C1FlexGrid8(0, 0) IsNot Nothing Then
                            sCheckNumber = UCase(C1FlexGrid8.GetDataDisplay(0, 0).ToString)
                            If sCheckNumber = "NO SUBJECT" OrElse sCheckNumber = "NONE" Then
                                .IdOtherLocal = C1FlexGrid8(0, 0)
                            ElseIf bPassViolationWTCL Then
                                .IdOtherLocal = C1FlexGrid8(0, 0)
                            End If
                        End If

                    End With

                    db.PR_PayInformation.InsertOnSubmit(oPrEntry)
                End If

            Next

            ' Column 2 drives three things. TaxMethod is column 2 minus 1. A value of 2 also
            ' writes a deduction row, and a value of 3 makes the amount negative.
            For iRowIndex = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                ' Column 1 holds the amount, and rows where it is empty or zero are skipped.
                ' PayType False marks these rows, unlike the True used for C1FlexGrid1 rows.
                If C1FlexGrid3(iRowIndex, 0) IsNot Nothing AndAlso C1FlexGrid3(iRowIndex, 1) IsNot Nothing AndAlso C1FlexGrid3(iRowIndex, 1) <> 0 Then
                    oPrEntry = New PR_PayInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}

                    With oPrEntry
                        lPreviousMethod = C1FlexGrid3(iRowIndex, 0)

                        .PayType = False
                        .IdDescription = lPreviousMethod

                        ' For example, a column 2 value of 3 stores TaxMethod 2.
                        .TaxMethod = C1FlexGrid3(iRowIndex, 2) - 1

                        If C1FlexGrid3(iRowIndex, 2) = 2 Then
                            oMainEntry = New PR_DeductionInformation With {.PostID = idPrMainEntry, .Main_CheckRegister = oNewCheck}

                            ' The deduction keeps the signed amount from column 1. The pay row
                            ' below always stores its absolute value.
                            oMainEntry.Amount = FormatNumber(C1FlexGrid3(iRowIndex, 1), 2)
                            oMainEntry.IdDescription = lPreviousMethod

                            db.PR_DeductionInformation.InsertOnSubmit(oMainEntry)
                        End If

                        .RegHours = 0

                        If C1FlexGrid3(iRowIndex, 2) = 3 Then
                            ' For example, an amount of 125.5, or -125.5, with column 2 equal to 3
                            ' stores -125.50. Any other value stores 125.50.
                            .TotalAmount = FormatNumber(Math.Abs(C1FlexGrid3(iRowIndex, 1)) * -1, 2)
                        Else
                            .TotalAmount = FormatNumber(Math.Abs(C1FlexGrid3(iRowIndex, 1)), 2)
                        End If
                        ' Unlike C1FlexGrid1 rows, these rows always take the form's rate and have
                        ' no per-row override.
                        .WorkCompRate = m_EmployeeWCRate

                        If ComboBox9.Text.Length > 0 Then
                            .StateCode = ComboBox9.Text
                        End If
                        If ComboBox6.Text.Length > 0 Then
                            .StateOtherCode = ComboBox6.Text
                        End If
                        If ComboBox7.Text.Length > 0 Then
                            .SUICode = ComboBox7.Text
                        End If
                        ' Same local rules as the C1FlexGrid1 loop, with sMessageText holding the
                        ' uppercased display text.
                        If C1FlexGrid7(0, 0) IsNot Nothing Then
                            sMessageText = UCase(C1FlexGrid7.GetDataDisplay(0, 0).ToString)
                            If sMessageText = "NO SUBJECT" OrElse sMessageText = "NONE" Then
                                .IdLocal = C1FlexGrid7(0, 0)
                            ElseIf bPassViolationDKCK Then
                                .IdLocal = C1FlexGrid7(0, 0)
                            End If
                        End If

                        If C1FlexGrid8(0, 0) IsNot Nothing Then
                            sMessageText = UCase(C1FlexGrid8.GetDataDisplay(0, 0).ToString)
                            If sMessageText = "NO SUBJECT" OrElse sMessageText = "NONE" Then
                                .IdOtherLocal = C1FlexGrid8(0, 0)
                            ElseIf bPassViolationWTCL Then
                                .IdOtherLocal = C1FlexGrid8(0, 0)
                            End If
                        End If

                    End With

                    db.PR_PayInformation.InsertOnSubmit(oPrEntry)
                End If

            Next

            bFunctionResult = True
            ' The Finally block still runs before this value is returned, so submitting happens
            ' after Return True.
            Return True
        Catch ex As Exception
            MsgBox("An error occurred while saving your transaction. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' bFunctionResult is still False here, so the Finally block skips submitting. The
            ' queued rows are dropped together with the context.
            Return bFunctionResult
        Finally
            If bFunctionResult Then
                ' The checking account's last check number only moves forward, and only for
                ' numeric input. For example, if 1040 is stored, typing 1045 stores 1045, but
                ' typing 1030 leaves 1040.
                If IsNumeric(TextBox1.Text) Then
                    Dim oCheckAcc As Main_CheckingAccounts = (From els In db.Main_CheckingAccounts
                                                              Where els.Id.Equals(ComboBox2.SelectedValue)).First
                    If oCheckAcc IsNot Nothing Then
                        If oCheckAcc.LastCheckNumber < Val(TextBox1.Text) Then
                            oCheckAcc.LastCheckNumber = Val(TextBox1.Text)
                        End If
                    End If
                End If

                ' A single call writes the check, its pay and deduction rows, and the account
                ' change queued on this context.
                db.SubmitChanges()
                ' Runs after the submit, so the next number shown can reflect the check just
                ' saved.
                TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
            End If
        End Try
    End Function

End Class
