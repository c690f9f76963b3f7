Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The payroll entry jobs of the main window: a check made gross-to-net, after the fact and
''' net-to-gross, each saved with its pay lines and the taxes the calculation computes.
''' </summary>
<Collection("PR")>
Public Class JobsEntryTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub GrossToNet_SavesTheCheckWithItsPayAndTheComputedTaxes()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_GTNEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim gtn = DirectCast(f, PR_GTNEntries)
                                  gtn.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  gtn.C1DateEdit2.Value = New Date(2026, 12, 5)
                                  gtn.C1DateEdit3.Value = New Date(2026, 12, 11)
                                  gtn.C1FlexGrid6(0, 1) = id
                                  gtn.ComboBox4.SelectedIndex = 0
                                  Company.Later(f, gtn.ActOk)
                              ElseIf TypeOf f Is PR_GTNEntries AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActGTN"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(id, check.IdEmployee.Value)
            Assert.Equal("1001", check.CheckNumber)
            Assert.Equal(811.8D, check.CheckTotalAmount.Value)
            Dim pay = db.PR_PayInformation.Single
            Assert.Equal(check.Id, pay.PostID.Value)
            Assert.Equal(1000D, pay.TotalAmount.Value)
            Assert.Equal(2400, pay.RegHours.Value)
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            ' Weekly, single, W-4 of 2020 or later: (52,000 - 8,600) on the annual table is
            ' 4,201.50, 80.80 a week, to the dollar 81; 6.2% and 1.45%; Pennsylvania's 3.07%.
            Assert.Equal(81D, taxes(PR_DeductionDefault._FederalWT))
            Assert.Equal(62D, taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(14.5D, taxes(PR_DeductionDefault._Medicare))
            Assert.Equal(30.7D, taxes(PR_DeductionDefault._StateWT))
            Assert.Equal("PA", db.PR_DeductionInformation.Single(Function(d) d.IdDescription = PR_DeductionDefault._StateWT).StateCode)
            Assert.Equal(1001, db.Main_CheckingAccounts.Single.LastCheckNumber.Value)
        End Using
    End Sub

    <Fact>
    Public Sub AfterTheFact_SavesThePayTypedAndWorksOutSocialSecurityAndMedicare()
        Dim id = co.AddEmployee("102", "Park", "PA", 20D, 40)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_ATFEntriesNew AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim atf = DirectCast(f, PR_ATFEntriesNew)
                                  atf.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  atf.C1FlexGrid6(0, 1) = id
                                  atf.C1FlexGrid1.Rows.Add()
                                  Company.Type(atf.C1FlexGrid1, 1, 0, "1")
                                  Company.Type(atf.C1FlexGrid1, 1, 2, "500.00")
                                  atf.ComboBox1.SelectedIndex = 1
                                  Company.Later(f, atf.ActOk)
                              ElseIf TypeOf f Is PR_ATFEntriesNew AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActATF"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(id, check.IdEmployee.Value)
            Assert.Equal(CShort(PR_TypeEntries._ATF), check.PrEntryMethod.Value)
            Assert.Equal(461.75D, check.CheckTotalAmount.Value)
            Assert.Equal(500D, db.PR_PayInformation.Single(Function(p) p.PostID = check.Id).TotalAmount.Value)
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            Assert.Equal(31D, taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(7.25D, taxes(PR_DeductionDefault._Medicare))
        End Using
    End Sub

    <Fact>
    Public Sub NetToGross_FindsTheGrossWhoseTaxesLeaveTheNetTyped()
        Dim id = co.AddEmployee("103", "Cruz", "PA", 25D, 40)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_NTGEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim ntg = DirectCast(f, PR_NTGEntries)
                                  ntg.c1DateEdit1.Value = New Date(2026, 12, 11)
                                  ntg.C1FlexGrid6(0, 1) = id
                                  ntg.ComboBox4.SelectedIndex = 0
                                  ntg.TextBox2.Text = "811.80"
                                  Company.Later(f, ntg.ActOk)
                              ElseIf TypeOf f Is PR_NTGEntries AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActNTG"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(CShort(PR_TypeEntries._NTG), check.PrEntryMethod.Value)
            Assert.Equal(811.8D, check.CheckTotalAmount.Value)
            Dim gross = db.PR_PayInformation.Where(Function(p) p.PostID = check.Id).Sum(Function(p) p.TotalAmount.Value)
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            Assert.Equal(811.8D, gross - taxes.Values.Sum)
            Assert.Equal(Math.Round(gross * 0.062D, 2), taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(Math.Round(gross * 0.0145D, 2), taxes(PR_DeductionDefault._Medicare))
            Assert.True(taxes(PR_DeductionDefault._FederalWT) > 0)
        End Using
    End Sub
End Class
