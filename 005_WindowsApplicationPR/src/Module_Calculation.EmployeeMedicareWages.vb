' Sums one employee's Medicare-subject amounts for a calendar year from check-type-2 checks. It
' queries pay rows joined to pay types and pre-tax deduction rows joined to deductions, projecting
' both into the same shape so they can be combined. It then walks the combined rows, adding each
' amount whose Medicare flags qualify. Any error is shown to the user and yields 0.
Imports System.Data.Linq.SqlClient

Partial Module Module_Calculation
    Friend Function GetMedicareSubjectWagesForEmployee(ByVal strYear As String, ByVal strEmployeeID As String) As Decimal
        ' The invariant culture reads these strings as month/day/year, so the range spans 1
        ' January to 31 December of the given year whatever the machine's locale.
        Dim dtStart As Date = Date.Parse("01/01/" & strYear, System.Globalization.CultureInfo.InvariantCulture)
        Dim dtEnd As Date = Date.Parse("12/31/" & strYear, System.Globalization.CultureInfo.InvariantCulture)
        Dim decData As Decimal = 0

        Using cont As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is turned off because the rows are only read here, never updated.
        cont.ObjectTrackingEnabled = False

        Try
            ' Pay rows (PayType true) are joined to their pay type, so MED here is the pay type's
            ' own Medicare flag.
            Dim dtPayInfo = From p In cont.PR_PayInformation _
                            Join pt In cont.PR_PayType On p.IdDescription Equals pt.IdDescription _
                            Where (CDate(p.Main_CheckRegister.CheckDate) >= dtStart And CDate(p.Main_CheckRegister.CheckDate) <= dtEnd) _
                                And p.Main_CheckRegister.IdEmployee = strEmployeeID _
                                AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                And p.PayType

            Dim dtPayInfo1 = From pre In dtPayInfo _
                             Select New With {.empID = pre.p.Main_CheckRegister.IdEmployee, _
                                            .CheckDate = pre.p.Main_CheckRegister.CheckDate, _
                                            .Id = pre.p.Id, _
                                            .IdDescription = pre.p.IdDescription, _
                                            .MED = pre.pt.MED, _
                                            .PayType = pre.p.PayType, _
                                            .TaxMethod = pre.p.TaxMethod, _
                                            .TotalAmount = pre.p.TotalAmount, _
                                            .EmployeeMedical = pre.p.Main_CheckRegister.PR_EmployeeInfo.MED}

            ' Non-pay rows use the same filters but are joined to pre-tax deductions, so MED here
            ' is the deduction's flag.
            Dim dtPayInfo2 = From p In cont.PR_PayInformation _
                             Join pt In cont.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription _
                             Where (CDate(p.Main_CheckRegister.CheckDate) >= dtStart And CDate(p.Main_CheckRegister.CheckDate) <= dtEnd) _
                                 And p.Main_CheckRegister.IdEmployee = strEmployeeID _
                                 AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                 And p.PayType = False
            ' Both projections share property names and types, which Union below requires.
            Dim dtPayInfo3 = From pre In dtPayInfo2 _
                             Select New With {.empID = pre.p.Main_CheckRegister.IdEmployee, _
                                            .CheckDate = pre.p.Main_CheckRegister.CheckDate, _
                                            .Id = pre.p.Id, _
                                            .IdDescription = pre.p.IdDescription, _
                                            .MED = pre.pt.MED, _
                                            .PayType = pre.p.PayType, _
                                            .TaxMethod = pre.p.TaxMethod, _
                                            .TotalAmount = pre.p.TotalAmount, _
                                            .EmployeeMedical = pre.p.Main_CheckRegister.PR_EmployeeInfo.MED}

            ' It is typed Object so either query can be stored; the loops below then resolve the
            ' members at run time.
            Dim dtPayInfo4 As Object
            ' With no deduction rows, only the pay rows are grouped and no union is built.
            If dtPayInfo3.Count = 0 Then
                dtPayInfo4 = dtPayInfo1.GroupBy(Function(pay) pay.empID)
            Else
                dtPayInfo4 = dtPayInfo1.Union(dtPayInfo3).OrderBy(Function(pay) pay.CheckDate).GroupBy(Function(pay) pay.empID)
            End If

            ' The queries are filtered to one employee, so there is at most one group; with no
            ' rows, the loop is skipped and 0 is returned.
            For Each item In dtPayInfo4
                Dim subtotal As Decimal = 0
                For Each item1 In item
                    If item1.PayType Then
                        If item1.EmployeeMedical AndAlso item1.MED Then
                            subtotal += item1.TotalAmount
                        End If
                    Else
                        ' Tax method 2 reverses the test: such a deduction counts when its MED
                        ' flag is false. For example, a 50 deduction with MED false for an
                        ' employee with MED true adds 50, while a pay row needs both flags true.
                        If item1.TaxMethod = 2 Then
                            If item1.EmployeeMedical AndAlso Not item1.MED Then
                                subtotal += item1.TotalAmount
                            End If
                        Else
                            If item1.EmployeeMedical AndAlso item1.MED Then
                                subtotal += item1.TotalAmount
                            End If
                        End If
                    End If
                Next
                decData += subtotal
            Next

            Return decData
        Catch ex As Exception
            ' A failure is shown rather than passed off as zero subject wages. It is not thrown:
            ' the check's Medicare calculation would catch it and take no Medicare tax at all.
            MsgBox(ex.Message)
            ' Returning 0 after the message lets the caller carry on with no subject wages.
            Return 0
        End Try
        End Using
    End Function

End Module
