' Builds one wage check and its detail rows from the form's grids and controls, then saves them to
' the database in one submit. SaveCheck first reserves a posting id. It then queues a
' check-register row, deduction rows from C1FlexGrid2 and C1FlexGrid4, and pay rows from
' C1FlexGrid1 and C1FlexGrid3, which for some pay types also add deduction rows, all tagged with
' that id. The _ICADeduction and _EECADeduction flags are set while reading C1FlexGrid2 and read
' later by both pay loops, so the deduction loops must run first. The Boolean result tells the
' caller whether the submit completed.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Partial Friend Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Returns True only after SubmitChanges returns; any exception while reading controls,
    ''' converting values or submitting shows a message box and returns False.
    ''' </summary>
    Private Function SaveCheck() As Boolean
        Dim _Result As Boolean = False
        Dim _PRCheck As Main_CheckRegister
        Dim _context As New MyDatabaseContext(g_strConnectionString)
        Dim _PostID As Long
        ' One id is reserved up front and reused as the check's Id and as PostID on every
        ' deduction and pay row, which is how the detail rows are tied to this check.
        _PostID = GetNextIdentityNumber(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(949846))

        Dim _PRCDeduction As PR_DeductionInformation
        Dim _PRCPay As PR_PayInformation
        ' obj and obj2 are typed As Object, so property assignments through them are late-bound
        ' and the Object grid cells are converted at run time when assigned.
        Dim obj, obj2 As Object
        Try
            Dim _int, _int2 As Integer
            ' These are set True when C1FlexGrid2 holds a nonzero ICA (code 22) or EECA (code 23)
            ' row; the pay loops use them to decide whether a non-staff value from C1FlexGrid7 or
            ' C1FlexGrid8 goes into PrStaffRelief.
            Dim _ICADeduction As Boolean = False
            Dim _EECADeduction As Boolean = False
            _PRCheck = New Main_CheckRegister
            _PRCheck.CheckType = CheckTypeEnum.Wages
            _PRCheck.PrEntryMethod = 0
            _PRCheck.GLPosted = False
            With _PRCheck
                .Id = _PostID
                .UserID = g_UserID
                .PrBeginPeriodDate = C1DateEdit2.Value
                ' The text is converted to a Double and rounded to two decimals by FormatNumber,
                ' e.g. 7.456 becomes 7.46 before it is assigned.
                .CheckTotalAmount = FormatNumber(ConvertCurrentToDouble(TextBox2.Text), 2)
                .CheckDate = C1DateEdit1.Value
                .CheckNumber = TextBox1.Text & ""
                .CreateDate = Now
                .PrDirectDeposit = CheckBox1.Checked
                .PrEndPeriodDate = C1DateEdit3.Value
                .IdCheckingAccount = ComboBox2.SelectedValue
                ' The employee id is taken from row 0, column 1 of C1FlexGrid6.
                .IdEmployee = C1FlexGrid6(0, 1)
                .CheckVoid = False
                ' CSng throws if the weeks-worked box is empty or not numeric, which sends the
                ' save to the Catch and returns False.
                .PrWeeksWorked = CSng(TextBox6.Text)
                .ChangedDate = Now.ToShortDateString()
            End With
            _context.Main_CheckRegister.InsertOnSubmit(_PRCheck)

            ' Column 0 holds the deduction code and column 1 the amount; rows with no code, no
            ' amount or a zero amount are skipped. TTDeduID receives the rounded amount and
            ' TTDeduEntryMethod the code.
            For _int = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                If C1FlexGrid2(_int, 0) IsNot Nothing AndAlso C1FlexGrid2(_int, 1) IsNot Nothing AndAlso C1FlexGrid2(_int, 1) <> 0 Then
                    _PRCDeduction = New PR_DeductionInformation
                    _PRCDeduction.PostID = _PostID
                    obj = _PRCDeduction
                    obj.TTDeduID = FormatNumber(C1FlexGrid2(_int, 1), 2)

                    Dim dc_Code As Object = C1FlexGrid2(_int, 0)
                    ' Codes 20 to 23 take their name from a combo box, and ICA and EECA also take
                    ' a description from the first cell of C1FlexGrid7 or C1FlexGrid8. Other codes
                    ' get a name only when the row displays Medicare Tax while ComboBox6 reads
                    ' Retainage Tax.
                    If dc_Code = 20 Then 'STC Tax
                        obj.TTDeduName = ComboBox9.Text

                    ElseIf dc_Code = 21 Then 'Exception Tax
                        ' The match is on exact text, so only Retainage Tax also copies TextBox3
                        ' into the description; both branches set the name from ComboBox6.
                        If ComboBox6.Text = ("Retainage Tax") Then  'retainage
                            obj.TTDeduDescription = TextBox3.Text
                            obj.TTDeduName = ComboBox6.Text
                        Else
                            obj.TTDeduName = ComboBox6.Text
                        End If

                    ElseIf dc_Code = 22 Then 'ICA Tax
                        obj.TTDeduName = ComboBox9.Text
                        obj.TTDeduDescription = C1FlexGrid7(0, 0)
                        _ICADeduction = True

                    ElseIf dc_Code = 23 Then 'EECA Tax
                        obj.TTDeduName = ComboBox9.Text
                        obj.TTDeduDescription = C1FlexGrid8(0, 0)
                        _EECADeduction = True

                    ElseIf C1FlexGrid2.GetDataDisplay(_int, 0).ToString = "Medicare Tax" AndAlso ComboBox6.Text = "Retainage Tax" Then
                        obj.TTDeduName = ComboBox6.Text
                    End If
                    obj.TTDeduEntryMethod = C1FlexGrid2(_int, 0)
                    _context.PR_DeductionInformation.InsertOnSubmit(_PRCDeduction)
                End If
            Next

            ' C1FlexGrid4 uses the same code and amount columns and the same skip rule, but only
            ' the Medicare/Retainage case sets a name.
            For _int = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
                If C1FlexGrid4(_int, 0) IsNot Nothing AndAlso C1FlexGrid4(_int, 1) IsNot Nothing AndAlso C1FlexGrid4(_int, 1) <> 0 Then
                    _PRCDeduction = New PR_DeductionInformation
                    _PRCDeduction.PostID = _PostID
                    obj = _PRCDeduction
                    obj.TTDeduID = FormatNumber(C1FlexGrid4(_int, 1), 2)

                    If C1FlexGrid4.GetDataDisplay(_int, 0).ToString = "Medicare Tax" AndAlso ComboBox6.Text = "Retainage Tax" Then
                        obj.TTDeduName = ComboBox6.Text
                    End If
                    obj.TTDeduEntryMethod = C1FlexGrid4(_int, 0)
                    _context.PR_DeductionInformation.InsertOnSubmit(_PRCDeduction)
                End If
            Next

            Dim _PayTypeID As Long = 0
            ' Each C1FlexGrid1 row with a pay type in column 0 and a nonzero earning in column 7
            ' becomes one pay row; columns 2 to 9 and 15 to 17 supply taxable wages, hours, units,
            ' rates, leave hours and staff relief.
            For _int = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1(_int, 0) IsNot Nothing AndAlso C1FlexGrid1(_int, 7) IsNot Nothing AndAlso C1FlexGrid1(_int, 7) <> 0 Then
                    _PRCPay = New PR_PayInformation
                    _PRCPay.PostID = _PostID
                    obj2 = _PRCPay

                    _PayTypeID = C1FlexGrid1(_int, 0)


                    ' Pay types 5, 7 and 9 also queue a deduction row holding the column 7 amount
                    ' with the pay type as entry method, so such a row is saved both as pay and as
                    ' a deduction.
                    If _PayTypeID = 5 Or _PayTypeID = 7 Or _PayTypeID = 9 Then ' 5 = Pretax Deduction

                        _PRCDeduction = New PR_DeductionInformation
                        _PRCDeduction.PostID = _PostID
                        obj = _PRCDeduction
                        obj.TTDeduID = FormatNumber(C1FlexGrid1(_int, 7), 2)
                        obj.TTDeduEntryMethod = _PayTypeID
                        _context.PR_DeductionInformation.InsertOnSubmit(_PRCDeduction)
                    End If
                    obj2.DeleteFlag = 0 '0 for normal and 1 for delete one row
                    obj2.Add = True
                    obj2.PayEntryMethod = _PayTypeID
                    ' The numeric fields are zeroed first so that any column left empty below
                    ' still stores a defined value.
                    obj2.PrEarningsPosition = 0
                    obj2.PrDeductionsPosition = 0
                    obj2.PrTaxablePosition = 0
                    obj2.PrHoursWorked = 0
                    obj2.PrHoursRate = 0
                    obj2.PrUnits = 0
                    obj2.PrEarningThisCheck = 0
                    obj2.PrVacationHours = 0
                    obj2.PrHolidayHours = 0
                    obj2.PrSickHours = 0


                    Dim p_type As Object = C1FlexGrid1(_int, 1)
                    ' Only these four texts set PayDesignationID; any other text in column 1
                    ' leaves it at its default.
                    If p_type = "Cash Tips" Then
                        obj2.PayDesignationID = 0
                    ElseIf p_type = "NonCash Tips" Then
                        obj2.PayDesignationID = 1
                    ElseIf p_type = "Overtime" Then
                        obj2.PayDesignationID = 2
                    ElseIf p_type = "Double Time" Then
                        obj2.PayDesignationID = 3
                    End If

                    If Not C1FlexGrid1(_int, 2) Is Nothing Then
                        obj2.PrTaxableWages = FormatNumber(C1FlexGrid1(_int, 2), 2)
                    End If

                    If C1FlexGrid1(_int, 3) IsNot Nothing AndAlso C1FlexGrid1(_int, 3).ToString.Length > 0 Then
                        ' Hours text is passed through ConvertRateHoursToMinutes before it is
                        ' stored.
                        obj2.PrHoursWorked = ConvertRateHoursToMinutes(C1FlexGrid1(_int, 3).ToString)
                    End If
                    If C1FlexGrid1(_int, 4) IsNot Nothing AndAlso C1FlexGrid1(_int, 4).ToString.Length > 0 Then
                        obj2.PrUnits = ConvertRateHoursToMinutes(C1FlexGrid1(_int, 4).ToString)
                    End If
                    If C1FlexGrid1(_int, 5) IsNot Nothing AndAlso C1FlexGrid1(_int, 5).ToString.Length > 0 Then
                        obj2.PrUnits = ConvertRateHoursToMinutes(C1FlexGrid1(_int, 5).ToString)
                    End If

                    If Not C1FlexGrid1(_int, 6) Is Nothing Then
                        obj2.PrHoursRate = C1FlexGrid1(_int, 6)
                        obj2.TTEarningDescription = FormatNumber(C1FlexGrid1(_int, 7), 2)
                    End If
                    If Not C1FlexGrid1(_int, 15) Is Nothing Then
                        obj2.PrVacationHours = FormatNumber(C1FlexGrid1(_int, 15), 2)
                    End If
                    If Not C1FlexGrid1(_int, 16) Is Nothing Then
                        obj2.PrHolidayHours = FormatNumber(C1FlexGrid1(_int, 16), 2)
                    End If
                    If Not C1FlexGrid1(_int, 17) Is Nothing Then
                        obj2.PrSickHours = FormatNumber(C1FlexGrid1(_int, 17), 2)
                    End If
                    obj2.PrEarningThisCheck = FormatNumber(C1FlexGrid1(_int, 7), 2)

                    ' An empty column 8 falls back to the rate held in m_EmployeeWCRate.
                    If IsNothing(C1FlexGrid1(_int, 8)) Then
                        obj2.PrHoursRate2 = m_EmployeeWCRate
                    Else
                        obj2.PrHoursRate2 = C1FlexGrid1(_int, 8)
                    End If
                    If Not C1FlexGrid1(_int, 9) Is Nothing Then
                        ' The literal text StaffRelief stores 1; any other value is converted and
                        ' stored as it is.
                        If C1FlexGrid1(_int, 9).ToString = "StaffRelief" Then
                            obj2.StaffRelief = 1
                        Else
                            obj2.StaffRelief = C1FlexGrid1(_int, 9)
                        End If

                    End If


                    If ComboBox9.Text.Length > 0 Then obj2.PrAbaCode = ComboBox9.Text
                    If ComboBox6.Text.Length > 0 Then obj2.PrErtNumber = ComboBox6.Text
                    If ComboBox7.Text.Length > 0 Then obj2.PrWCCode = ComboBox7.Text
                    ' PrStaffRelief takes the first cell of C1FlexGrid7 when it displays STAFF or
                    ' STAFFRELIEF in any letter case, and otherwise only when an ICA deduction was
                    ' queued. C1FlexGrid8 is checked afterwards, so a value set there replaces the
                    ' C1FlexGrid7 one.
                    If Not C1FlexGrid7(0, 0) Is Nothing Then
                        Dim _S As String = UCase(C1FlexGrid7.GetDataDisplay(0, 0).ToString)
                        If _S = "STAFF" OrElse _S = "STAFFRELIEF" Then
                            obj2.PrStaffRelief = C1FlexGrid7(0, 0)
                        Else
                            If _ICADeduction = True Then obj2.PrStaffRelief = C1FlexGrid7(0, 0)
                        End If
                    End If
                    If Not C1FlexGrid8(0, 0) Is Nothing Then
                        Dim _T As String = UCase(C1FlexGrid8.GetDataDisplay(0, 0).ToString)
                        If _T = "STAFF" OrElse _T = "STAFFRELIEF" Then
                            obj2.PrStaffRelief = C1FlexGrid8(0, 0)
                        Else
                            If _EECADeduction = True Then obj2.PrStaffRelief = C1FlexGrid8(0, 0)
                        End If
                    End If

                    obj2.TTEarningDescription = m_EmployeeSubjectInfo  'Employee name

                    obj2.PrTimeCardPayEntry = 0 'Use Fix Rate
                    obj2 = Nothing
                    _context.PR_PayInformation.InsertOnSubmit(_PRCPay)
                End If
            Next

            ' C1FlexGrid3 rows follow the same skip rule on columns 0 and 1, with column 1 as the
            ' amount, and are saved with Add set to False, unlike the C1FlexGrid1 rows.
            For _int = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                If C1FlexGrid3(_int, 0) IsNot Nothing AndAlso C1FlexGrid3(_int, 1) IsNot Nothing AndAlso C1FlexGrid3(_int, 1) <> 0 Then
                    _PRCPay = New PR_PayInformation
                    _PRCPay.PostID = _PostID
                    obj2 = _PRCPay

                    _PayTypeID = C1FlexGrid3(_int, 0)


                    obj2.Add = False
                    obj2.PayEntryMethod = _PayTypeID
                    ' Stores column 2 minus one, e.g. a value of 2 stores 1 and a value of 1
                    ' stores 0.
                    obj2.PrHoursRate2 = C1FlexGrid3(_int, 2) - 1


                    ' A value of 1 in column 2 also queues a deduction row with the column 1
                    ' amount and the pay type as entry method.
                    If C1FlexGrid3(_int, 2) = 1 Then  'Retainage from Employee Declaration form
                        _PRCDeduction = New PR_DeductionInformation
                        _PRCDeduction.PostID = _PostID
                        obj = _PRCDeduction
                        obj.TTDeduID = FormatNumber(C1FlexGrid3(_int, 1), 2)
                        obj.TTDeduEntryMethod = _PayTypeID
                        _context.PR_DeductionInformation.InsertOnSubmit(_PRCDeduction)
                    End If

                    obj2.PrEarningsPosition = 0
                    obj2.PrDeductionsPosition = 0
                    obj2.PrTaxablePosition = 0
                    obj2.PrHoursWorked = 0
                    obj2.PrHoursRate = 0
                    obj2.PrUnits = 0
                    obj2.PrEarningThisCheck = 0
                    obj2.PrVacationHours = 0
                    obj2.PrHolidayHours = 0
                    obj2.PrSickHours = 0

                    obj2.TTEarningDescription = FormatNumber(C1FlexGrid3(_int, 1), 2)
                    obj2.PrVacationHours = m_EmployeeWCRate


                    If ComboBox9.Text.Length > 0 Then obj2.PrAbaCode = ComboBox9.Text
                    If ComboBox6.Text.Length > 0 Then obj2.PrErtNumber = ComboBox6.Text
                    If ComboBox7.Text.Length > 0 Then obj2.PrWCCode = ComboBox7.Text
                    ' This repeats the staff-relief selection of the C1FlexGrid1 loop and reuses
                    ' the ICA and EECA flags set in the first deduction loop.
                    If Not C1FlexGrid7(0, 0) Is Nothing Then
                        Dim _S As String = UCase(C1FlexGrid7.GetDataDisplay(0, 0).ToString)
                        If _S = "STAFF" OrElse _S = "STAFFRELIEF" Then
                            obj2.PrStaffRelief = C1FlexGrid7(0, 0)
                        Else
                            If _ICADeduction = True Then obj2.PrStaffRelief = C1FlexGrid7(0, 0)
                        End If
                    End If
                    If Not C1FlexGrid8(0, 0) Is Nothing Then
                        Dim _T As String = UCase(C1FlexGrid8.GetDataDisplay(0, 0).ToString)
                        If _T = "STAFF" OrElse _T = "STAFFRELIEF" Then
                            obj2.PrStaffRelief = C1FlexGrid8(0, 0)
                        Else
                            If _EECADeduction = True Then obj2.PrStaffRelief = C1FlexGrid8(0, 0)
                        End If
                    End If
                    obj2.TTEarningDescription = m_EmployeeSubjectInfo  'Employee name

                    obj2.PrTimeCardPayEntry = 0 'Use Fix Rate
                    obj = Nothing
                    _context.PR_PayInformation.InsertOnSubmit(_PRCPay)
                End If
            Next

            ' Reaching this line means every row was queued without error, so they are submitted
            ' here.
            _context.SubmitChanges()
            _Result = True
            Return _Result
        Catch ex As Exception
            ' The function returns False here and the queued rows are not written, so the database is
            ' left unchanged.
            MsgBox("Save Check Error. Error Message : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' _Result is still False here because it is set to True only after SubmitChanges.
            Return _Result
        Finally
            ' Every insert above is only queued until SubmitChanges, so a failure while building rows
            ' writes nothing. An exception from SubmitChanges is shown by the Catch above.
        End Try
    End Function


End Class
