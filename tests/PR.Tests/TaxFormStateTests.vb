Imports System.Windows.Forms
Imports MelneRex.MelneRex
Imports WindowsApplication_PR

''' <summary>
''' The state returns as the main window's state tab opens them for the state, year and quarter
''' chosen there, filled from the quarter's payroll checks and the company's rates and limits for
''' the state, and printed to PDF.
''' </summary>
Public Class TaxFormStateTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Arizona,California,Hawaii,Idaho,Illinois,Missouri,New Hampshire,New York,North Carolina,Oregon,Rhode Island,Virginia")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Opens a state's return (a button of the state's group) for a year and quarter; the answer gets the form.</summary>
    Private Sub OpenReturn(ByVal state As String, ByVal button As Integer, ByVal year As Integer, ByVal quarter As Integer, ByVal answer As Action(Of Form))
        co.ChoosePeriod(co.StateTab, year, quarter)
        Dim group = co.ChooseState(state)
        TaxFormCompany.Answering(answer, Sub() co.Press(co.StateTab, group.Items(button)))
    End Sub

    <Fact>
    Public Sub CaliforniaDE9_TotalsTheQuartersWagesAndContributions_AndPrintsThem()
        ' UI 3.4% on the first 7,000 of each employee's wages in the year, ETT 0.1%, SDI 1.1%
        ' with no wage limit.
        co.AddStateRates("California", 2024, (1S, 3.4F), (2S, 7000.0F), (3S, 0.1F), (4S, 1.1F))
        Dim rivera = co.AddEmployee("1", "Rivera", "CA")
        Dim chen = co.AddEmployee("2", "Chen", "CA")
        For m = 1 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 3000D, "CA", (PR_DeductionDefault._StateWT, 90D))
            co.AddCheck(chen, New Date(2024, m, 15), 1000D, "CA", (PR_DeductionDefault._StateWT, 30D))
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("California")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of CA_DE9)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox4", "TextBox19", "TextBox5", "TextBox6", "TextBox20", "TextBox7", "TextBox8", "TextBox9")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        ' Total subject wages; UI-taxable wages (Rivera's 9,000 of the first quarter used up his
        ' 7,000, Chen has 4,000 left), UI and ETT on them; SDI wages and SDI; withholding; total.
        Assert.Equal({"12,000.00", "3,000.00", "102.00", "3.00", "12,000.00", "132.00", "360.00", "597.00"}, shown)
        Assert.Contains("12,000.00", text)
        Assert.Contains("597.00", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    ''' <summary>
    ''' A quarter's unemployment wages are those of the checks dated in it, from its first day to its
    ''' last: a check of March 31 belongs to the first quarter and only uses up the year's wage
    ''' base, one of July 1 to the third. Each month counts the employees of the state (the
    ''' employee's SUI state is its code, MO) paid in it.
    ''' </summary>
    <Fact>
    Public Sub MissouriMODES_TakesTheChecksOfTheQuartersDays_UpToTheYearsWageBase()
        co.AddStateRates("Missouri", 2024, (1S, 2.376F), (2S, 10500.0F))
        Dim rivera = co.AddEmployee("1", "Rivera", "MO")
        For m = 1 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 2000D, "MO")
        Next
        Dim chen = co.AddEmployee("2", "Chen", "MO")
        co.AddCheck(chen, New Date(2024, 3, 31), 3000D, "MO")
        co.AddCheck(chen, New Date(2024, 4, 1), 1000D, "MO")
        co.AddCheck(chen, New Date(2024, 6, 30), 1500D, "MO")
        co.AddCheck(chen, New Date(2024, 7, 1), 800D, "MO")

        Dim shown As String() = Nothing
        OpenReturn("Missouri", 3, 2024, 2, Sub(f)
                                                Assert.IsType(Of MODES)(f)
                                                shown = TaxFormCompany.Shown(f, "TextBox16", "TextBox17", "TextBox18", "TextBox7", "TextBox9", "TextBox8", "TextBox10")
                                                f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                            End Sub)

        ' Employees paid in April, May and June (Rivera each month, Chen on April 1 and June 30);
        ' total wages 6,000 + 2,500; taxable: Rivera 4,500 left of the 10,500 base, Chen 2,500;
        ' the excess; the contribution at 2.376%.
        Assert.Equal({"2", "1", "2", "8,500.00", "7,000.00", "1,500.00", "166.32"}, shown)
    End Sub

    ''' <summary>
    ''' Rhode Island's TX-17 of 2024: the employees paid in each month, the quarter's wages, the
    ''' contributions at the state's rates on the wages up to its base, the due date at the end of the
    ''' following month; printed to PDF.
    ''' </summary>
    <Fact>
    Public Sub RhodeIslandTX17_TotalsTheQuartersContributionsAndShowsTheDueDate_AndPrintsThem()
        co.AddStateRates("Rhode Island", 2024, (1S, 1.5F), (2S, 0.21F), (3S, 29200.0F))
        Dim rivera = co.AddEmployee("1", "Rivera", "RI")
        For m = 4 To 6
            Dim check = co.AddCheck(rivera, New Date(2024, m, 15), 3000D, "RI")
            ' Each check pays two weeks of 80 regular hours (held in minutes).
            Using db = co.Context()
                db.Main_CheckRegister.Single(Function(c) c.Id = check).PrWeeksWorked = 2
                db.PR_PayInformation.Single(Function(p) p.PostID = check).RegHours = 80 * 60
                db.SubmitChanges()
            End Using
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Rhode Island")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of RI_TX17_24)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox6", "TextBox7", "TextBox8", "TextBox9", "TextBox10", "TextBox14", "TextBox15", "TextBox17")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.Equal({"07/31/2024", "1", "1", "1", "9,000.00", "135.00", "18.90", "153.90"}, shown)
        Assert.Contains("07/31/2024", text)
        Assert.Contains("9,000.00", text)
        Assert.Contains("153.90", text)
        ' The employee's line: social security number, name, the quarter's wages, the weeks of the
        ' checks and the hours worked.
        Assert.Matches("123-45-6789\s+RIVERA-A\s+9,000.00\s+6\s+240", text)
    End Sub

    ''' <summary>
    ''' California's DE 9C lists each employee of the state with the quarter's unemployment and
    ''' withholding wages and the state tax withheld, and prints them; an employee of another state is
    ''' not on it.
    ''' </summary>
    <Fact>
    Public Sub CaliforniaDE9C_ListsTheStatesEmployeesWithTheQuartersWages_AndPrintsThem()
        Dim rivera = co.AddEmployee("1", "Rivera", "CA")
        Dim chen = co.AddEmployee("2", "Chen", "NC")
        Using db = co.Context()
            ' The employee screen saves the class chosen in its list.
            For Each e In db.PR_EmployeeInfo
                e.Class = 0
            Next
            db.SubmitChanges()
        End Using
        For m = 4 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 3000D, "CA", (PR_DeductionDefault._StateWT, 90D))
            co.AddCheck(chen, New Date(2024, m, 15), 1500D, "NC")
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("California")

        Dim listed As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim de9c = DirectCast(f, CA_DE9C)
                                                  listed = Enumerable.Range(1, de9c.C1FlexGrid1.Rows.Count - 1).Select(Function(r) String.Join(" ", Enumerable.Range(2, 6).Select(Function(c) de9c.C1FlexGrid1(r, c)))).ToArray
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(1)))

        Assert.Equal({"Alex  Rivera 9000.00 9000.00 270"}, listed)
        Assert.Contains("RIVERA", text.ToUpper)
        Assert.Contains("9,000.00", text)
        Assert.DoesNotContain("CHEN", text.ToUpper)
    End Sub

    ''' <summary>
    ''' The quarterly returns whose print stopped on a box it leaves blank or marks "X" (New York's
    ''' NYS-45, Illinois' UI-3/40, Arizona's UC-018 of both versions) or whose boxes were never filled
    ''' (Oregon's OQ of 2023 on) print the quarter's wages of the state's employee.
    ''' </summary>
    <Theory>
    <InlineData("New York", "NY", 2024, "NY_NYS_45_19", "12,000")>
    <InlineData("Illinois", "IL", 2024, "IL_UI_340", "12000.00")>
    <InlineData("Arizona", "AZ", 2022, "AZ_UC018", "12,000.00")>
    <InlineData("Arizona", "AZ", 2024, "AZ_UC018_23", "12000.00")>
    <InlineData("Oregon", "OR", 2024, "OR_OQ_23", "12,000.00")>
    Public Sub QuarterlyReturn_PrintsTheQuartersWages(ByVal state As String, ByVal code As String, ByVal year As Integer, ByVal screen As String, ByVal wages As String)
        Dim rivera = co.AddEmployee("1", "Rivera", code)
        For m = 4 To 6
            co.AddCheck(rivera, New Date(year, m, 15), 4000D, code)
        Next
        co.ChoosePeriod(co.StateTab, year, 2)
        Dim group = co.ChooseState(state)

        Dim opened As String = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  opened = f.GetType.Name
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    f.Close()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Equal(screen, opened)
        Assert.Contains(wages, text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    ''' <summary>
    ''' New York's NYS-45 (the state tab gives the state's name) takes the quarter's state
    ''' withholding deposit, entered on the tax deposit screen (whose state list gives the code), off
    ''' the tax withheld.
    ''' </summary>
    <Fact>
    Public Sub NewYorkNYS45_SubtractsTheStateDepositOfTheDepositScreen()
        Dim rivera = co.AddEmployee("1", "Rivera", "NY")
        co.AddCheck(rivera, New Date(2024, 5, 15), 4000D, "NY", (PR_DeductionDefault._StateWT, 200D))
        Using db = co.Context()
            ' The bank account and payee other programs keep, and the deposit kinds the program's start adds.
            db.Main_CheckingAccounts.InsertOnSubmit(New Main_CheckingAccounts With {.BankName = "First Bank", .AccountType = 1, .LastCheckNumber = 1000})
            db.PR_TaxDepositPayeeInformation.InsertOnSubmit(New PR_TaxDepositPayeeInformation With {.PayeeName = "NYS Tax Department", .AddressLine1 = "", .AddressLine2 = "", .AddressLine3 = ""})
            For Each t In {(27, "Federal Tax Deposit"), (31, "State Withholding"), (35, "Local Tax"), (38, "Federal Electronic Deposit")}
                db.ExecuteCommand("INSERT INTO PR_Descriptions (Id, CodeID, Description) VALUES ({0}, 3, {1})", t.Item1, t.Item2)
            Next
            db.SubmitChanges()
        End Using
        Dim deposits = DirectCast(GetType(MainFormPR).GetProperty("ActPR_TaxDeposit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(co.Main), C1.Win.C1Ribbon.RibbonItem)
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_TaxDeposit AndAlso f.Tag Is Nothing Then
                                  f.Tag = "adding"
                                  f.BeginInvoke(New Action(Sub() GetType(PR_TaxDeposit).GetMethod("ActAdd_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})))
                              ElseIf TypeOf f Is PR_AddNewTaxDeposit AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim dep = DirectCast(f, PR_AddNewTaxDeposit)
                                  dep.C1DateEdit1.Value = New Date(2024, 6, 14)
                                  dep.ComboBox2.Text = "2024"
                                  dep.ComboBox3.SelectedIndex = 1
                                  dep.ComboBox1.SelectedValue = CLng(PR_TaxDepositTypeDefault._State_Withholding)
                                  dep.ComboBox5.SelectedItem = "NY"
                                  dep.C1Combo1.SelectedIndex = 0
                                  dep.TextBox2.Focus()
                                  dep.TextBox2.Text = "150.00"
                                  dep.TextBox1.Focus()
                                  Company.Later(f, dep.ActOK)
                              ElseIf TypeOf f Is PR_TaxDeposit AndAlso co.Context().PR_TaxInformation.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() GetType(C1.Win.C1Ribbon.RibbonItem).GetMethod("PerformClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(deposits, Nothing))

        Dim shown As String() = Nothing
        OpenReturn("New York", 0, 2024, 2, Sub(f)
                                                shown = TaxFormCompany.Shown(f, "TextBox25", "TextBox27", "TextBox29")
                                                f.BeginInvoke(Sub() f.Close())
                                            End Sub)
        ' Withheld, deposited, balance due.
        Assert.Equal({"200.00", "150.00", "50.00"}, shown)
    End Sub

    ''' <summary>Virginia's VA-15: the company and year it shows and the amounts typed into it are printed to PDF.</summary>
    <Fact>
    Public Sub VirginiaVA15_PrintsTheCompanyAndTheAmountsTyped()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Virginia")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of VA_15)(f)
                                                  f.BeginInvoke(Sub()
                                                                    For Each box In {("TextBox12", "1250"), ("TextBox13", "75.5"), ("TextBox14", "1325.5")}
                                                                        f.Controls.Find(box.Item1, True).Single.Text = box.Item2
                                                                    Next
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(6)))

        Assert.Contains("Sample Payroll Co", text)
        Assert.Contains("2024", text)
        Assert.Contains("1,250.00", text)
        Assert.Contains("1,325.50", text)
    End Sub

    ''' <summary>California's DE 88 marks the payment type chosen (the third here) in its upper box and in its lower box.</summary>
    <Fact>
    Public Sub CaliforniaDE88_MarksTheThirdPaymentTypeInBothBoxes()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("California")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of CA_DE88)(f)
                                                  f.BeginInvoke(Sub()
                                                                    DirectCast(f.Controls.Find("RadioButton2", True).Single, RadioButton).Checked = True
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(i) i.Name = "RibbonButton7")))

        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(text, "\bX\b").Count)
    End Sub

    ''' <summary>Hawaii's HW-14 marks the quarter's box, and prints the year as it shows it.</summary>
    <Fact>
    Public Sub HawaiiHW14_MarksTheQuartersBox()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Hawaii")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of HI_HW_14_19)(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(i) i.Name = "RibbonButton98")))

        Assert.Matches("\bX\b", text)
        Assert.Matches("\b2024\b", text)
    End Sub

    ''' <summary>
    ''' North Carolina's NCUI 101: the quarter's wages, the taxable part up to the state's base and
    ''' the contribution at the state's rate, with the amounts typed into the boxes left for them;
    ''' printed to PDF.
    ''' </summary>
    <Fact>
    Public Sub NorthCarolinaNCUI101_TotalsTheQuartersContributions_AndPrintsThem()
        co.AddStateRates("North Carolina", 2024, (1S, 1.0F), (2S, 31400.0F))
        Dim rivera = co.AddEmployee("1", "Rivera", "NC")
        For m = 4 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 4000D, "NC")
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("North Carolina")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of NC_NCUI_101)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox10", "TextBox13", "TextBox15", "TextBox16")
                                                  f.BeginInvoke(Sub()
                                                                    For Each box In {"TextBox17", "TextBox18", "TextBox19", "TextBox26", "TextBox31"}
                                                                        f.Controls.Find(box, True).Single.Text = "0"
                                                                    Next
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Equal({"1", "12,000.00", "12,000.00", "120.00"}, shown)
        Assert.Contains("12,000.00", text)
        Assert.Contains("120.00", text)
    End Sub

    ''' <summary>
    ''' Idaho's TAX026 lists the employees whose unemployment state is Idaho (their SUI code ID) with
    ''' the quarter's wages, and prints them; an employee of another state is not on it.
    ''' </summary>
    <Fact>
    Public Sub IdahoTAX026_ListsTheStatesEmployeesWithTheQuartersWages_AndPrintsThem()
        Dim rivera = co.AddEmployee("1", "Rivera", "ID")
        Dim chen = co.AddEmployee("2", "Chen", "CA")
        For m = 4 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 2000D, "ID")
            co.AddCheck(chen, New Date(2024, m, 15), 1500D, "CA")
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Idaho")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of ID_TAX026)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox10")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(1)))

        Assert.Equal({"6,000.00"}, shown)
        Assert.Contains("Rivera", text)
        Assert.Contains("6,000.00", text)
        Assert.DoesNotContain("Chen", text)
    End Sub

    ''' <summary>New Hampshire's NHES lists the employees of the state with the quarter's wages on its wage page, and prints them.</summary>
    <Fact>
    Public Sub NewHampshireNHES_ListsTheStatesEmployeesWithTheQuartersWages_AndPrintsThem()
        Dim rivera = co.AddEmployee("1", "Rivera", "NH")
        Dim chen = co.AddEmployee("2", "Chen", "CA")
        For m = 4 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 2500D, "NH")
            co.AddCheck(chen, New Date(2024, m, 15), 1500D, "CA")
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("New Hampshire")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of NH_NHES)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox13", "TextBox37")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.Equal({"7,500.00", "7,500.00"}, shown)
        Assert.Contains("RIVERA", text.ToUpper)
        Assert.DoesNotContain("CHEN", text.ToUpper)
    End Sub

    ''' <summary>
    ''' Oregon's statewide transit tax return (STT-A, from the state group's menu) totals the
    ''' quarter's wages of the pay lines whose state other tax is Oregon's (code OR); its print shows the
    ''' company.
    ''' </summary>
    <Fact>
    Public Sub OregonSTT_TotalsTheQuartersWagesUnderTheStatesTransitTax()
        Dim rivera = co.AddEmployee("1", "Rivera", "OR")
        For m = 4 To 6
            Dim check = co.AddCheck(rivera, New Date(2024, m, 15), 3000D, "OR")
            Using db = co.Context()
                db.PR_PayInformation.Single(Function(x) x.PostID = check).StateOtherCode = "OR"
                db.SubmitChanges()
            End Using
        Next
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Oregon")

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of OR_STT_A_19)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox9")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, DirectCast(group.Items(5), C1.Win.C1Ribbon.RibbonMenu).Items(2)))

        Assert.Equal({"9,000.00"}, shown)
        Assert.Contains("Sample Payroll Co", text)
    End Sub
    ''' <summary>
    ''' The state totals the returns share take the state by its name while the checks hold its
    ''' code: all of an employee's checks of the quarter withhold for the state, and the employee
    ''' paid three times is one row whose wages use up the year's unemployment base together.
    ''' </summary>
    <Fact>
    Public Sub StateTotals_MatchTheStatesCode_AndTakeEachEmployeesChecksTogether()
        Dim rivera = co.AddEmployee("1", "Rivera", "AZ")
        For m = 1 To 3
            co.AddCheck(rivera, New Date(2024, m, 15), 2000D, "AZ", (PR_DeductionDefault._StateWT, 60D))
        Next

        Assert.Equal(180D, GetStateDeductionAmountExept1099ForAllEmployees(New Date(2024, 1, 1), New Date(2024, 3, 31), "Arizona", PR_DeductionDefault._StateWT))
        Assert.Equal(180D, GetStateDeductionAmountExept1099(New Date(2024, 1, 1), New Date(2024, 3, 31), "Arizona", PR_DeductionDefault._StateWT))
        Using grid As New C1.Win.C1FlexGrid.C1FlexGrid
            Assert.Equal(6000D, FillEmployeeSUIWages(grid, New Date(2024, 1, 1), New Date(2024, 3, 31), "Arizona", 5000D))
            Assert.Equal(2, grid.Rows.Count)
            Assert.Equal({"Rivera", "6,000.00", "1,000.00", "5,000.00"}, {grid(1, 2), grid(1, 5), grid(1, 6), grid(1, 7)})
        End Using
    End Sub
End Class
