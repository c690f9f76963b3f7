' Runs the payroll entry screens from the ribbon and checks what they save: gross-to-net checks
' with pay, tip and deduction lines, after-the-fact checks, net-to-gross checks, and, for a
' company whose states are named in full, the state lines and the annual SUI report. Each job
' opens its screen through co.Press and types the employee, dates and lines once, with the Tag
' marking a typed screen. It then starts OK later and closes the screen once co.Checks shows a
' saved check. Questions answered by Company.AnswerYes are passed before any other handling. Each
' test then reads the check, its pay lines and its computed taxes through a new context.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The payroll entry jobs of the main window: a check made gross-to-net, after the fact and
''' net-to-gross, each saved with its pay lines and the taxes the calculation computes.
''' </summary>
<Collection("PR")>
Public Class JobsEntryTests
    Implements IDisposable

    ''' <summary>
    ''' The field is not ReadOnly because the state test replaces the company with one whose states
    ''' are named in full.
    ''' </summary>
    Private co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Saves a gross-to-net check of the employee for the week to 12/11/2026; typeMore types more lines.</summary>
    Private Sub PayGrossToNet(ByVal id As Long, Optional ByVal typeMore As Action(Of PR_GTNEntries) = Nothing)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_GTNEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim gtn = DirectCast(f, PR_GTNEntries)
                                  ' A check date of 12/11/2026 with a pay period of 12/5 to 12/11:
                                  ' one week.
                                  gtn.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  gtn.C1DateEdit2.Value = New Date(2026, 12, 5)
                                  gtn.C1DateEdit3.Value = New Date(2026, 12, 11)
                                  ' Cell (0,1) of the employee grid takes the employee's Id, which
                                  ' chooses whom the check pays.
                                  gtn.C1FlexGrid6(0, 1) = id
                                  gtn.ComboBox4.SelectedIndex = 0
                                  If typeMore IsNot Nothing Then typeMore(gtn)
                                  Company.Later(f, gtn.ActOk)
                              ElseIf TypeOf f Is PR_GTNEntries AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActGTN"))
    End Sub

    <Fact>
    Public Sub GrossToNet_SavesTheCheckWithItsPayAndTheComputedTaxes()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        PayGrossToNet(id)

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(id, check.IdEmployee.Value)
            Assert.Equal("1001", check.CheckNumber)
            ' 1,000.00 gross less 81.00, 62.00, 14.50 and 30.70 leaves the 811.80 net.
            Assert.Equal(811.8D, check.CheckTotalAmount.Value)
            Dim pay = db.PR_PayInformation.Single
            Assert.Equal(check.Id, pay.PostID.Value)
            Assert.Equal(1000D, pay.TotalAmount.Value)
            ' The 40 hours are kept in minutes: 40 × 60 = 2400.
            Assert.Equal(2400, pay.RegHours.Value)
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            ' Weekly, single, W-4 of 2020 or later: (52,000 - 8,600) on the annual table is
            ' 4,201.50, 80.80 a week, to the dollar 81; 6.2% and 1.45%; Pennsylvania's 3.07%.
            Assert.Equal(81D, taxes(PR_DeductionDefault._FederalWT))
            ' 6.2% of 1,000.00 is 62.00, and 1.45% is 14.50.
            Assert.Equal(62D, taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(14.5D, taxes(PR_DeductionDefault._Medicare))
            Assert.Equal(30.7D, taxes(PR_DeductionDefault._StateWT))
            Assert.Equal("PA", db.PR_DeductionInformation.Single(Function(d) d.IdDescription = PR_DeductionDefault._StateWT).StateCode)
            ' The checking account's last check number moves to the number just given to this
            ' check, 1001.
            Assert.Equal(1001, db.Main_CheckingAccounts.Single.LastCheckNumber.Value)
        End Using
    End Sub

    ''' <summary>
    ''' A gross-to-net check of regular pay, a cash tip line and two miscellaneous deductions saves
    ''' the tip line and both deductions.
    ''' </summary>
    <Fact>
    Public Sub GrossToNet_TipLineAndTwoMiscDeductions_AreAllSaved()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' The asserts expect this 50.00 cash tip default to be saved with the check among its
            ' deduction lines, under the tip pay type's id.
            db.PR_EmployeePayDefault.InsertOnSubmit(New PR_EmployeePayDefault With {.EmpID = id, .PayID = PR_PayTypeDefault._Tips_Cash, .PayMethod = "0", .Rate = 50D,
                                                                                     .RegHours = 0, .OTHours = 0, .DTHours = 0, .DeptID = 1, .CreateDate = Now})
            db.SubmitChanges()
        End Using
        PayGrossToNet(id, Sub(gtn)
                              ' Each pair is a description id and an amount, typed into a new last
                              ' row of the deductions grid: 40 with 10.00 and 41 with 15.00.
                              For Each misc In {New Object() {40L, 10D}, New Object() {41L, 15D}}
                                  gtn.C1FlexGrid3.Rows.Add()
                                  gtn.C1FlexGrid3(gtn.C1FlexGrid3.Rows.Count - 1, 0) = misc(0)
                                  gtn.C1FlexGrid3(gtn.C1FlexGrid3.Rows.Count - 1, 1) = misc(1)
                              Next
                          End Sub)

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Dim lines = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToList
            Assert.Equal(50D, lines.Single(Function(d) d.IdDescription = PR_PayTypeDefault._Tips_Cash).Amount.Value)
            Assert.Equal(10D, lines.Single(Function(d) d.IdDescription = 40).Amount.Value)
            Assert.Equal(15D, lines.Single(Function(d) d.IdDescription = 41).Amount.Value)
        End Using
    End Sub

    <Fact>
    Public Sub StatesByName_GrossToNetAndAfterTheFactSaveTheStateLines_UnderTheRatesOfTheRatesScreen_AndTheAnnualSUIReportListsThem()
        ' The customer's states by name, California's rates typed on the state tab's rates screen.
        co.Dispose()
        co = New Company("California,New York")
        Dim lee = co.AddEmployee("E101", "Lee", "CA", 25D, 40)
        Dim park = co.AddEmployee("E102", "Park", "CA", 18.5D, 40)
        Using db = co.Context()
            ' Clearing every state tax row leaves only the rates the setup screen saves below, so
            ' the assert finds them exactly as typed.
            db.PR_StateTaxes.DeleteAllOnSubmit(db.PR_StateTaxes)
            ' Insured for California's unemployment tax, filing single there, as the employee screen saves them.
            For Each e In db.PR_EmployeeInfo
                e.SUI = True
                e.AddCode1 = "SINGLE"
            Next
            db.SubmitChanges()
        End Using
        ' The first group of ribbon tab 4 holds the state combo and the year box. Index 0 and 2026
        ' choose the state and year the rates screen opens with, and the asserts show that state
        ' as CA.
        Dim states = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox).Single
        states.SelectedIndex = 0
        co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).First.Value = 2026
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_StateRatesLimitsSetup AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim s = DirectCast(f, PR_StateRatesLimitsSetup)
                                  ' Cell (1,4) of the rates grid gets 3.4, which is saved as the
                                  ' CA 2026 rate at position 1.
                                  Company.Type(DirectCast(s.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid), 1, 4, "3.4")
                                  Company.Later(f, s.ActOk)
                              End If
                          End Sub, Sub() co.Press("RibbonButton90"))

        ' No California withholding table ships, so each check's calculation reports it (and withholds none).
        Dim noTable = Sub(f As Form)
                          ' Only forms whose description contains the calculation's error text are
                          ' closed. Any other form is left to the pressed job.
                          If Company.Describe(f).Contains("Error in Calculate") Then f.Close()
                      End Sub
        ' noTable answers the error form each of these gross-to-net checks raises, so two checks
        ' are saved before the after-the-fact job.
        Company.Answering(noTable, Sub() co.PayGrossToNet(lee))
        Company.Answering(noTable, Sub() co.PayGrossToNet(park))
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_ATFEntriesNew AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim atf = DirectCast(f, PR_ATFEntriesNew)
                                  atf.C1DateEdit1.Value = New Date(2026, 12, 18)
                                  ' The employee added second gets a third check, dated 12/18, of
                                  ' 500.00 regular pay entered after the fact.
                                  atf.C1FlexGrid6(0, 1) = park
                                  atf.C1FlexGrid1.Rows.Add()
                                  Company.Type(atf.C1FlexGrid1, 1, 0, "1")
                                  Company.Type(atf.C1FlexGrid1, 1, 2, "500.00")
                                  atf.ComboBox1.SelectedIndex = 1
                                  Company.Later(f, atf.ActOk)
                              ElseIf TypeOf f Is PR_ATFEntriesNew AndAlso co.Checks.Count = 3 Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActATF"))

        Using db = co.Context()
            ' The rates are kept under the state's code, which the entries' state list holds.
            Assert.Contains("CA 2026 1 3.4", db.PR_StateTaxes.ToList.Select(Function(r) r.State & " " & r.Year & " " & r.PosID & " " & r.Rate))
            Assert.Equal(3, db.Main_CheckRegister.Count)
            Assert.All(db.PR_PayInformation.ToList, Sub(l)
                                                        Assert.Equal("CA", l.StateCode)
                                                        Assert.Equal("CA", l.SUICode)
                                                    End Sub)
            ' Every state-coded deduction line of all three checks must name CA, even though the
            ' company lists its states by name.
            Assert.All(db.PR_DeductionInformation.Where(Function(d) d.StateCode IsNot Nothing).ToList, Sub(d) Assert.Equal("CA", d.StateCode))
        End Using

        ' The employer's annual SUI report of the year and state lists both employees.
        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_EmployerAnnualSUIReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim r = DirectCast(f, PR_EmployerAnnualSUIReport)
                                                ' The report is chosen for 2026 and the code CA, the
                                                ' form in which the state lines were saved.
                                                r.ComboBox1.SelectedItem = "2026"
                                                r.ComboBox2.SelectedItem = "CA"
                                                Company.Later(f, r.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSUIReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton43"))
        Assert.Contains("Lee", report)
        Assert.Contains("Park", report)
    End Sub

    ''' <summary>
    ''' Enters an after-the-fact check for the employee with 500.00 of regular pay, typed in the pay
    ''' line after the given number of pay lines added and left blank, and saves it.
    ''' </summary>
    Private Sub PayAfterTheFact(ByVal id As Long, ByVal blankLines As Integer)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_ATFEntriesNew AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim atf = DirectCast(f, PR_ATFEntriesNew)
                                  atf.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  atf.C1FlexGrid6(0, 1) = id
                                  ' The loop runs blankLines + 1 times, so the pay goes into the
                                  ' last row added. With 0 it adds one row and types in row 1.
                                  ' With 1 it adds two rows and leaves row 1 blank.
                                  For i = 0 To blankLines
                                      atf.C1FlexGrid1.Rows.Add()
                                  Next
                                  ' Column 0 takes pay description 1 and column 2 the amount
                                  ' 500.00.
                                  Company.Type(atf.C1FlexGrid1, blankLines + 1, 0, "1")
                                  Company.Type(atf.C1FlexGrid1, blankLines + 1, 2, "500.00")
                                  atf.ComboBox1.SelectedIndex = 1
                                  Company.Later(f, atf.ActOk)
                              ElseIf TypeOf f Is PR_ATFEntriesNew AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActATF"))
    End Sub

    <Fact>
    Public Sub AfterTheFact_SavesThePayTypedAndWorksOutSocialSecurityAndMedicare()
        Dim id = co.AddEmployee("102", "Park", "PA", 20D, 40)
        PayAfterTheFact(id, 0)

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Assert.Equal(id, check.IdEmployee.Value)
            Assert.Equal(CShort(PR_TypeEntries._ATF), check.PrEntryMethod.Value)
            ' The asserted total equals 500.00 less only the two taxes below: 500 − 31 − 7.25 =
            ' 461.75.
            Assert.Equal(461.75D, check.CheckTotalAmount.Value)
            Assert.Equal(500D, db.PR_PayInformation.Single(Function(p) p.PostID = check.Id).TotalAmount.Value)
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToDictionary(Function(d) d.IdDescription.Value, Function(d) d.Amount.Value)
            ' 6.2% of 500.00 is 31.00, and 1.45% is 7.25.
            Assert.Equal(31D, taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(7.25D, taxes(PR_DeductionDefault._Medicare))
        End Using
    End Sub

    ''' <summary>
    ''' An after-the-fact check whose first pay line was added but left blank still works social
    ''' security and Medicare out on the pay typed in the next line (500.00: 31.00 and 7.25).
    ''' </summary>
    <Fact>
    Public Sub AfterTheFact_PayLineLeftBlank_DoesNotStopTheTaxSums()
        Dim id = co.AddEmployee("102", "Park", "PA", 20D, 40)
        PayAfterTheFact(id, 1)

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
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
                                  ' 811.80 is the net the gross-to-net test gets from 1,000.00 for
                                  ' the same pay setup. The screen has to find a gross whose taxes
                                  ' leave exactly this net.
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
            ' The net is checked as the gross less every deduction line of the check, so any tax
            ' left out of the found gross would change it.
            Assert.Equal(811.8D, gross - taxes.Values.Sum)
            ' Social security and Medicare are 6.2% and 1.45% of whatever gross was found, rounded
            ' to cents. For a gross of 1,000.00 they would be 62.00 and 14.50.
            Assert.Equal(Math.Round(gross * 0.062D, 2), taxes(PR_DeductionDefault._SocialSecurity))
            Assert.Equal(Math.Round(gross * 0.0145D, 2), taxes(PR_DeductionDefault._Medicare))
            Assert.True(taxes(PR_DeductionDefault._FederalWT) > 0)
        End Using
    End Sub
End Class
