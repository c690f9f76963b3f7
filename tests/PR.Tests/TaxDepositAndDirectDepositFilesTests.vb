''' <summary>
''' Deposits and direct deposit: a combined tax deposit saved again, the dates of the ACH and
''' prenote files, and the federal and state tax accounts the direct deposit company screen saves.
''' </summary>
<Collection("PR")>
Public Class TaxDepositAndDirectDepositFilesTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance of this class and so its own company, made for PA and CA;
    ''' Dispose releases it.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")
    ''' <summary>
    ''' Both the ACH and the prenote files are looked for on the desktop, so the tests and Dispose
    ''' read the same folder.
    ''' </summary>
    Private ReadOnly desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
        ' The two patterns are the ones the tests look up with Single. A file left behind would
        ' make the next run's lookup find two files and throw.
        For Each f In IO.Directory.GetFiles(desktop, "g_strACHFileNameCO1_*").Concat(IO.Directory.GetFiles(desktop, "*CO1_Prenot.txt"))
            IO.File.Delete(f)
        Next
    End Sub

    Private Sub AddBankAndDepositAccount()
        ' CreateDirectory does nothing when the folder already exists. It makes sure the folder is
        ' there for the file lookups.
        IO.Directory.CreateDirectory(desktop)
        co.AddBusiness()
        ' The direct deposit row and the check below are both tied to this employee's id.
        Dim id = co.AddEmployee("E101", "Lee", "PA", 25D, 40)
        ' The employee's routing and account numbers are stored through StringEncrypt with
        ' g_MSGText.
        Dim security As New WELSANOR.MainSecurityManager()
        Using db = co.Context()
            ' Single throws unless exactly one business record exists, so AddBusiness must have
            ' run first.
            Dim business = db.Main_BusinessInfo.Single
            business.DirectDepositName = "SAMPLE CO PAYROLL"
            business.NameOfBank = "First Bank"
            business.RoutingOrTransitNumber = "011000015"
            business.AccountNumber = "987654"
            ' The account is active, is a savings account, and has an amount of 0 that is not a
            ' percentage.
            db.PR_DirectDepositInfo.InsertOnSubmit(New PR_DirectDepositInfo With {.EmpID = id, .ActiveAccount = True, .Savings = True, .AmountOrPercentage = 0, .PercentageDirectDeposit = False,
                                                                                   .ABANumber = security.StringEncrypt("021000021", Module_MSG.g_MSGText), .AccountNumber = security.StringEncrypt("55501234", Module_MSG.g_MSGText)})
            ' This is a type 2 check for the employee, of 811.80 on 11 December 2026, with
            ' PrDirectDeposit still False.
            db.Main_CheckRegister.InsertOnSubmit(New Main_CheckRegister With {.IdEmployee = id, .CheckDate = New Date(2026, 12, 11), .CheckNumber = "1001", .CheckType = 2,
                                                                               .CheckTotalAmount = 811.8D, .PrDirectDeposit = False})
            ' One SubmitChanges saves the business edits and both new rows together.
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>The ACH file's name carries the day, month and year it was made ("ddMMMyyyy"), not the minute in the month's place.</summary>
    <Fact>
    Public Sub AchFile_NameCarriesTheMonth()
        AddBankAndDepositAccount()
        ' The expected name is formatted from this moment as ddMMMyyyy. For example, 5 March 2026
        ' gives 05 and the current culture's short month, then 2026.
        Dim made = Now
        ' The handler runs for the forms the job shows. On its first sight of the ACH form it tags
        ' the form so OK is handed on only once. Later, it closes the form once a matching file is
        ' on the desktop.
        Company.ReportText(Sub(f)
                               If TypeOf f Is PR_DirectDepositACHFile AndAlso f.Tag Is Nothing Then
                                   f.Tag = "making"
                                   Company.Later(f, DirectCast(f, PR_DirectDepositACHFile).ActOk)
                               ElseIf TypeOf f Is PR_DirectDepositACHFile AndAlso IO.Directory.GetFiles(desktop, "g_strACHFileNameCO1_*").Any Then
                                   f.Close()
                               End If
                           End Sub, Sub() co.Press("RibbonButton299"))

        ' Single fails the test if the ACH screen wrote no file or more than one.
        Dim name = IO.Path.GetFileName(IO.Directory.GetFiles(desktop, "g_strACHFileNameCO1_*").Single)
        Assert.Equal("g_strACHFileNameCO1_" & made.ToString("ddMMMyyyy") & ".TXT", name)
    End Sub

    ''' <summary>The prenote's batch header holds the chosen payroll date as year, month and day (9 March 2026 is 260309).</summary>
    <Fact>
    Public Sub Prenote_BatchHeaderHoldsThePayrollDate()
        AddBankAndDepositAccount()
        Company.Answering(Sub(f)
                              ' The tag marks the prenote form as handled, so the date is set and
                              ' OK is queued only once.
                              If TypeOf f Is PR_DirectDepositPrenote AndAlso f.Tag Is Nothing Then
                                  f.Tag = "making"
                                  Dim pre = DirectCast(f, PR_DirectDepositPrenote)
                                  ' With this date, the header is expected to carry 260309
                                  ' (yyMMdd).
                                  pre.c1DateEdit1.Value = New Date(2026, 3, 9)
                                  ' BeginInvoke runs the click and the close after the handler
                                  ' returns. By then the date is already in the box.
                                  f.BeginInvoke(New Action(Sub()
                                                               pre.ActOk.PerformClick()
                                                               f.Close()
                                                           End Sub))
                              ElseIf TypeOf f IsNot PR_DirectDepositPrenote Then
                                  ' Any other window the job opens fails the test, described by
                                  ' Company.Describe.
                                  Throw New Exception(Company.Describe(f))
                              End If
                          End Sub, Sub() co.Press("RibbonButton302"))

        ' Single fails if there is no prenote file or if there is more than one.
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetFiles(desktop, "*CO1_Prenot.txt").Single)
        ' The batch header is taken as the one line starting with 5200. It must show PPD followed
        ' by the payroll date twice.
        Assert.Contains("PPD260309260309", lines.Single(Function(l) l.StartsWith("5200")))
    End Sub

    ''' <summary>
    ''' The company screen on a company with no tax accounts: the first OK adds the federal and the
    ''' state account, a second OK updates them (no second pair), and the state's numbers go to the
    ''' state account, not over the federal one.
    ''' </summary>
    <Fact>
    Public Sub CompanyInfo_SecondOk_UpdatesTheStateAccount_WithoutAddingRows()
        ' Only the business is added, so the company starts with no tax deposit accounts.
        co.AddBusiness()
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_DirectDepositCompanyInfo AndAlso f.Tag Is Nothing Then
                                  f.Tag = "saving"
                                  Dim info = DirectCast(f, PR_DirectDepositCompanyInfo)
                                  ' Row 1 holds the federal account and row 2 the state one.
                                  ' Column 2 is the routing number and column 3 the account
                                  ' number, as the assertions below read them.
                                  info.C1FlexGrid1(1, 2) = "011000015"
                                  info.C1FlexGrid1(1, 3) = "1111"
                                  info.C1FlexGrid1(2, 2) = "021000021"
                                  info.C1FlexGrid1(2, 3) = "2222"
                                  ' Both OKs run in one queued action. The state account changes
                                  ' to 3333 between them, so the second OK has existing rows to
                                  ' update.
                                  f.BeginInvoke(New Action(Sub()
                                                               info.ActOk.PerformClick()
                                                               info.C1FlexGrid1(2, 3) = "3333"
                                                               info.ActOk.PerformClick()
                                                               f.Close()
                                                           End Sub))
                              ElseIf TypeOf f IsNot PR_DirectDepositCompanyInfo Then
                                  Throw New Exception(Company.Describe(f))
                              End If
                          End Sub, Sub() co.Press("RibbonButton297"))

        Using db = co.Context()
            Dim rows = db.PR_TaxDirectDepositInfo.ToList
            ' Two rows mean the second OK added no second federal and state pair.
            Assert.Equal(2, rows.Count)
            ' FederalTax.Value throws on a row whose flag is null, so both rows must have it set.
            Dim federal = rows.Single(Function(r) r.FederalTax.Value)
            Assert.Equal("011000015", federal.RoutingNumber)
            Assert.Equal("1111", federal.AccountNumber)
            ' The state row holding 3333, while the federal row keeps 1111, shows the second OK's
            ' edit reached the state account only.
            Dim state = rows.Single(Function(r) Not r.FederalTax.Value)
            Assert.Equal("021000021", state.RoutingNumber)
            Assert.Equal("3333", state.AccountNumber)
        End Using
    End Sub

    ''' <summary>
    ''' A combined state deposit saved with one component (a 32 line of 300.00, marked combined)
    ''' keeps its type and component when it is opened and saved again.
    ''' </summary>
    <Fact>
    Public Sub TaxDeposit_CombinedWithOneComponent_KeepsItsTypeOnResave()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)
        co.AddBusiness()
        Dim checkID As Long
        Using db = co.Context()
            Dim payee As New PR_TaxDepositPayeeInformation With {.PayeeName = "PA Department of Revenue", .AddressLine1 = "PO Box 280904", .AddressLine2 = "Harrisburg, PA 17128", .AddressLine3 = ""}
            db.PR_TaxDepositPayeeInformation.InsertOnSubmit(payee)
            ' First throws if the company has no checking account. The deposit check's total
            ' matches the 300.00 tax line.
            Dim check As New Main_CheckRegister With {.CheckType = 3, .PrEntryMethod = 4, .GLPosted = False, .CheckDate = New Date(2026, 12, 11), .CheckNumber = "5001",
                                                      .CheckTotalAmount = 300D, .CheckVoid = False, .MemoCheck = "", .IdCheckingAccount = db.Main_CheckingAccounts.First.Id, .CreateDate = Now}
            db.Main_CheckRegister.InsertOnSubmit(check)
            ' This save assigns check.Id and payee.Id, which the tax line needs as PostID and
            ' IdPayee.
            db.SubmitChanges()
            checkID = check.Id
            ' This is the single component: description 32, 300.00, marked as a combined state
            ' electronic deposit.
            db.PR_TaxInformation.InsertOnSubmit(New PR_TaxInformation With {.PostID = checkID, .TaxAmount = 300D, .Quarter = 4, .Year = 2026, .CombinedStateElectronicDeposit = True,
                                                                            .IdDescription = 32, .IdPayee = payee.Id, .State = "PA"})
            db.SubmitChanges()
        End Using

        Company.Answering(Sub(f)
                              ' Windows that AnswerYes handles end the handler for that window.
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_AddNewTaxDeposit AndAlso f.Tag Is Nothing Then
                                  f.Tag = "saving"
                                  ' The tag keeps OK from being queued a second time when the
                                  ' timer sees the window again.
                                  Company.Later(f, DirectCast(f, PR_AddNewTaxDeposit).ActOK)
                              ElseIf TypeOf f IsNot PR_AddNewTaxDeposit Then
                                  Throw New Exception(Company.Describe(f))
                              End If
                          End Sub, Sub()
                                       ' The deposit screen is given the saved check's id as a
                                       ' string and is shown modally as the job.
                                       Using dep As New PR_AddNewTaxDeposit With {.m_taxdepositID = CStr(checkID)}
                                           dep.ShowDialog()
                                       End Using
                                   End Sub)

        Using db = co.Context()
            ' Single also proves the resave did not add a second tax line.
            Dim tax = db.PR_TaxInformation.Single
            Assert.Equal(32L, CLng(tax.IdDescription))
            Assert.True(tax.CombinedStateElectronicDeposit)
            Assert.Equal(300D, CDec(tax.TaxAmount))
        End Using
    End Sub
End Class
