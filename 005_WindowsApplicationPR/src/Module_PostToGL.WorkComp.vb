' Totals workers' compensation cost for pay lines in a check-date range and state whose check
' register GLPosted is 0, excluding 1099 employees and those without the WC flag. Lines are
' grouped by rate, each group's subject wages are summed, multiplied by the rate and added to the
' result. Option Strict Off permits the late-bound member access on the Object results.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.Linq.SqlClient
Imports System.Runtime.CompilerServices

Partial Module Module_PostToGL


    Friend Function GetWorkCompAmountForPostToGL(ByVal datFirstDay As Date, ByVal datLastDay As Date, Optional ByVal strState As String = Nothing) As Decimal
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False
        Dim groupResult As Object = Nothing
        Dim WCTotal As Decimal = 0
        Dim DefaultRate As Decimal = 0
        Dim WCAmount As Decimal
        Try

            groupResult = From c In db.PR_PayInformation Where c.Main_CheckRegister.GLPosted = 0 _
                         AndAlso (c.Main_CheckRegister.CheckDate >= datFirstDay And c.Main_CheckRegister.CheckDate <= datLastDay) _
                         AndAlso c.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso c.Main_CheckRegister.PR_EmployeeInfo.WC _
                         AndAlso c.StateCode.Equals(strState) Group By c.WorkCompRate Into Group _
                         Select WorkCompRate, CheckGroup = Group
            ' WCTotal is reset per rate group, while DefaultRate accumulates across all groups and
            ' becomes the returned amount.
            For Each h As Object In groupResult
                Dim D = h.workcomprate
                WCTotal = 0
                '' total subject amount
                For Each i As Object In h.CheckGroup
                    If i.IsEarning Then
                        If GetPayTypeSubjectFlag(i.EarningCode, PR_Subject._WC) = True Then
                            ' Add-on and quarterly-rent pay counts partially: WorkCompAmount 100,
                            ' Addon 30, QuarterlyRent 20 gives 100 + 20 + 10 = 130.
                            If (i.Addon <> 0 Or i.QuarterlyRent <> 0) Or i.BonusFlag Then
                                WCTotal = WCTotal + ((i.WorkCompAmount + (i.Addon / 1.5) + (i.QuarterlyRent / 2)))
                            Else
                                WCTotal = WCTotal + i.WorkCompAmount
                            End If
                        End If
                    Else
                        ' For non-earning lines, CheckGroup 2 inverts the pre-tax test: the amount
                        ' counts only when the line is not WC-subject.
                        If i.CheckGroup = 2 Then
                            If (GetPreTaxSubjectFlag(i.EarningCode, PR_Subject._WC) = False) Then
                                WCTotal = WCTotal + i.WorkCompAmount
                            End If
                        Else
                            If GetPreTaxSubjectFlag(i.EarningCode, PR_Subject._WC) = True Then
                                WCTotal = WCTotal + i.WorkCompAmount
                            End If
                        End If
                    End If
                Next
                ' The rate is a percentage: a group total of 1000 at rate 2.5 adds 25.
                DefaultRate = DefaultRate + ((WCTotal * D) / 100)
            Next

            WCAmount = DefaultRate
        Catch ex As Exception
            ' Any exception yields 0, identical to finding no qualifying lines.
            WCAmount = 0
        End Try
        Return WCAmount
    End Function

End Module
