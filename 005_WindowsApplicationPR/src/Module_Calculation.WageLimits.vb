' Caps a pending deduction so that the year-to-date total never exceeds an annual ceiling, and
' totals an employee's gross wages over a date range. Each Check routine takes the amount ByRef
' and reads the employee's year-to-date deduction through RetrieveDeductionAmount. It derives the
' ceiling as wage limit times percent rate divided by 100, using Module_TaxTables or
' GetStateSetupInfo. It then lowers the amount to the remaining room, or to zero. Any exception
' inside these routines, such as a non-numeric employee ID or year, also zeroes the amount instead
' of propagating.
Partial Module Module_Calculation
    ''' <summary>
    ''' Example: a limit of 100000 at a rate of 6.2 gives a ceiling of 6200. With 6000 already
    ''' taken, the room is 200, so an amount of 300 becomes 200 and an amount of 150 is kept.
    ''' </summary>
    Friend Sub CheckFICALimit(ByRef decAmount As Decimal, strEmployeeId As String, strYear As String)
        Dim decWageLimit, decRate, decRemain As Decimal
        Dim decYTD As Decimal
        Try
            decYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeId), 16, "")
            decWageLimit = Module_TaxTables.GetEmployeeSocialSecurityTaxLimit(strYear)
            decRate = Module_TaxTables.GetEmployeeSocialSecurityTaxRate(strYear)
            decRemain = decWageLimit * decRate / 100 - decYTD
            If decRemain > 0 Then
                If decAmount > decRemain Then decAmount = decRemain
            Else
                ' A zero or negative remainder means the ceiling is already met or passed, so
                ' nothing more may be deducted.
                decAmount = 0
            End If
        Catch ex As Exception
            decAmount = 0
        End Try
    End Sub

    Friend Sub CheckStateOtherLimit(ByRef decAmount As Decimal, strEmployeeID As String, strYear As String, strState As String, Optional blnFlagSUI As Boolean = True, Optional blnFlagNJFLI As Boolean = True)
        Dim decWageLimit, decLimitAmount, decRate, decYTD As Decimal
        Try
            decYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeID), 21, strState)
            ' The state decides which setup fields serve as the wage limit and the rate. A state
            ' that matches no case leaves both at zero, so the ceiling is zero and the amount ends
            ' at zero unless the year-to-date figure is negative.
            Select Case strState
                Case "", ""
                    decWageLimit = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 5)
                    decRate = CDec(FormatNumber(Module_Main.GetStateSetupInfo(CInt(strYear), strState, 4), 2))
                Case ""
                    decWageLimit = Module_TaxTables.GetEmployeeSocialSecurityTaxLimit(strYear)
                    ' This rate is the sum of two setup values rounded to three decimals, applied
                    ' against the social security wage limit.
                    decRate = CDec(FormatNumber(Module_Main.GetStateSetupInfo(CInt(strYear), strState, 7) + Module_Main.GetStateSetupInfo(CInt(strYear), strState, 8), 3))
                Case ""
                    ' blnFlagSUI selects the SUI limit and rate. Otherwise blnFlagNJFLI chooses
                    ' between two setup rates that share one wage limit.
                    If blnFlagSUI Then
                        decWageLimit = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 1)
                        decRate = Module_NJ.GetStateSUIRateForNJ(strYear, strState)
                    Else
                        decWageLimit = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 14)
                        If blnFlagNJFLI Then
                            decRate = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 13)
                        Else
                            decRate = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 8)
                        End If
                    End If
            End Select
            ' The ceiling is rounded to two decimals before it is compared with the year-to-date
            ' figure.
            decLimitAmount = CDec(FormatNumber(decWageLimit * decRate / 100, 2))
            If decLimitAmount > decYTD Then
                ' If the room left exceeds the amount, the amount stays as passed in; otherwise it
                ' is cut to the room. Example: ceiling 50, year-to-date 40, amount 25 becomes 10.
                If decLimitAmount - decYTD > decAmount Then
                Else
                    decAmount = decLimitAmount - decYTD
                End If
            Else
                decAmount = 0
            End If
        Catch ex As Exception
            decAmount = 0
        End Try
    End Sub

    Friend Sub CheckSUILimit(ByRef decAmount As Decimal, strEmployeeID As String, strYear As String, strState As String)
        Dim decWageLimit, decRate, decRemain As Decimal
        Dim decYTD As Decimal
        Dim decTotalYTD As Decimal
        Dim lngDescriptionID As Long
        Try
            Select Case strState
                Case ""
                    lngDescriptionID = Module_NJ.RetrieveNJ_DescriptionID("")
                    ' In this case the description-21 total is added to the state-specific
                    ' description's total, so both count against one ceiling.
                    decTotalYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeID), CInt(lngDescriptionID), "")
                    decYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeID), 21, "")
                    If decYTD <> 0 Then decTotalYTD = decTotalYTD + decYTD
                    decWageLimit = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 1)
                    decRate = Module_NJ.GetStateSUIRateForNJ(strYear, strState)
                Case ""
                    decTotalYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeID), 21, "")
                    decWageLimit = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 3)
                    decRate = Module_Main.GetStateSetupInfo(CInt(strYear), strState, 2)
                ' Unlisted states set no limit or rate, so the remainder is minus the year-to-date
                ' total.
                Case Else
                    decTotalYTD = Module_RetrieveInfomation.RetrieveDeductionAmount(strYear, CLng(strEmployeeID), 21, "")
            End Select
            decRemain = CDec(FormatNumber(decWageLimit * decRate / 100 - decTotalYTD, 2))
            If decRemain > 0 Then
                If decAmount > decRemain Then decAmount = decRemain
            Else
                decAmount = 0
            End If
        Catch ex As Exception
            decAmount = 0
        End Try
    End Sub

    Friend Function GetTotalGrossWagesForEmployee(strEmployeeID As String, datFirstDay As DateTime, datLastDay As DateTime) As Decimal
        Dim objTotal As Object
        Dim decTotal As Decimal
        Dim db As New MyDatabaseContext(Utility.g_strConnectionString)
        ' Tracking is switched off because the context is only read here.
        db.ObjectTrackingEnabled = False
        objTotal = Nothing
        Try
            objTotal = (From target In db.Main_CheckRegister, targetPay In db.PR_PayInformation
                        Where target.IdEmployee.Equals(strEmployeeID) And (target.CheckDate >= datFirstDay And target.CheckDate <= datLastDay) AndAlso target.CheckType.Equals(2) And targetPay.PostID = target.Id And targetPay.PayType
                        Select targetPay.TotalAmount).Sum()
            ' A Nothing result leaves decTotal at its default of zero.
            If objTotal IsNot Nothing Then decTotal = CDec(objTotal)
            GetTotalGrossWagesForEmployee = decTotal
        Catch ex As Exception
            ' Errors go back to the caller, unlike the Check routines, which zero the amount
            ' instead.
            Throw
        End Try
    End Function

End Module
