''' <summary>
''' The yearly federal unemployment return (Form 940) of 2025 and 2026 as the main window's
''' federal tab opens it: the quarters of Part 5 add up to the total tax of line 12, and a pre-tax
''' deduction gives its state the part of it under the wage base.
''' </summary>
Public Class Form940Of2025And2026Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    Private ReadOnly Property Button940 As C1.Win.C1Ribbon.RibbonItem
        Get
            Return co.FederalTab.Groups(0).Items(3)
        End Get
    End Property

    ''' <summary>A pre-tax deduction as the deduction setup screen saves it, with its handling (TaxMethod) and unemployment flags.</summary>
    Private Function AddPreTaxDeduction(ByVal taxMethod As Short, ByVal futa As Boolean, ByVal sui As Boolean) As Long
        Using db = co.Context()
            Dim description As New PR_Descriptions With {.CodeID = 5, .Description = "Cafeteria plan", .CreateDate = Now}
            db.PR_Descriptions.InsertOnSubmit(description)
            db.SubmitChanges()
            db.PR_PreTaxDeduction.InsertOnSubmit(New PR_PreTaxDeduction With {.IdDescription = description.Id, .TaxType = 1, .TaxMethod = taxMethod,
                .FWT = True, .FICA = False, .MED = False, .FUTA = futa, .SUI = sui, .W2Field1 = "", .W2Field2 = "", .Limit = 0, .AllowChange = True, .CreateDate = Now})
            db.SubmitChanges()
            Return description.Id
        End Using
    End Function

    ''' <summary>A pre-tax deduction line of a check, as the gross-to-net entry writes it.</summary>
    Private Sub AddDeductionLine(ByVal check As Long, ByVal idDescription As Long, ByVal taxMethod As Short, ByVal amount As Decimal, ByVal state As String)
        Using db = co.Context()
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .PayType = False, .IdDescription = idDescription, .TaxMethod = taxMethod,
                .RegHours = 0, .OTHours = 0, .DTHours = 0, .TotalAmount = amount, .StateCode = state, .SUICode = state})
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Part 5 of the 2026 return: each quarter's tax is rounded up (21,001.00 at 0.6% is 126.01),
    ''' so the four quarters come to 504.04 against a total tax of 504.02 on line 12. The fourth
    ''' quarter takes the difference, so line 17 equals line 12, and the return prints.
    ''' </summary>
    <Fact>
    Public Sub Form940_2026_QuartersRoundedAboveTheTotal_FourthQuarterTakesTheDifference()
        For e = 1 To 12
            Dim emp = co.AddEmployee(CStr(e), "Worker" & e, "NY")
            For q = 0 To 3
                co.AddCheck(emp, New Date(2026, 2 + 3 * q, 15), 1750D, "NY")
            Next
        Next
        Dim small = co.AddEmployee("13", "Rivera", "NY")
        For q = 0 To 3
            co.AddCheck(small, New Date(2026, 2 + 3 * q, 15), 1D, "NY")
        Next
        co.ChoosePeriod(co.FederalTab, 2026, 4)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_940_26)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox24", "TextBox31", "TextBox32", "TextBox33", "TextBox34", "TextBox35")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, Button940))

        Assert.Equal({"504.02", "126.01", "126.01", "126.01", "125.99", "504.02"}, shown)
        Assert.Contains("84,004", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    ''' <summary>
    ''' A pre-tax deduction subject to state unemployment (handling 1, its state stored in lower
    ''' case) that takes the employee past the 7,000 base: the state gets the 100.00 under the base,
    ''' and the year's wages are still totalled (6,900 of pay and the 200 deduction).
    ''' </summary>
    <Fact>
    Public Sub Form940_2025_PreTaxDeductionCrossingTheBase_GivesTheStateThePartUnderIt()
        Dim emp = co.AddEmployee("1", "Chen", "CA")
        co.AddCheck(emp, New Date(2025, 1, 15), 6900D, "CA")
        AddDeductionLine(co.AddCheck(emp, New Date(2025, 2, 15), 0D, "CA"), AddPreTaxDeduction(1, False, True), 1, 200D, "ca")
        co.ChoosePeriod(co.FederalTab, 2025, 4)

        Dim before = TaxFormCompany.ClosedMessages
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of PR_940_25)(f)
                                     ' California is the fifth state of the list: its mark and its wages.
                                     shown = TaxFormCompany.Shown(f, "TextBox81", "TextBox134", "TextBox28", "TextBox58")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, Button940))

        Assert.Equal({"X", "100.00", "7,100.00", "100.00"}, shown)
        Assert.Equal(before, TaxFormCompany.ClosedMessages)
    End Sub

    ''' <summary>
    ''' The same on the 2026 return, for a deduction subject to federal unemployment: California's
    ''' wages reach the 7,000 base (6,900 of pay and 100.00 of the deduction).
    ''' </summary>
    <Fact>
    Public Sub Form940_2026_PreTaxDeductionCrossingTheBase_GivesTheStateThePartUnderIt()
        Dim emp = co.AddEmployee("1", "Chen", "CA")
        co.AddCheck(emp, New Date(2026, 1, 15), 6900D, "CA")
        AddDeductionLine(co.AddCheck(emp, New Date(2026, 2, 15), 0D, "CA"), AddPreTaxDeduction(1, True, True), 1, 200D, "ca")
        co.ChoosePeriod(co.FederalTab, 2026, 4)

        Dim before = TaxFormCompany.ClosedMessages
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of PR_940_26)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox81", "TextBox134", "TextBox28", "TextBox58")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, Button940))

        Assert.Equal({"*", "7,000.00", "7,100.00", "100.00"}, shown)
        Assert.Equal(before, TaxFormCompany.ClosedMessages)
    End Sub
End Class
