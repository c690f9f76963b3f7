' Totals the hours paid on checks inside a date range, and wires the form's print action.
' CalculateHours queries the check register joined to pay lines. It keeps non-void checks of type
' 2 for non-1099 employees with SDI, a set pay type and the state code of g_strState. It then adds
' the regular, overtime and double-time hours of each qualifying line. The print button hands off
' to PrintReport.
Imports C1.C1Excel
Imports System.Data.SqlClient
Imports C1.C1Preview
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OR_OQ

    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Function"

    ''' <summary>
    ''' Both dates are inclusive bounds on CheckDate, and the result is 0 when no line qualifies or
    ''' when the query fails.
    ''' </summary>
    Private Function CalculateHours(ByVal datFirstDay As Date, ByVal datLastDay As Date) As Integer

        Dim total_VacationsHours As Integer = 0
        Dim intEmployeeType As Integer

        Using _db As New MyDatabaseContext(Utility.g_strConnectionString)

            ' The context is only read here, so change tracking is turned off.
            _db.ObjectTrackingEnabled = False

            intEmployeeType = 0

            Try

                'Linq para obtener los Check que estan pagados entre las fechas seleccionadas
                Dim Registerlst = (From ch In _db.Main_CheckRegister
                                   Join p In _db.PR_PayInformation On ch.Id Equals p.PostID
                                   Where ch.CheckDate >= datFirstDay And ch.CheckDate <= datLastDay AndAlso Not ch.CheckVoid AndAlso ch.CheckType.Equals(2) And
                                         ch.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And ch.PR_EmployeeInfo.SDI AndAlso p.PayType AndAlso p.StateCode.Equals(GetStateCode(g_strState))
                                   Select p.RegHours, p.IdDescription, p.OTHours, p.DTHours).ToList()

                'Calculo para la suma de horas trabajadas
                For i = 0 To Registerlst.Count - 1

                    Select Case Registerlst(i).IdDescription
                        ' Lines with description 2, 3 or 4 are skipped and add no hours.
                        Case 2, 3, 4

                        Case Else
                            If Module_Calculation.GetPayTypeSubjectFlag(CStr(Registerlst(i).IdDescription), PR_Subject._StateOther) Then

                                ' A line with 40 regular, 5 overtime and 2 double-time hours adds
                                ' 47.
                                total_VacationsHours = total_VacationsHours + Registerlst(i).RegHours + Registerlst(i).OTHours + Registerlst(i).DTHours

                            End If
                    End Select
                Next

                Return total_VacationsHours
            Catch ex As Exception

                ' A failure is shown to the user, so 0 hours are not taken for a quarter with no
                ' hours.
                MsgBox(ex.Message)
                Return 0

            End Try

        End Using

    End Function

#End Region

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click

        PrintReport()

    End Sub

End Class
