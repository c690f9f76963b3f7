' Finds by trial the gross pay that yields a given net pay for one employee on this form.
' NTG_UnderAll starts from the gross it is given and moves it up or down in shrinking steps. After
' each move it recomputes every enabled tax through the form's Calculate..._Check helpers, stores
' each amount in a fixed slot of htAmount and sums them into the deduction total.
' CalculateTotalHours_wo_Sick_Vacation_Holiday supplies the hour count that CalculateOR_WCTax and
' the unemployment helper need. The gross and deduction totals come back through ByRef parameters.
Imports C1.Win.C1FlexGrid
Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The loop is a step search. When the computed net (gross less deductions and pre-tax
    ''' deductions) has reached dblNetAmount in the direction of the current step, the step is
    ''' reversed and cut to a tenth. Otherwise the gross moves by the step and all deductions are
    ''' recomputed. It stops once the step drops below one cent. dblTotalDeductionAmount must
    ''' already hold the deductions for the incoming gross, because the first comparison uses it
    ''' before anything is recomputed.
    ''' </summary>
    Private Sub NTG_UnderAll(ByVal dblNetAmount As Decimal, ByVal dblTotalMiscDeductionAmount As Decimal, _
                             ByRef dblTotalDeductionAmount As Decimal, ByRef dblTotalGrossAmount As Decimal, ByVal dblTotalPreTaxGrossAmount As Decimal, ByVal dblTotalPreTaxDeductionAmount As Decimal)

        Dim blnFound As Boolean
        Dim deRate As Decimal
        Dim deHrs As Decimal
        Dim deAdjPrev, deAdjAmount, deAdjAmount_Net As Decimal
        ' Smallest step the search takes; once the step's size falls below this, the search ends.
        Dim deAdjustment As Decimal = 0.01
        Dim intI As Integer
        ' strCheckDate is the date value as text and goes to the state other-tax and local-tax
        ' helpers, while strYear is parsed from the same value.
        Dim strCheckDate As String = c1DateEdit1.Value.ToString
        Dim strState As String = ComboBox9.Text.ToUpper
        Dim strLocal As String = ComboBox6.Text.ToUpper
        Dim strSUI As String = ComboBox7.Text.ToUpper

        intI = 0
        Dim intEmployeeCode As Integer
        ' Row 0, column 1 of C1FlexGrid6 holds the employee id, used for the database lookup and
        ' by every tax helper.
        intEmployeeCode = C1FlexGrid6(0, 1) 'find employee ID
        Dim strYear As String

        ' This parse runs before the Try, so a date value that cannot be parsed is not handled by
        ' this method's Catch.
        Dim selectedDate As DateTime = DateTime.Parse(c1DateEdit1.Value)
        strYear = selectedDate.Year
        Dim strFILING_STATUS As String = ComboBox5.Text

        blnFound = False
        deAdjPrev = 0
        deHrs = 0
        deRate = 0
        deAdjAmount = 0
        deAdjAmount_Net = 0
        Dim blnTaxable_DI As Boolean

        ' The first step grows with the starting gross, so large checks need fewer passes: a 3,000
        ' gross starts at 100, 12,000 at 1,000 and 50,000 at 10,000.
        If dblTotalGrossAmount <= 5000 Then
            deAdjPrev = 100
        ElseIf dblTotalGrossAmount > 5000 And dblTotalGrossAmount <= 20000 Then
            deAdjPrev = 1000
        Else
            deAdjPrev = 10000
        End If

        Try
            'Get the total work hrs except for sick, off, holiday
            deHrs = CalculateTotalHours_wo_Sick_Vacation_Holiday()

            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' First throws when no employee has this id, so that case goes to the Catch and
            ' returns a gross of zero.
            Dim rec = (From emp In db.PR_EmployeeInfo Where emp.Id = CType(intEmployeeCode, Long)).First

            If Not rec Is Nothing Then

                blnTaxable_DI = False
                ' intI never changes, so the loop ends only by the Exit Do below or by an
                ' exception.
                Do While intI = 0

                    blnFound = False

                    ' A positive step means the gross is still being raised, so the target counts
                    ' as reached once the net is at least dblNetAmount. A negative step means it
                    ' overshot, so the target counts as reached once the net is at most
                    ' dblNetAmount.
                    If deAdjPrev > 0 Then
                        If dblNetAmount <= (dblTotalGrossAmount - (dblTotalDeductionAmount + dblTotalPreTaxDeductionAmount)) Then blnFound = True
                    Else
                        If dblNetAmount >= (dblTotalGrossAmount - (dblTotalDeductionAmount + dblTotalPreTaxDeductionAmount)) Then blnFound = True
                    End If

                    If blnFound = True Then
                        ' Reversing and dividing by ten refines the gross: a start of 100 steps
                        ' 100, -10, 1, -0.1, 0.01. The next step, -0.001, rounds to zero at two
                        ' decimals, which ends the search.
                        deAdjPrev = FormatNumber(-0.1 * deAdjPrev, 2)
                        If Math.Abs(deAdjPrev) < deAdjustment Then
                            Exit Do
                        End If
                    Else
                        ' Every deduction is rebuilt from zero for the new gross. deAdjAmount and
                        ' deAdjAmount_Net carry only this pass's federal and NJ state amounts into
                        ' later helpers.
                        dblTotalGrossAmount = dblTotalGrossAmount + deAdjPrev
                        dblTotalDeductionAmount = 0
                        deAdjAmount = 0
                        deAdjAmount_Net = 0
                        ' With CheckBox2 checked, the Else branch computes only Social Security
                        ' and Medicare. Federal, state, SDI, SUI and local slots in htAmount are
                        ' not recomputed and keep their earlier values.
                        If CheckBox2.Checked = False Then
                            'Federal Withholding---------------------------------------------
                            'Each Year the Fed structure changed, the code must be changed
                            If rec.FWT Then
                                ' blnTaxable_DI starts False before the loop and keeps its last
                                ' value when BoxW4Step2 is Nothing.
                                If Not IsNothing(rec.BoxW4Step2) Then
                                    blnTaxable_DI = rec.BoxW4Step2
                                End If

                                ' The current gross is passed as two separate arguments of this
                                ' helper.
                                deRate = CalculateFederalWithholding_Check(strYear, intEmployeeCode, m_EmployeeSSN, _
                                                                     dblTotalGrossAmount, dblTotalGrossAmount, rec.FWTFixedAmount, rec.FWTValue, _
                                                                     rec.FWTType, strFILING_STATUS, rec.FederalMaritalStatus, _
                                                                     rec.FedExempt, blnTaxable_DI, m_EmployeeDOH)
                                ' Slot 0 holds the federal amount. Only a positive amount counts
                                ' toward deductions and reaches state withholding through
                                ' deAdjAmount.
                                If deRate > 0 Then
                                    htAmount(0) = deRate
                                    deAdjAmount = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(0) = 0
                                End If

                            End If
                            '----------------------------------------------------------------
                            If rec.FICA Then
                                deRate = CalculateSocialSecurity_Check(strYear, intEmployeeCode, dblTotalGrossAmount)
                                If deRate > 0 Then
                                    htAmount(1) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(1) = 0
                                End If
                            End If
                            '--------------------------------------------------------------------------------------
                            If rec.MED Then
                                deRate = CalculateMedicare_Check(strYear, intEmployeeCode, rec.FederalMaritalStatus, dblTotalGrossAmount)
                                If deRate > 0 Then
                                    htAmount(2) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(2) = 0
                                End If
                            End If
                            '--------------------------------------------------------------------------------------
                            If rec.SWT Then
                                ' State withholding receives this pass's federal amount in
                                ' deAdjAmount, so federal must be computed first.
                                deRate = CalculateStateWithholding_Check(strYear, strState, intEmployeeCode, _
                                                                         deAdjAmount, dblTotalGrossAmount, dblTotalGrossAmount, _
                                                                         rec.SWTFixedAmount, rec.SWTValue, _
                                                                         rec.SWTType, strFILING_STATUS, _
                                                                         rec.StateMaritalStatus, rec.FedExempt, rec.StateExempt, _
                                                                         rec.AddCode1)
                                If deRate > 0 Then
                                    ' Only for NJ is the state amount kept in deAdjAmount_Net,
                                    ' which both local-tax calls receive; for other states they
                                    ' get zero.
                                    If strState = "NJ" Then
                                        deAdjAmount_Net = deRate
                                    End If
                                    htAmount(3) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(3) = deRate
                                End If
                            End If
                            '----------------------------------------------------------------------------------
                            If rec.SDI Then
                                ' For NJ the last argument is False, and the result is stored and
                                ' added even when zero or negative. Other states pass True and use
                                ' only a positive result.
                                If strState = "NJ" Then
                                    'For NJ
                                    deRate = CalculateStateOtherTax_Check(strYear, strLocal, intEmployeeCode, strCheckDate, dblTotalGrossAmount, _
                                                                          strFILING_STATUS, rec.StateMaritalStatus, rec.FedExempt, rec.StateExempt, _
                                                                          rec.AddCode1, ComboBox4.Text, ComboBox1.SelectedIndex, False)
                                    htAmount(4) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    deRate = CalculateStateOtherTax_Check(strYear, strLocal, intEmployeeCode, strCheckDate, dblTotalGrossAmount, _
                                                                      strFILING_STATUS, rec.StateMaritalStatus, rec.FedExempt, rec.StateExempt, _
                                                                      rec.AddCode1, ComboBox4.Text, ComboBox1.SelectedIndex, True)
                                    If deRate > 0 Then
                                        ' For OR the state result goes to slot 8, and only when
                                        ' m_StateOR_STT_ID is positive. Slot 4 instead gets the
                                        ' CalculateOR_WCTax result, which is computed only when
                                        ' there are worked hours.
                                        If strState = "OR" Then
                                            If m_StateOR_STT_ID > 0 Then
                                                htAmount(8) = deRate
                                                dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                            End If

                                            If deHrs > 0 Then
                                                deRate = CalculateOR_WCTax(strYear, deHrs)
                                                If deRate > 0 Then
                                                    htAmount(4) = deRate
                                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                                End If
                                            End If

                                        Else
                                            htAmount(4) = deRate
                                            dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                        End If
                                    Else
                                        ' A non-positive result clears slot 4 for any state, and
                                        ' also slot 8 when m_StateOR_STT_ID is positive.
                                        If m_StateOR_STT_ID > 0 Then
                                            htAmount(8) = 0
                                        End If
                                        htAmount(4) = 0
                                    End If
                                End If
                            End If
                            '----------------------------------------------------------------------
                            If rec.SUI Then
                                ' SUI is computed only for these four states; for any other state
                                ' slot 5 keeps its earlier value.
                                Select Case strSUI
                                    Case "NJ", "ID", "NY", "AK"
                                        deRate = CalculateStateUnemploymentTax_Check(strYear, strSUI, intEmployeeCode, dblTotalGrossAmount, deHrs, C1FlexGrid7.GetDataDisplay(0, 0))
                                        If deRate > 0 Then
                                            htAmount(5) = deRate
                                            dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                        Else
                                            htAmount(5) = 0
                                        End If
                                End Select
                            End If

                            ' If() evaluates only one branch, so a Nothing in C1FlexGrid7(0, 0)
                            ' skips the tax without reading the flags. Otherwise the tax applies
                            ' when Local is set and XLocal is not, and it goes to slot 6.
                            If If(IsNothing(C1FlexGrid7(0, 0)), False, rec.Local AndAlso Not rec.XLocal) Then
                                deRate = CalculateLocalTax_Check(strYear, strState, intEmployeeCode, strCheckDate, dblTotalGrossAmount, _
                                                                 deAdjAmount_Net, C1FlexGrid7(0, 0), _
                                                                 C1FlexGrid7.GetDataDisplay(0, 0).ToString.ToUpper, _
                                                                 strFILING_STATUS, rec.StateMaritalStatus, rec.FedExempt, rec.StateExempt, ComboBox5.SelectedIndex)
                                If deRate > 0 Then
                                    htAmount(6) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(6) = 0
                                End If
                            End If

                            ' The second local tax follows the same rule with C1FlexGrid8, OLocal
                            ' and XOLocal, and goes to slot 7.
                            If If(IsNothing(C1FlexGrid8(0, 0)), False, rec.OLocal AndAlso Not rec.XOLocal) Then
                                deRate = CalculateLocalTax_Check(strYear, strState, intEmployeeCode, strCheckDate, dblTotalGrossAmount, _
                                                                 deAdjAmount_Net, C1FlexGrid8(0, 0), _
                                                                 C1FlexGrid8.GetDataDisplay(0, 0).ToString.ToUpper, _
                                                                 strFILING_STATUS, rec.StateMaritalStatus, rec.FedExempt, rec.StateExempt, ComboBox5.SelectedIndex)
                                If deRate > 0 Then
                                    htAmount(7) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(7) = 0
                                End If
                            End If

                            ' Miscellaneous deductions and a negative pre-tax gross do not change
                            ' during the search, but they must be in the total the next comparison
                            ' uses. A pre-tax gross of -50, for example, adds 50.
                            If dblTotalMiscDeductionAmount > 0 Then
                                dblTotalDeductionAmount = dblTotalDeductionAmount + dblTotalMiscDeductionAmount
                            End If
                            If dblTotalPreTaxGrossAmount < 0 Then
                                dblTotalDeductionAmount = dblTotalDeductionAmount + (-1 * dblTotalPreTaxGrossAmount)
                            End If

                        Else
                            ' In this branch federal, state and local taxes are left out. A gross
                            ' found here covers only Social Security, Medicare, miscellaneous
                            ' deductions and a negative pre-tax gross.
                            If rec.FICA Then
                                deRate = CalculateSocialSecurity_Check(strYear, intEmployeeCode, dblTotalGrossAmount)
                                If deRate > 0 Then
                                    htAmount(1) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(1) = deRate
                                End If
                            End If
                            '--------------------------------------------------------------------------------------
                            If rec.MED Then
                                deRate = CalculateMedicare_Check(strYear, intEmployeeCode, rec.FederalMaritalStatus, dblTotalGrossAmount)
                                If deRate > 0 Then
                                    htAmount(2) = deRate
                                    dblTotalDeductionAmount = dblTotalDeductionAmount + deRate
                                Else
                                    htAmount(2) = 0
                                End If
                            End If
                            If dblTotalMiscDeductionAmount > 0 Then
                                dblTotalDeductionAmount = dblTotalDeductionAmount + dblTotalMiscDeductionAmount
                            End If
                            If dblTotalPreTaxGrossAmount < 0 Then
                                dblTotalDeductionAmount = dblTotalDeductionAmount + (-1 * dblTotalPreTaxGrossAmount)
                            End If
                        End If
                    End If
                Loop

            End If
        Catch ex As Exception
            ' Any failure inside the search, including a missing employee record, reports a gross
            ' of zero. dblTotalDeductionAmount keeps whatever it held at that moment.
            dblTotalGrossAmount = 0
        End Try

    End Sub

    ''' <summary>
    ''' Sums column 3 of C1FlexGrid4 from row 1 on, skipping rows whose column-0 code is HOL, SK or
    ''' V. For rows REG 40, OT 5 and V 8 the result is 45.
    ''' </summary>
    Private Function CalculateTotalHours_wo_Sick_Vacation_Holiday() As Decimal

        Dim deHrs As Decimal
        Dim intRow As Integer
        deHrs = 0

        'Get the total work hrs except for sick, vacation, holiday
        For intRow = 1 To C1FlexGrid4.Rows.Count - 1
            ' The pay type is compared as text, so a pay type id does not have to convert to
            ' these codes.
            Select Case CStr(C1FlexGrid4(intRow, 0))
                ' Matching codes fall into this empty case and add nothing.
                Case "HOL", "SK", "V"
                Case Else
                    ' Val reads the leading number of the text and gives 0 for text that does not
                    ' start with a number, so blank hour cells add nothing.
                    deHrs = deHrs + Val(C1FlexGrid4(intRow, 3))
            End Select
        Next

        ' A grid with no rows past row 0 returns 0, and in that case the caller skips
        ' CalculateOR_WCTax.
        Return deHrs
    End Function

End Class
