''' <summary>
''' The federal 940 of 2021 (PR_940_20) and of 2024 (PR_940_23) as the main window's
''' federal tab opens them: each state's FUTA wages up to the employee's 7,000 base.
''' </summary>
Public Class Form940Of2021And2024Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The 940 button of the federal tab (after the year and quarter boxes).</summary>
    Private ReadOnly Property Button940 As C1.Win.C1Ribbon.RibbonItem
        Get
            Return co.FederalTab.Groups(0).Items(3)
        End Get
    End Property

    ''' <summary>The state wages the 940 of a year shows for California and New York (Schedule A's boxes of CA and NY).</summary>
    Private Function StateWages(ByVal year As Integer) As String()
        co.ChoosePeriod(co.FederalTab, year, 4)
        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox134", "TextBox164")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, Button940))
        Return shown
    End Function

    ''' <summary>
    ''' The 2021 return fills the 7,000 base in date order even when the checks were entered out of
    ''' it: 5,000 of March in California, then the 2,000 left of December's 7,000 in New York.
    ''' </summary>
    <Fact>
    Public Sub Form940Of2021_FillsTheWageBaseInDateOrder_WhateverOrderTheChecksWereEntered()
        Dim worker = co.AddEmployee("1", "Rivera", "CA")
        co.AddCheck(worker, New Date(2021, 12, 15), 7000D, "NY")
        co.AddCheck(worker, New Date(2021, 3, 15), 5000D, "CA")

        Assert.Equal({"5,000.00", "2,000.00"}, StateWages(2021))
    End Sub

    ''' <summary>
    ''' On the 2024 return a FUTA-subject pre-tax line beside a 3,000 pay line counts toward the
    ''' state up to the 7,000 base, whichever line is read first.
    ''' </summary>
    <Fact>
    Public Sub Form940Of2024_CountsAFutaSubjectPreTaxLineTowardTheStateUpToTheBase()
        Dim worker = co.AddEmployee("1", "Rivera", "CA")
        Dim check = co.AddCheck(worker, New Date(2024, 3, 15), 3000D, "CA")
        Using db = co.Context()
            db.PR_Descriptions.InsertOnSubmit(New PR_Descriptions With {.Id = 30, .CodeID = 3, .Description = "Fringe"})
            db.PR_PreTaxDeduction.InsertOnSubmit(New PR_PreTaxDeduction With {.IdDescription = 30, .TaxMethod = 1, .FWT = True, .FICA = True, .MED = True,
                                                                              .FUTA = True, .SWT = True, .SUI = True, .SDI = True})
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check, .IdDescription = 30, .PayType = False, .TaxMethod = 1,
                                                                            .TotalAmount = 5000D, .StateCode = "CA", .SUICode = "CA"})
            db.SubmitChanges()
        End Using

        Assert.Equal({"7,000.00", ""}, StateWages(2024))
    End Sub
End Class
