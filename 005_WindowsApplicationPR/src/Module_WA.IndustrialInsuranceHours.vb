' Adds up one employee's wages and hours for a date range and state code, taking pay lines from
' register entries with check type 2 and adding the results to the caller's ByRef totals. Pay
' types are read into memory first so each pay line can be checked against its pay type's SUI
' flag. A line counts only if its PayType flag is set, its IdDescription is outside 2 to 4, and
' both the employee's and the pay type's SUI flags are True. Errors are shown in a message box and
' not rethrown.
Partial Module Module_WA
#Region "Washington"
    ''' <summary>
    ''' The ByRef totals are added to, never reset, so the caller must set them to zero before the
    ''' first call.
    ''' </summary>
    Friend Sub GetWashingtonIndustrialInsuranceInformation(datFirstDay As Date,
                                                           datLastDay As Date,
                                                           strState As String,
                                                           strCode As Long,
                                                           EmployeeID As Long,
                                                           ByRef dblHoursWorked As Decimal,
                                                           ByRef dblWages As Decimal)
        Try

            Dim strDeduction As String = String.Empty
            Dim db = New MyDatabaseContext(g_strConnectionString)
            ' Change tracking is turned off because these queries only read data.
            db.ObjectTrackingEnabled = False

            ' This list is loaded into memory once, so the check on each pay line below searches
            ' it without another database query.
            Dim lstPayType = (From pt In db.PR_PayType Select pt.IdDescription, pt.SUI).ToList
            Dim lstDeduction = (From pt In db.PR_PreTaxDeduction Select pt.IdDescription, pt.SUI).ToList

            ' Both ends of the date range are included. The query runs only when it is turned into
            ' a list below.
            Dim iReports = From p In db.PR_PayInformation
                           Join c In db.Main_CheckRegister On p.PostID Equals c.Id
                           Where c.IdEmployee = EmployeeID And
                               (c.CheckDate.Value >= datFirstDay And
                               c.CheckDate.Value <= datLastDay) AndAlso
                               c.CheckType.Equals(2) AndAlso
                               p.SUICode = strState
                           Order By c.CheckDate

            Dim lstResults = (From w In iReports Select w.c.Id,
                                       w.c.PR_EmployeeInfo.SpecialEmpType,
                                       EmployeeStateSUI = w.c.PR_EmployeeInfo.SUI,
                                       w.p.PayType,
                                       w.p.TaxMethod,
                                       w.p.IdDescription,
                                       w.p.RegHours,
                                       w.p.DTHours,
                                       w.p.OTHours,
                                       w.p.TotalAmount).ToList


            If lstResults IsNot Nothing Then
                For iCounter1 As Integer = 0 To lstResults.Count - 1
                    ' Lines whose PayType is False are skipped.
                    If lstResults(iCounter1).PayType Then
                        ' For example, IdDescription 1 or 5 is counted, while 2, 3 and 4 are
                        ' skipped.
                        Select Case lstResults(iCounter1).IdDescription < 2 OrElse lstResults(iCounter1).IdDescription > 4
                            Case True
                                strDeduction = CStr(lstResults(iCounter1).IdDescription)
                                ' Wages(0) expects a matching pay type. If none exists, the
                                ' exception ends the loop and its message is shown.
                                Dim Wages As Object = (From st In lstPayType Where st.IdDescription = strDeduction).ToList
                                ' A null SpecialEmpType is treated as False. Both branches apply
                                ' the same condition and the same sums.
                                Select Case If(IsNothing(lstResults(iCounter1).SpecialEmpType), False, lstResults(iCounter1).SpecialEmpType)
                                    Case Is = True
                                        ' And evaluates both Booleans, and only the first matching
                                        ' pay type is checked.
                                        If lstResults(iCounter1).EmployeeStateSUI And Wages(0).SUI Then
                                            ' For example, a running total of 100 plus a
                                            ' TotalAmount of 250 gives 350.
                                            dblWages = CDec(lstResults(iCounter1).TotalAmount + dblWages)
                                            ' For example, 8 regular hours, 0 DT hours and 2 OT
                                            ' hours add 10.
                                            dblHoursWorked = CDec(dblHoursWorked + lstResults(iCounter1).RegHours + lstResults(iCounter1).DTHours + lstResults(iCounter1).OTHours)
                                        End If
                                    Case Else
                                        If lstResults(iCounter1).EmployeeStateSUI And Wages(0).SUI Then
                                            dblWages = CDec(lstResults(iCounter1).TotalAmount + dblWages)
                                            dblHoursWorked = CDec(dblHoursWorked + lstResults(iCounter1).RegHours + lstResults(iCounter1).DTHours + lstResults(iCounter1).OTHours)
                                        End If
                                End Select
                        End Select
                    End If
                Next
            End If

        Catch ex As Exception
            ' Totals added before the failing row stay in the caller's variables.
            Call AMEMessageBoxShow(0, ex.Message)

        End Try

    End Sub
#End Region
End Module
