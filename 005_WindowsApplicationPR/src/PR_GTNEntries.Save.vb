' Builds a wage check record from the form's dates, amount and account controls. It then queues
' one deduction row for each filled line of C1FlexGrid5, and one pay row for every line of
' C1FlexGrid4 (PayType True) and of C1FlexGrid2 (PayType False), each tied to the check by the
' same ID and by an object link. Nothing reaches the database while the rows are built, because
' they are only queued on one MyDatabaseContext. The Finally block submits them only when the Try
' finished without error. After that submit it raises the account's last check number, adds to the
' form's running totals, writes ticked balances from C1FlexGrid3 back to the employee's defaults
' and refills the check number box.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Returns True when every row was queued and the Finally block went on to save them. A bad
    ''' date, a non-numeric weeks value or any other conversion error is caught, shown and returns
    ''' False with nothing saved.
    ''' </summary>
    Private Function SaveCheck() As Boolean
        ' Success flag read by the Finally block. It becomes True only after all three grid loops
        ' have queued their rows, so any earlier exception leaves it False.
        Dim bolBypass As Boolean = False

        ' One context holds every queued insert and the later updates, so a single submit can
        ' write the check and its detail rows together.
        Dim db As New MyDatabaseContext(g_strConnectionString)

        Dim lID As Long

        ' The ID is fetched before the Try, so a failure here is not caught by this function's
        ' Catch. The same value becomes the check's Id and the PostID of every deduction and pay
        ' row.
        lID = GetNextIdentityNumber("Main_CheckRegister")

        Try
            Dim oCheck As New Main_CheckRegister With {.CheckType = CheckTypeEnum.Wages, .PrEntryMethod = PR_TypeEntries._GTN, .GLPosted = False}
            With oCheck
                'general info
                .Id = lID
                ' Going through ToShortDateString keeps only the date part of the picker value.
                .CheckDate = CDate(C1DateEdit1.Value).ToShortDateString
                ' Concatenating String.Empty turns a Nothing text into an empty string.
                .CheckNumber = TextBox1.Text & String.Empty
                ' Rounds to two places through a formatted string. For example, 1234.567 becomes
                ' "1,234.57", which is stored as 1234.57.
                .CheckTotalAmount = FormatNumber(ConvertCurrentToDouble(TextBox2.Text), 2)


                .CreateDate = Now
                .CheckVoid = False

                .PrBeginPeriodDate = CDate(C1DateEdit2.Value).ToShortDateString
                .PrEndPeriodDate = CDate(C1DateEdit3.Value).ToShortDateString
                ' A non-numeric weeks value makes CSng throw, which lands in the Catch and stops
                ' the whole save.
                .PrWeeksWorked = CSng((ComboBox4.Text))
                .PrDirectDeposit = CheckBox1.Checked
                .IdCheckingAccount = ComboBox2.SelectedValue
                ' The employee ID comes from row 0, column 1 of C1FlexGrid6; the balance update in
                ' the Finally block reads the same cell.
                .IdEmployee = C1FlexGrid6.Item(0, 1)
                .UserID = CShort(g_UserID)
            End With
            ' Only queued here; the insert happens at the SubmitChanges in the Finally block.
            db.Main_CheckRegister.InsertOnSubmit(oCheck)

            'save deductions
            For icounter As Integer = C1FlexGrid5.Rows.Fixed To C1FlexGrid5.Rows.Count - 1

                ' A deduction row is skipped when its code in column 5 is empty or its amount in
                ' column 6 is zero.
                If C1FlexGrid5.Item(icounter, 5) IsNot Nothing Then

                    If C1FlexGrid5.Item(icounter, 6) <> 0 Then
                        ' Both PostID and the Main_CheckRegister link point at the pending check,
                        ' so the row is bound to it before the check exists in the database.
                        Dim oDeduction As Object = New PR_DeductionInformation With {.PostID = lID, .Main_CheckRegister = oCheck}
                        With oDeduction

                            .Amount = FormatNumber(C1FlexGrid5.Item(icounter, 6), 2)

                            .IdDescription = C1FlexGrid5.Item(icounter, 5)


                            ' Column 5 holds the deduction code, column 7 a state or local value
                            ' and column 8 an extra code. Which of them are stored depends on the
                            ' code.
                            Select Case C1FlexGrid5.Item(icounter, 5)
                                Case 20

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .StateCode = C1FlexGrid5.Item(icounter, 7)
                                    End If
                                Case 21

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .StateCode = C1FlexGrid5.Item(icounter, 7)
                                        ' The extra code is kept only for states "45" and "47";
                                        ' appending "" stores an empty cell as an empty string.
                                        Select Case .StateCode
                                            Case "45", "47"
                                                .AddCode = C1FlexGrid5.Item(icounter, 8) & ""
                                        End Select
                                    End If
                                Case 22, 23

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .LocalID = C1FlexGrid5.Item(icounter, 7)
                                        ' Codes 22 and 23 take their state from the work state
                                        ' combo box, not from the grid row.
                                        .StateCode = ComboBox9.Text
                                    End If

                            End Select
                            ' This second Select runs for every deduction code after the first one
                            ' and can overwrite StateCode and AddCode. For "45" and "47" it only
                            ' overwrites them when column 8 holds text.
                            Select Case C1FlexGrid5.Item(icounter, 7)
                                Case "45", "47"

                                    If Not IsNothing(C1FlexGrid5.Item(icounter, 8)) Then
                                        If C1FlexGrid5.Item(icounter, 8).ToString.Length > 0 Then
                                            .StateCode = C1FlexGrid5.Item(icounter, 7)
                                            .AddCode = C1FlexGrid5.Item(icounter, 8)
                                        End If
                                    End If
                                Case "60"
                                    ' When the deduction code matches m_StateOR_STT_ID, only the
                                    ' state value is stored and column 8 is ignored.
                                    If m_StateOR_STT_ID = C1FlexGrid5.Item(icounter, 5) Then
                                        .StateCode = C1FlexGrid5.Item(icounter, 7)
                                    Else
                                        If Not IsNothing(C1FlexGrid5.Item(icounter, 8)) Then
                                            If C1FlexGrid5.Item(icounter, 8).ToString.Length > 0 Then
                                                .StateCode = C1FlexGrid5.Item(icounter, 7)
                                                .AddCode = C1FlexGrid5.Item(icounter, 8)
                                            End If
                                        End If
                                    End If

                            End Select
                        End With
                        db.PR_DeductionInformation.InsertOnSubmit(oDeduction)
                    End If


                End If
            Next

            ' Unlike the deduction loop, no row is skipped here, so every non-fixed row of
            ' C1FlexGrid4 produces a pay record. Hours start at 0 and stay 0 when their cells are
            ' empty.
            For icounter As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1

                'save pay information
                Dim oPayInfo As Object = New PR_PayInformation With {.PostID = lID, .Main_CheckRegister = oCheck, .TaxMethod = CInt(0), .PayType = True}
                With oPayInfo

                    .RegHours = 0
                    .OTHours = 0
                    .DTHours = 0

                    .IdDescription = C1FlexGrid4.Item(icounter, 0)


                    .PTFlagInfo = C1FlexGrid4.Item(icounter, 18)

                    ' The kind of hours: 0 regular, 1 overtime, 2 double time, 3 holiday; a line
                    ' paid by the hour ("TC") is 1 unless its code says otherwise, one paid as an
                    ' amount 0.
                    .PayMethod = If(C1FlexGrid4.Item(icounter, 1) = "TC", "1", "0")
                    ' A named hour type overrides the default. For example, "Double Time Hrs"
                    ' gives "2", while any other text keeps the "1" for "TC" or "0" for anything
                    ' else.
                    Select Case C1FlexGrid4.Item(icounter, 1)
                        Case "Regular Hrs"
                            .PayMethod = "0"

                        Case "Over Time Hrs"
                            .PayMethod = "1"
                        Case "Double Time Hrs"
                            .PayMethod = "2"
                        Case "Holiday Hrs"
                            .PayMethod = "3"

                    End Select

                    ' Rate is set only when column 2 has text; otherwise it keeps its default.
                    If C1FlexGrid4.Item(icounter, 2) IsNot Nothing AndAlso C1FlexGrid4.Item(icounter, 2).ToString.Length > 0 Then
                        .Rate = C1FlexGrid4.Item(icounter, 2)
                    End If
                    If Not IsNothing(C1FlexGrid4.Item(icounter, 3)) Then
                        If C1FlexGrid4.Item(icounter, 3).ToString.Length > 0 Then
                            ' Hours columns 3, 4 and 5 pair with amount columns 15, 16 and 17. An
                            ' amount is copied only when its hours cell has text.
                            .RegHours = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 3).ToString))
                            ' PayType is set True for every row of this loop, so this test always
                            ' passes here.
                            If .PayType Then
                                .RegAmount = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 15)), 2)
                            End If

                        End If
                    End If



                    If Not IsNothing(C1FlexGrid4.Item(icounter, 4)) Then
                        If C1FlexGrid4.Item(icounter, 4).ToString.Length > 0 Then
                            .OTHours = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 4).ToString))
                            If .PayType Then
                                .OTAmount = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 16)), 2)
                            End If

                        End If
                    End If

                    If Not IsNothing(C1FlexGrid4.Item(icounter, 5)) Then
                        If C1FlexGrid4.Item(icounter, 5).ToString.Length > 0 Then
                            .DTHours = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 5).ToString))
                            If .PayType Then
                                .DTAmount = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 17)), 2)
                            End If

                        End If
                    End If

                    ' The units are stored only for a positive column 6, and the amount only for a
                    ' positive column 7, so zero or negative lines keep their defaults.
                    If ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 6)) > 0 Then
                        .PCNumber = C1FlexGrid4.Item(icounter, 6)
                        .TotalAmount = FormatNumber(C1FlexGrid4.Item(icounter, 7), 2)
                    End If

                    If ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 7)) > 0 Then
                        .TotalAmount = FormatNumber(C1FlexGrid4.Item(icounter, 7), 2)
                    End If

                    If C1FlexGrid4.Item(icounter, 8) IsNot Nothing Then
                        .WorkCompRate = C1FlexGrid4.Item(icounter, 8)
                    Else
                        ' An empty rate cell is stored as 0, not left empty.
                        .WorkCompRate = 0
                    End If
                    If C1FlexGrid4.Item(icounter, 9) IsNot Nothing Then
                        ' A value of 1, "VACATION" or blank in column 9 is not stored as the
                        ' department; any other value is.
                        If (C1FlexGrid4.Item(icounter, 9) = 1 Or C1FlexGrid4.Item(icounter, 9).ToString = "VACATION" Or C1FlexGrid4.Item(icounter, 9).ToString.Trim.Length = 0) Then
                        Else
                            .DeptID = C1FlexGrid4.Item(icounter, 9)
                        End If
                    End If
                    ' The state, SUI and other-state codes come from the combo boxes in upper case
                    ' and are the same for every row of the check.
                    .StateCode = ComboBox9.Text.ToUpper
                    .SUICode = ComboBox7.Text.ToUpper
                    .StateOtherCode = ComboBox6.Text.ToUpper

                    ' The local and other-local IDs are read from the first cell of C1FlexGrid7
                    ' and C1FlexGrid8 and are left unset when those cells are empty.
                    If C1FlexGrid7.Item(0, 0) IsNot Nothing Then

                        .IdLocal = C1FlexGrid7.Item(0, 0)

                    End If
                    If C1FlexGrid8.Item(0, 0) IsNot Nothing Then
                        .IdOtherLocal = C1FlexGrid8.Item(0, 0)
                    End If

                End With
                db.PR_PayInformation.InsertOnSubmit(oPayInfo)

            Next

            ' Every row of C1FlexGrid2 also becomes a pay record, marked PayType False. It has no
            ' hours, only a total amount.
            For icounter As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1


                'save pay information
                Dim oPayInfo As Object = New PR_PayInformation With {.PostID = lID, .Main_CheckRegister = oCheck, .PayType = False}
                With oPayInfo

                    .RegHours = 0
                    .OTHours = 0
                    .DTHours = 0

                    .IdDescription = C1FlexGrid2.Item(icounter, 0)
                    ' Column 4 is the tax method and also decides the sign of the amount.
                    .TaxMethod = C1FlexGrid2.Item(icounter, 4)

                    ' A tax method of 2 stores the amount negated. For example, 150 in column 3
                    ' becomes -150.00, and any other method keeps 150.00.
                    If C1FlexGrid2.Item(icounter, 4) <> 2 Then
                        .TotalAmount = FormatNumber(C1FlexGrid2.Item(icounter, 3), 2)
                    Else
                        .TotalAmount = -1 * FormatNumber(C1FlexGrid2.Item(icounter, 3), 2)
                    End If

                    ' The workers' compensation rate comes from m_EmployeeWCRate rather than from
                    ' a grid cell.
                    .WorkCompRate = m_EmployeeWCRate

                    .StateCode = ComboBox9.Text.ToUpper
                    .SUICode = ComboBox7.Text.ToUpper
                    .StateOtherCode = ComboBox6.Text.ToUpper

                    If C1FlexGrid7.Item(0, 0) IsNot Nothing Then

                        .IdLocal = C1FlexGrid7.Item(0, 0)

                    End If
                    If C1FlexGrid8.Item(0, 0) IsNot Nothing Then
                        .IdOtherLocal = C1FlexGrid8.Item(0, 0)
                    End If

                    ' The department here always comes from row 1 of the hours grid, whatever row of this
                    ' grid is being saved.
                    If C1FlexGrid4.Item(1, 9) IsNot Nothing Then
                        If C1FlexGrid4.Item(1, 9) = 1 Or C1FlexGrid4.Item(1, 9).ToString = "VACATION" Or C1FlexGrid4.Item(1, 9).ToString.Trim.Length = 0 Then
                        Else
                            .DeptID = C1FlexGrid4.Item(1, 9)
                        End If
                    End If

                End With
                db.PR_PayInformation.InsertOnSubmit(oPayInfo)

            Next
            ' Reached only when all rows were queued, which tells the Finally block to commit.
            bolBypass = True
            Return bolBypass
        Catch ex As Exception
            ' On error the flag is still False, so the Finally block submits nothing and the
            ' queued rows are dropped with the context.
            MsgBox("Error accessing data: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return bolBypass
        Finally

            ' The Finally block runs after either Return. An exception raised inside it is not
            ' covered by the Catch above and leaves the function.
            If bolBypass Then

                Dim lDedTypeID As Long


                ' The account counter and the running totals are updated only when the check
                ' number is numeric.
                If IsNumeric(TextBox1.Text) Then
                    ' Looks up the checking account chosen in ComboBox2 through the same context,
                    ' so its change is saved by the next SubmitChanges.
                    Dim pResult = Aggregate a In db.Main_CheckingAccounts
                               Where a.Id.Equals(ComboBox2.SelectedValue)
                               Into First()
                    If Not pResult Is Nothing Then
                        ' The counter only moves up. With a last number of 1050, entering 1045
                        ' leaves it at 1050, while entering 1060 sets it to 1060.
                        If pResult.LastCheckNumber < Val(TextBox1.Text) Then
                            pResult.LastCheckNumber = Val(TextBox1.Text)
                        End If
                    End If

                    TextBox5.Text = TextBox1.Text
                    ' The form's running totals add this check's gross amount and its regular,
                    ' overtime and double-time hours to what the boxes already show.
                    TextBox7.Text = FormatCurrency(ConvertCurrentToDouble(TextBox7.Text) + CDec(m_dblTotalGrossAmount), 2)
                    TextBox8.Text = FormatNumber(Val(TextBox8.Text) + m_dblTotalRegHours, 2)
                    TextBox9.Text = FormatNumber(Val(TextBox9.Text) + m_dblTotalOTHours, 2)
                    TextBox10.Text = FormatNumber(Val(TextBox10.Text) + m_dblTotalDTHours, 2)
                End If
                ' A single submit writes the check, its deductions, its pay rows and the account
                ' counter change together.
                db.SubmitChanges()
                lDedTypeID = 0
                ' Each row of C1FlexGrid3 ticked in column 5 carries a new balance in column 4 for
                ' the deduction type in column 0.
                For icounter As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    If C1FlexGrid3.Item(icounter, 5) Then
                        lDedTypeID = C1FlexGrid3.Item(icounter, 0)
                        ' The default is matched by deduction type and by the employee ID in
                        ' C1FlexGrid6; a missing default is skipped without error.
                        Dim p As Object = (From d In db.PR_EmployeeMiscDefault
                                 Where d.DedTypeID.Equals(lDedTypeID) And d.EmpID.Equals(C1FlexGrid6.Item(0, 1))).FirstOrDefault
                        If Not p Is Nothing Then
                            p.Balance = FormatNumber(C1FlexGrid3.Item(icounter, 4), 2)
                            ' Each balance is saved on its own, after the check, so a failure on a
                            ' later row leaves earlier balances and the check already saved.
                            db.SubmitChanges()
                        End If
                    End If
                Next

                ' The check number box is refilled only after the save, so GetNextCheckNumber
                ' reads the account after its counter was raised.
                Me.TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)

            End If
        End Try

    End Function
End Class
