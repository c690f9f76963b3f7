''' <summary>
''' The farm workers' return (Form 943) as the main window's federal tab opens it for
''' 2024 (PR_943_24) and 2026 (PR_943_25): the additional Medicare threshold of a head of household
''' and a pre-tax deduction added back to the social security and Medicare wages.
''' </summary>
Public Class Form943Of2024And2026Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The boxes of the return's lines 2 to 4 (wages and taxes) as the 943 button of the federal tab opens it for a year.</summary>
    Private Function Opened943(ByVal year As Integer) As String()
        co.ChoosePeriod(co.FederalTab, year, 4)
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11", "TextBox13")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(6)))
        Return shown
    End Function

    ''' <summary>
    ''' A farm worker filing as head of household (status 6) paid 150,000 in 2024 owes the
    ''' additional Medicare tax on the 25,000 above his 125,000 threshold: the threshold is looked
    ''' up by his filing status, not by the id of his last pay line.
    ''' </summary>
    <Fact>
    Public Sub Form943_24_AdditionalMedicareWages_UseTheWorkersFilingStatus()
        Dim worker = co.AddEmployee("1", "Chen", "CA", PR_EmployeeType._943)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single(Function(e) e.Id = worker).FederalMaritalStatus = 6S
            db.SubmitChanges()
        End Using
        co.AddCheck(worker, New Date(2024, 3, 15), 75000D, "CA")
        co.AddCheck(worker, New Date(2024, 9, 13), 75000D, "CA")

        Assert.Equal({"150,000.00", "150,000.00", "25,000.00"}, Opened943(2024))
    End Sub

    ''' <summary>
    ''' A farm worker paid 1,000 in 2026 with a 100 pre-tax deduction taken by tax method 2 that
    ''' is subject to social security and Medicare (its flags off) has 1,100 of social security
    ''' wages and 1,100 of Medicare wages: the deduction is added once to each, not twice to
    ''' social security and never to Medicare.
    ''' </summary>
    <Fact>
    Public Sub Form943_25_PreTaxDeductionOfTaxMethod2_AddsOnceToSocialSecurityAndToMedicare()
        Dim worker = co.AddEmployee("1", "Chen", "CA", PR_EmployeeType._943)
        Dim check = co.AddCheck(worker, New Date(2026, 3, 13), 1000D, "CA")
        Using db = co.Context()
            Dim description As New PR_Descriptions With {.CodeID = 5, .Description = "Section 125", .CreateDate = Date.Today}
            db.PR_Descriptions.InsertOnSubmit(description)
            db.SubmitChanges()
            db.PR_PreTaxDeduction.InsertOnSubmit(New PR_PreTaxDeduction With {.IdDescription = description.Id, .TaxType = 0, .TaxMethod = 2,
                .FWT = False, .FICA = False, .MED = False, .EFICA = False, .EMED = False, .W2Field1 = "", .W2Field2 = "", .Limit = 0, .AllowChange = True, .CreateDate = Date.Today})
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .IdDescription = description.Id, .PayType = False, .TaxMethod = 2S,
                .TotalAmount = 100D, .StateCode = "CA", .SUICode = "CA"})
            db.SubmitChanges()
        End Using

        Assert.Equal({"1,100.00", "1,100.00", "0.00"}, Opened943(2026))
    End Sub
End Class
