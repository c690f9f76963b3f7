Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports WindowsApplication_PR.WindowsApplication_PR

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Builds the check header, its deduction lines and its pay lines in one data context, then
    ''' writes them all together. Returns True only if every row was queued without an exception; on
    ''' False nothing is submitted.
    ''' </summary>
    Private Function SaveCheck() As Boolean
        Dim bolBypass As Boolean = False

        Dim db As New MyDatabaseContext(g_strConnectionString)

        Dim lID As Long

        ' The id is assigned explicitly to the header and reused as PostID on every deduction and
        ' pay row, which is what links those rows to this check.
        lID = GetNextIdentityNumber("Main_CheckRegister")

        Try
            Dim oCheck As New Main_CheckRegister With {.CheckType = 2, .PrEntryMethod = PR_TypeEntries._GTN, .GLPosted = False}
            With oCheck
                'general info
                .Id = lID
                ' ToShortDateString drops the time of day, so only the date part is kept.
                .CheckDate = CDate(C1DateEdit1.Value).ToShortDateString
                .CheckNumber = TextBox1.Text & String.Empty
                .CheckTotalAmount = FormatNumber(ConvertCurrentToDouble(TextBox2.Text), 2)


                .CreateDate = Now
                .CheckVoid = False

                .PrBeginPeriodDate = CDate(C1DateEdit2.Value).ToShortDateString
                .PrEndPeriodDate = CDate(C1DateEdit3.Value).ToShortDateString
                .PrWeeksWorked = CSng((ComboBox4.Text))
                .PrDirectDeposit = CheckBox1.Checked
                .IdCheckingAccount = ComboBox2.SelectedValue
                .IdEmployee = C1FlexGrid6.Item(0, 1)
                .UserID = CShort(g_UserID)
            End With
            ' InsertOnSubmit only queues the row; nothing reaches the database until SubmitChanges
            ' in the Finally block.
            db.Main_CheckRegister.InsertOnSubmit(oCheck)

            'save deductions
            For icounter As Integer = C1FlexGrid5.Rows.Fixed To C1FlexGrid5.Rows.Count - 1

                ' Rows with no deduction code or a zero amount are skipped, so blank grid lines
                ' produce no deduction records.
                If C1FlexGrid5.Item(icounter, 5) IsNot Nothing Then

                    If C1FlexGrid5.Item(icounter, 6) <> 0 Then
                        Dim oDeduction As Object = New PR_DeductionInformation With {.PostID = lID}
                        With oDeduction

                            .DeductionAmount = FormatNumber(C1FlexGrid5.Item(icounter, 6), 2)

                            .DeductionCode = C1FlexGrid5.Item(icounter, 5)


                            Select Case C1FlexGrid5.Item(icounter, 5)
                                Case 20

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                    End If
                                Case 21

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                        Select Case .DeductionPrimary
                                            Case "45", "47"
                                                .DeductionSecondary = C1FlexGrid5.Item(icounter, 8) & ""
                                        End Select
                                    End If
                                Case 22, 23

                                    If C1FlexGrid5.Item(icounter, 7) IsNot Nothing Then
                                        .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                        ' Codes 22 and 23 take their unit number from the job
                                        ' combo box, not from the grid row.
                                        .DeductionUnitNumb = ComboBox9.Text
                                    End If

                            End Select
                            ' This second Select runs for every deduction code after the first one
                            ' and can overwrite DeductionPrimary and DeductionSecondary. For "45"
                            ' and "47" it only overwrites them when column 8 holds text.
                            Select Case C1FlexGrid5.Item(icounter, 7)
                                Case "45", "47"

                                    If Not IsNothing(C1FlexGrid5.Item(icounter, 8)) Then
                                        If C1FlexGrid5.Item(icounter, 8).ToString.Length > 0 Then
                                            .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                            .DeductionSecondary = C1FlexGrid5.Item(icounter, 8)
                                        End If
                                    End If
                                Case "60"
                                    ' When the deduction code matches m_StateOR_STT_ID, only the
                                    ' primary value is stored and column 8 is ignored.
                                    If m_StateOR_STT_ID = C1FlexGrid5.Item(icounter, 5) Then
                                        .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                    Else
                                        If Not IsNothing(C1FlexGrid5.Item(icounter, 8)) Then
                                            If C1FlexGrid5.Item(icounter, 8).ToString.Length > 0 Then
                                                .DeductionPrimary = C1FlexGrid5.Item(icounter, 7)
                                                .DeductionSecondary = C1FlexGrid5.Item(icounter, 8)
                                            End If
                                        End If
                                    End If

                            End Select
                        End With
                        db.PR_DeductionInformation.InsertOnSubmit(oDeduction)
                    End If


                End If
            Next

            For icounter As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1

                'save pay information
                Dim oPayInfo As Object = New PR_PayInformation With {.PostID = lID, .TaxMethod = CInt(0), .PayType = True}
                With oPayInfo

                    .RegularHours = 0
                    .OvertimeHours = 0
                    .HolidayHours = 0
                    .VacationHours = 0
                    .SickHours = 0
                    .SpecialHours = 0
                    .MilesHours = 0
                    .BreakHours = 0
                    .LeadWorkHours = 0

                    .CombineCode = C1FlexGrid4.Item(icounter, 0)
                    .EmployeeId = m_EmployeeSubjectInfo


                    .PayCodeId = C1FlexGrid4.Item(icounter, 18)

                    Select Case C1FlexGrid4.Item(icounter, 1)
                        Case "Regular Hrs"
                            .RegularHours = 0

                        Case "Over Time Hrs"
                            .OvertimeHours = 1
                        Case "Double Time Hrs"
                            .OvertimeHours = 2
                        Case "Holiday Hrs"
                            .HolidayHours = 3

                    End Select

                    If .HourType > 0 AndAlso C1FlexGrid4.Item(icounter, 2).ToString.Length > 0 Then
                        .RateFactor = C1FlexGrid4.Item(icounter, 2)
                    End If
                    ' Empty hour cells leave the field unset, and the rate is stored only
                    ' alongside its hours.
                    If Not IsNothing(C1FlexGrid4.Item(icounter, 3)) Then
                        If C1FlexGrid4.Item(icounter, 3).ToString.Length > 0 Then
                            .Regular = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 3).ToString))
                            If .PayType = 1 Then
                                .RegularRate = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 15)), 2)
                            End If

                        End If
                    End If



                    If Not IsNothing(C1FlexGrid4.Item(icounter, 4)) Then
                        If C1FlexGrid4.Item(icounter, 4).ToString.Length > 0 Then
                            .Overtime = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 4).ToString))
                            If .PayType = 1 Then
                                .OvertimeRate = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 16)), 2)
                            End If

                        End If
                    End If

                    If Not IsNothing(C1FlexGrid4.Item(icounter, 5)) Then
                        If C1FlexGrid4.Item(icounter, 5).ToString.Length > 0 Then
                            .DoubleTime = ConvertRateHoursToMinutes((C1FlexGrid4.Item(icounter, 5).ToString))
                            If .PayType = 1 Then
                                .DoubleTimeRate = FormatNumber(ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 17)), 2)
                            End If

                        End If
                    End If

                    ' Total and Amount are stored only for a positive column 6, and TotalPay only
                    ' for a positive column 7, so zero or negative lines keep their defaults.
                    If ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 6)) > 0 Then
                        .Total = C1FlexGrid4.Item(icounter, 6)
                        .Amount = FormatNumber(C1FlexGrid4.Item(icounter, 7), 2)
                    End If

                    If ConvertCurrentToDouble(C1FlexGrid4.Item(icounter, 7)) > 0 Then
                        .TotalPay = FormatNumber(C1FlexGrid4.Item(icounter, 7), 2)
                    End If

                    If C1FlexGrid4.Item(icounter, 8) IsNot Nothing Then
                        .Descripton = C1FlexGrid4.Item(icounter, 8)
                    Else
                        ' An empty description cell is stored as 0, not left empty.
                        .Descripton = 0
                    End If
                    If C1FlexGrid4.Item(icounter, 9) IsNot Nothing Then
                        ' A value of 1, "VACATION" or blank in column 9 is not stored as miles;
                        ' any other value is.
                        If (C1FlexGrid4.Item(icounter, 9) = 1 Or C1FlexGrid4.Item(icounter, 9).ToString = "VACATION" Or C1FlexGrid4.Item(icounter, 9).ToString.Trim.Length = 0) Then
                        Else
                            .Miles = C1FlexGrid4.Item(icounter, 9)
                        End If
                    End If
                    .JobNumber = ComboBox9.Text.ToUpper
                    .Employee = ComboBox7.Text.ToUpper
                    .Vender = ComboBox6.Text.ToUpper

                    If C1FlexGrid7.Item(0, 0) IsNot Nothing Then

                        .PayCode = C1FlexGrid7.Item(0, 0)

                    End If
                    If C1FlexGrid8.Item(0, 0) IsNot Nothing Then
                        .WorkComp = C1FlexGrid8.Item(0, 0)
                    End If

                End With
                db.PR_PayInformation.InsertOnSubmit(oPayInfo)

            Next

            ' These rows are written with PayType False, while the hours grid rows above use True.
            For icounter As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1


                'save pay information
                Dim oPayInfo As Object = New PR_PayInformation With {.PostID = lID, .PayType = False}
                With oPayInfo

                    .HourType = 0
                    .RegularHours = 0
                    .OvertimeHours = 0
                    .HolidayHours = 0
                    .VacationHours = 0
                    .SickHours = 0
                    .SpecialHours = 0
                    .MilesHours = 0
                    .BreakHours = 0
                    .LeadWorkHours = 0

                    .EmployeeId = C1FlexGrid2.Item(icounter, 0)
                    .PayCodeId = C1FlexGrid2.Item(icounter, 4)
                    .EmployeeId = m_EmployeeSubjectInfo
                    .WCCode = C1FlexGrid2.Item(icounter, 5)

                    ' Pay code 2 is stored as a negative amount. For example, 50.00 in the grid is
                    ' saved as -50.00.
                    If C1FlexGrid2.Item(icounter, 4) <> 2 Then
                        .Amount = FormatNumber(C1FlexGrid2.Item(icounter, 3), 2)
                    Else
                        .Amount = -1 * FormatNumber(C1FlexGrid2.Item(icounter, 3), 2)
                    End If

                    .WCRate = m_EmployeeWCRate

                    .JobNumber = ComboBox9.Text.ToUpper
                    .Employee = ComboBox7.Text.ToUpper
                    .Vender = ComboBox6.Text.ToUpper

                    If C1FlexGrid7.Item(0, 0) IsNot Nothing Then

                        .PayCode = C1FlexGrid7.Item(0, 0)

                    End If
                    If C1FlexGrid8.Item(0, 0) IsNot Nothing Then
                        .WorkComp = C1FlexGrid8.Item(0, 0)
                    End If

                    ' Miles here always come from row 1 of the hours grid, whatever row of this
                    ' grid is being saved.
                    If C1FlexGrid4.Item(1, 9) IsNot Nothing Then
                        If C1FlexGrid4.Item(1, 9) = 1 Or C1FlexGrid4.Item(1, 9).ToString = "VACATION" Or C1FlexGrid4.Item(1, 9).ToString.Trim.Length = 0 Then
                        Else
                            .Miles = C1FlexGrid4.Item(1, 9)
                        End If
                    End If

                End With
                db.PR_PayInformation.InsertOnSubmit(oPayInfo)

            Next
            bolBypass = True
            ' The Finally block still runs after this Return and performs the actual database
            ' write.
            Return bolBypass
        Catch ex As Exception
            ' bolBypass is still False here, so the Finally block skips the submit and all queued
            ' rows are discarded.
            MsgBox("Error accessing data: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return bolBypass
        Finally

            If bolBypass Then

                Dim lDedTypeID As Long


                ' The account's check number and the running totals change only for a numeric
                ' check number; non-numeric numbers are saved without touching them.
                If IsNumeric(TextBox1.Text) Then
                    Dim pResult = Aggregate a In db.Main_CheckingAccounts
                               Where a.Id.Equals(ComboBox2.SelectedValue)
                               Into First()
                    If Not pResult Is Nothing Then
                        ' LastCheckNumber only moves forward. Entering an older check number never
                        ' lowers it.
                        If pResult.LastCheckNumber < Val(TextBox1.Text) Then
                            pResult.LastCheckNumber = Val(TextBox1.Text)
                        End If
                    End If

                    TextBox5.Text = TextBox1.Text
                    ' These form totals add this check's gross and hours to what is already shown.
                    ' For example, 1,000.00 shown plus a 250.00 gross displays 1,250.00.
                    TextBox7.Text = FormatCurrency(Convert.ToSingle(ConvertCurrentToDouble(TextBox7.Text)) + m_dblTotalGrossAmount, 2)
                    TextBox8.Text = FormatNumber(Val(TextBox8.Text) + m_dblTotalRegHours, 2)
                    TextBox9.Text = FormatNumber(Val(TextBox9.Text) + m_dblTotalOTHours, 2)
                    TextBox10.Text = FormatNumber(Val(TextBox10.Text) + m_dblTotalDTHours, 2)
                End If
                ' A single submit writes the header, deductions, pay lines and the account update
                ' together.
                db.SubmitChanges()
                lDedTypeID = 0
                For icounter As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    ' Only rows whose column 5 is set update the employee's stored default. Each
                    ' update is submitted separately, after the check itself has been written.
                    If C1FlexGrid3.Item(icounter, 5) Then
                        lDedTypeID = C1FlexGrid3.Item(icounter, 0)
                        Dim p As Object = (From d In db.PR_EmployeeMiscDefault
                                 Where d.DedTypeID.Equals(lDedTypeID) And d.EmpID.Equals(C1FlexGrid6.Item(0, 1))).FirstOrDefault
                        If Not p Is Nothing Then
                            p.DedMiscAmount = FormatNumber(C1FlexGrid3.Item(icounter, 4), 2)
                            db.SubmitChanges()
                        End If
                    End If
                Next

                ' This runs after the submit, so the next number is read against the updated
                ' LastCheckNumber.
                Me.TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)

            End If
        End Try

    End Function
End Class
