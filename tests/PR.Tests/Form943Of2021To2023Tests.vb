''' <summary>
''' The farm workers' returns of 2021 to 2023 (PR_943_21, PR_943_22,
''' PR_943_23) as the federal tab opens them.
''' </summary>
Public Class Form943Of2021To2023Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' A farm worker's check of a year: a regular pay line of the gross and a pre-tax deduction
    ''' taken out before the taxes (handling 3 of the entry screen, TaxMethod 2, stored negative)
    ''' whose own FICA and Medicare flags, employee's and employer's, are all off.
    ''' </summary>
    Private Sub PayWithPreTaxDeduction(ByVal year As Integer, ByVal gross As Decimal, ByVal deduction As Decimal)
        Dim worker = co.AddEmployee("1", "Chen", "CA", PR_EmployeeType._943)
        Dim check = co.AddCheck(worker, New Date(year, 6, 15), gross, "CA")
        Using db = co.Context()
            Dim description As New PR_Descriptions With {.CodeID = 5, .Description = "Health plan"}
            db.PR_Descriptions.InsertOnSubmit(description)
            db.SubmitChanges()
            db.PR_PreTaxDeduction.InsertOnSubmit(New PR_PreTaxDeduction With {.IdDescription = description.Id, .TaxType = 0, .TaxMethod = 2,
                .FWT = False, .FICA = False, .MED = False, .EFICA = False, .EMED = False, .FUTA = False, .SWT = False, .SDI = False, .SUI = False,
                .Local = False, .OLocal = False, .WC = False, .FML = False, .Limit = 0, .AllowChange = True, .W2Field1 = "", .W2Field2 = "", .CreateDate = Now})
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .PayType = False, .IdDescription = description.Id, .TaxMethod = 2,
                .RegHours = 0, .OTHours = 0, .DTHours = 0, .TotalAmount = -deduction, .StateCode = "CA", .SUICode = "CA"})
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>The social security and Medicare wages the return of the year shows (boxes 2 and 4).</summary>
    Private Function Wages(ByVal year As Integer) As String()
        co.ChoosePeriod(co.FederalTab, year, 4)
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(6)))
        Return shown
    End Function

    ''' <summary>
    ''' A pre-tax deduction not subject to social security or Medicare lowers each of the two wages
    ''' once: 1,000 paid less 100 gives 900 of each (it was taken off the social security wages
    ''' twice and never off the Medicare wages).
    ''' </summary>
    <Theory>
    <InlineData(2021)>
    <InlineData(2022)>
    <InlineData(2023)>
    Public Sub PreTaxDeduction_LowersSocialSecurityAndMedicareWagesOnce(ByVal year As Integer)
        PayWithPreTaxDeduction(year, 1000D, 100D)
        Assert.Equal({"900.00", "900.00"}, Wages(year))
    End Sub
End Class
