''' <summary>
''' The month's local subject wages of one employee, which Colorado's county tax adds to the check's
''' own wages to see whether the month's limit is crossed.
''' </summary>
<Collection("PR")>
Public Class CalculationLocalWagesTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany()

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Two Colorado employees who pay local tax.</summary>
    Private Function AddLocalEmployees() As (Long, Long)
        Dim lee = co.AddEmployee("101", "Lee", "CO")
        Dim kim = co.AddEmployee("102", "Kim", "CO")
        Using db = co.Context()
            For Each emp In db.PR_EmployeeInfo
                emp.Local = True
            Next
            db.SubmitChanges()
        End Using
        Return (lee, kim)
    End Function

    <Fact>
    Public Sub LocalWages_TwoEmployeesPaidInTheMonth_CountOnlyTheOneAsked()
        Dim emps = AddLocalEmployees()
        co.AddCheck(emps.Item1, New Date(2026, 3, 6), 1000D, "CO")
        co.AddCheck(emps.Item2, New Date(2026, 3, 13), 2500D, "CO")

        Assert.Equal(1000.0F, WindowsApplication_PR.Module_Calculation.GetLocalSubjestWagesInformationForEmployee(New Date(2026, 3, 1), New Date(2026, 3, 31), emps.Item1))
        Assert.Equal(2500.0F, WindowsApplication_PR.Module_Calculation.GetLocalSubjestWagesInformationForEmployee(New Date(2026, 3, 1), New Date(2026, 3, 31), emps.Item2))
    End Sub

    <Fact>
    Public Sub LocalWages_APayTypeNotSubjectToLocalTax_IsLeftOut()
        Dim emps = AddLocalEmployees()
        Dim check = co.AddCheck(emps.Item1, New Date(2026, 3, 6), 1000D, "CO")
        ' A mileage pay type the pay type screen saved with Local unticked, paid on the same check.
        Using db = co.Context()
            db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = 2, .CodeID = 1, .Description = "Mileage"})
            db.PR_PayType.InsertOnSubmit(New PR_PayType With {.IdDescription = 2, .FWT = False, .FICA = False, .MED = False, .FUTA = False, .SWT = False, .SUI = False,
                                                              .SDI = False, .FML = False, .Local = False, .OLocal = False, .EFICA = False, .EMED = False, .WC = False})
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .IdDescription = 2, .PayType = True, .RegAmount = 200D,
                                                                            .TotalAmount = 200D, .StateCode = "CO", .SUICode = "CO"})
            db.SubmitChanges()
        End Using

        Assert.Equal(1000.0F, WindowsApplication_PR.Module_Calculation.GetLocalSubjestWagesInformationForEmployee(New Date(2026, 3, 1), New Date(2026, 3, 31), emps.Item1))
    End Sub
End Class
