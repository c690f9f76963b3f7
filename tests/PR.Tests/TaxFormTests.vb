Imports System.Windows.Forms
Imports MelneRex.MelneRex
Imports WindowsApplication_PR

''' <summary>
''' The federal and state tax returns as the main window opens them from its ribbon for the year
''' and quarter chosen there, filled from the payroll checks of that period and printed to PDF.
''' </summary>
Public Class TaxFormTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A button of the federal tab, by its place in the tab's group (after the year and quarter boxes).</summary>
    Private Function FederalButton(ByVal index As Integer) As C1.Win.C1Ribbon.RibbonItem
        Return co.FederalTab.Groups(0).Items(index)
    End Function

    Private ReadOnly Property Button940 As C1.Win.C1Ribbon.RibbonItem
        Get
            Return FederalButton(3)
        End Get
    End Property

    <Fact>
    Public Sub Form940_TotalsTheYearsWagesUpToEachEmployeesFutaBase_AndPrintsThem()
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), 2026, 3000D)
        co.PayMonthly(co.AddEmployee("2", "Chen", "CA"), 2026, 1000D)
        co.ChoosePeriod(co.FederalTab, 2026, 4)

        Dim form As PR_940_26 = Nothing
        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  form = DirectCast(f, PR_940_26)
                                                  shown = {form.TextBox28.Text, form.TextBox58.Text, form.TextBox19.Text, form.TextBox20.Text}
                                                  f.BeginInvoke(Sub()
                                                                    form.ActPrint.PerformClick()
                                                                    form.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, Button940))

        ' Line 3 total payments, line 5 the part of each employee's pay above the 7,000 base, line 7
        ' the taxable FUTA wages and line 8 the tax at 0.6%.
        Assert.Equal({"48,000.00", "34,000.00", "14,000.00", "84.00"}, shown)
        Assert.True(form.IsDisposed OrElse Not form.Visible)
        Assert.Contains("48,000", text)
        Assert.Contains("14,000", text)
        Assert.Contains("84", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    <Fact>
    Public Sub Form943_TotalsTheFarmWorkersWagesAndTaxes_AndPrintsThem()
        co.PayMonthly(co.AddEmployee("1", "Chen", "CA", PR_EmployeeType._943), 2024, 1000D)
        ' A worker reported on the 941 is not on the farm workers' return.
        co.PayMonthly(co.AddEmployee("2", "Rivera", "CA"), 2024, 3000D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_943_24)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox10", "TextBox11", "TextBox12", "TextBox15", "TextBox16")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(6)))

        ' Social security wages and tax (12.4%), Medicare wages and tax (2.9%), federal income tax
        ' withheld, total taxes.
        Assert.Equal({"12,000.00", "1,488.00", "12,000.00", "348.00", "1,200.00", "3,036.00"}, shown)
        ' The return prints the cents in their own box.
        Assert.Contains("3,036", text)
        Assert.Contains("1,488", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    ''' <summary>
    ''' The social security wage base of each year: a farm worker paid 230,000 in the year has
    ''' social security wages up to the year's base, Medicare wages on all of it and additional
    ''' Medicare wages above 200,000.
    ''' </summary>
    <Theory>
    <InlineData(2021, "142,800.00", "17,707.20")>
    <InlineData(2022, "147,000.00", "18,228.00")>
    <InlineData(2024, "168,600.00", "20,906.40")>
    <InlineData(2025, "176,100.00", "21,836.40")>
    Public Sub SocialSecurityWagesStopAtTheYearsWageBase(ByVal year As Integer, ByVal wageBase As String, ByVal tax As String)
        Dim worker = co.AddEmployee("1", "Chen", "CA", PR_EmployeeType._943)
        co.AddCheck(worker, New Date(year, 3, 15), 150000D, "CA")
        co.AddCheck(worker, New Date(year, 9, 15), 80000D, "CA")
        co.ChoosePeriod(co.FederalTab, year, 4)

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox10", "TextBox11", "TextBox12", "TextBox13", "TextBox14")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, FederalButton(6)))

        Assert.Equal({wageBase, tax, "230,000.00", "6,670.00", "30,000.00", "270.00"}, shown)
    End Sub

    ''' <summary>An employee's W-2 of a year, as the W-2 processing saves it (boxes 1 to 6, the first state line).</summary>
    Private Sub AddW2(ByVal employee As Long, ByVal year As Integer, ByVal wages As Decimal, ByVal withheld As Decimal, ByVal stateWithheld As Decimal,
                      Optional ByVal code12 As String = Nothing, Optional ByVal amount12 As Decimal = 0)
        Using db = co.Context()
            db.PR_W2Information.InsertOnSubmit(New PR_W2Information With {.EmpID = employee, .Year = year, .FieldVoid = False,
                .Field1 = wages, .Field2 = withheld, .Field3 = wages, .Field4 = wages * 0.062D, .Field5 = wages, .Field6 = wages * 0.0145D,
                .Field12_1Code = code12, .Field12_1 = If(code12 Is Nothing, CType(Nothing, Decimal?), amount12),
                .Field15_1 = "CA", .Field16_1 = wages, .Field17_1 = stateWithheld, .Field14b_1Code = "", .Field14b_2Code = "", .CreateDate = Date.Today})
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub FormW3_TotalsTheYearsW2sOfTheEmployeesOfOneKind_AndPrintsThem()
        AddW2(co.AddEmployee("1", "Rivera", "CA"), 2024, 36000D, 3600D, 1080D)
        Dim chen = co.AddEmployee("2", "Chen", "CA")
        AddW2(chen, 2024, 12000D, 1200D, 360D, "D", 500D)
        ' Another year's statement and a farm worker's are not on the 941 employees' W-3.
        AddW2(chen, 2023, 11000D, 1100D, 330D)
        AddW2(co.AddEmployee("3", "Ortiz", "CA", PR_EmployeeType._943), 2024, 9000D, 900D, 270D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_W3Report)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox2", "TextBox14", "TextBox15", "TextBox16", "TextBox17", "TextBox18", "TextBox19", "TextBox24", "TextBox26", "TextBox29", "TextBox30")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(11)))

        ' Number of W-2s, boxes 1 to 6, box 12a (deferred compensation, code D), the state, its
        ' wages (box 16) and income tax (box 17).
        Assert.Equal({"2", "48000.00", "4800.00", "48000.00", "2976.00", "48000.00", "696.00", "500.00", "CA", "48000.00", "1440.00"}, shown)
        Assert.Contains("48000.00", text)
        Assert.Contains("1440.00", text)
    End Sub

    <Fact>
    Public Sub FormW2_PrintsTheYearsStatementOfEachEmployee()
        AddW2(co.AddEmployee("1", "Rivera", "CA"), 2024, 36000D, 3600D, 1080D)
        AddW2(co.AddEmployee("2", "Chen", "CA"), 2024, 12000D, 1200D, 360D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim listed As String = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim w2 = DirectCast(f, PR_W2Report)
                                                  listed = w2.Label2.Text
                                                  ' The employee's copy B.
                                                  w2.CheckedListBox1.SetItemChecked(2, True)
                                                  f.BeginInvoke(Sub()
                                                                    w2.ActPrint.PerformClick()
                                                                    w2.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(9)))

        Assert.Equal("Total Record(s): 2", listed)
        ' Each statement: wages and federal withholding, social security and Medicare wages and tax,
        ' the state line.
        Assert.Contains("Rivera", text)
        Assert.Contains("$36,000.00   $3,600.00", text)
        Assert.Contains("$36,000.00   $2,232.00", text)
        Assert.Contains("CA                       $36,000.00   $1,080.00", text)
        Assert.Contains("Chen", text)
        Assert.Contains("$12,000.00   $1,200.00", text)
    End Sub

    <Fact>
    Public Sub FormW2c_StartsFromTheChosenEmployeesW2OfTheYear_AndPrintsTheCorrection()
        Dim rivera = co.AddEmployee("1", "Rivera", "CA")
        AddW2(rivera, 2024, 36000D, 3600D, 1080D)
        AddW2(rivera, 2023, 30000D, 3000D, 900D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim w2c = DirectCast(f, PR_W2c_23)
                                                  ' The employee is picked in the grid at the top.
                                                  w2c.C1FlexGrid6(0, 1) = rivera
                                                  shown = TaxFormCompany.Shown(f, "txtEmployeeLName", "txtEmployeeAddress1", "txtFederalID", "txtField1", "txtField2", "txtField3")
                                                  ' Box 1 as it was first reported, beside its correction.
                                                  w2c.TextBox6.Text = "35,000.00"
                                                  f.BeginInvoke(Sub()
                                                                    w2c.ActPrint.PerformClick()
                                                                    w2c.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(10)))

        Assert.Equal({"Rivera", "5 Elm St", "123456789", "36,000.00", "3,600.00", "36,000.00"}, shown)
        Assert.Contains("Rivera", text)
        Assert.Contains("35,000.00", text)
        Assert.Contains("36,000.00", text)
    End Sub

    ''' <summary>A 1099 of the year from payroll, as the 1099 processing saves it (its type, the total paid and the federal tax withheld).</summary>
    Private Sub Add1099(ByVal year As Integer, ByVal type As String, ByVal total As Decimal, ByVal federal As Decimal)
        Using db = co.Context()
            db.Main_1099.InsertOnSubmit(New Main_1099 With {.Year = year, .VendorID = 1, .Type1099 = type, .BoxNumber = "1", .Payroll = True,
                                                            .TotalAmount = total, .FederalAmount = federal, .CreateDate = Date.Today})
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub Form1096_TotalsTheYears1099sOfAtLeast600_AndPrintsThem()
        Dim type As String = Module_1099.list1099(0)
        Add1099(2024, type, 12000D, 0D)
        Add1099(2024, type, 650D, 65D)
        Add1099(2024, type, 400D, 0D)
        Add1099(2023, type, 5000D, 0D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As New List(Of String())
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Dim form1096 = DirectCast(f, PR_1096_23)
                                                  shown.Add(TaxFormCompany.Shown(f, "TextBox5", "TextBox6", "TextBox7"))
                                                  f.BeginInvoke(Sub()
                                                                    form1096.ActPrint.PerformClick()
                                                                    ' Ticked, the 1099s under 600 count too.
                                                                    form1096.CheckBox1.Checked = True
                                                                    shown.Add(TaxFormCompany.Shown(f, "TextBox5", "TextBox6", "TextBox7"))
                                                                    form1096.ActCancel.PerformClick()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, DirectCast(FederalButton(14), C1.Win.C1Ribbon.RibbonMenu).Items(3)))

        ' Number of forms, federal income tax withheld, total amount reported.
        Assert.Equal({"2", "65", "12,650"}, shown(0))
        Assert.Equal({"3", "65", "13,050"}, shown(1))
        Assert.Contains("12,650", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    <Fact>
    Public Sub Form941_TotalsTheQuartersWithholdingAndMonthlyLiability_AndPrintsThem()
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), 2022, 3000D)
        ' A farm worker is reported on the 943, not here.
        co.PayMonthly(co.AddEmployee("2", "Chen", "CA", PR_EmployeeType._943), 2022, 1000D)
        co.ChoosePeriod(co.FederalTab, 2022, 2)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_941_22)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11", "TextBox15", "TextBox10", "TextBox87", "TextBox119", "TextBox151", "TextBox152")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(4)))

        ' Line 2 wages, lines 5a and 5c the social security and Medicare wages, line 3 federal
        ' income tax withheld; the liability of each month of the quarter (the withholding with the
        ' employee's and employer's social security and Medicare) and of the quarter.
        Assert.Equal({"9,000.00", "9,000.00", "9,000.00", "900.00", "759.00", "759.00", "759.00", "2,277.00"}, shown)
        Assert.Contains("2,277", text)
        Assert.Contains("Sample Payroll Co", text)
    End Sub

    <Fact>
    Public Sub Form944_TotalsTheYearsWithholdingAndMonthlyLiability_AndPrintsThem()
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), 2024, 3000D)
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_944_24)(f)
                                                  shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11", "TextBox15", "TextBox10", "TextBox57", "TextBox62", "TextBox68", "TextBox69")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(7)))

        ' Line 1 wages, lines 4a and 4c the social security and Medicare wages, line 2 federal
        ' income tax withheld in the year; the liability of January, June and December (the
        ' withholding with both halves of social security and Medicare) and of the year.
        Assert.Equal({"36,000.00", "36,000.00", "36,000.00", "3,600.00", "759.00", "759.00", "759.00", "9,108.00"}, shown)
        Assert.Contains("9,108", text)
    End Sub

    ''' <summary>
    ''' The 941 of 2024 and of 2026 (their own versions): the quarter's wage lines and the liability of
    ''' each month on line 16, from the checks of the employees reported on the 941.
    ''' </summary>
    <Theory>
    <InlineData(2024, "PR_941_24")>
    <InlineData(2026, "PR_941_26")>
    Public Sub Form941_OfItsYear_TotalsTheWagesAndMonthlyLiability_AndPrintsThem(ByVal year As Integer, ByVal screen As String)
        co.PayMonthly(co.AddEmployee("1", "Rivera", "CA"), year, 3000D)
        co.PayMonthly(co.AddEmployee("2", "Chen", "CA", PR_EmployeeType._943), year, 1000D)
        co.ChoosePeriod(co.FederalTab, year, 2)

        Dim shown As String() = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.Equal(screen, f.GetType.Name)
                                                  shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11", "TextBox15", "TextBox87", "TextBox119", "TextBox151", "TextBox152")
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, FederalButton(4)))

        Assert.Equal({"9,000.00", "9,000.00", "9,000.00", "759.00", "759.00", "759.00", "2,277.00"}, shown)
        Assert.Contains("2,277", text)
    End Sub

    ''' <summary>
    ''' The 944's wage lines take each employee's checks of the year in order: social security wages
    ''' stop at the year's wage base, Medicare wages above the additional Medicare threshold are on
    ''' their own line.
    ''' </summary>
    <Fact>
    Public Sub Form944_SocialSecurityWagesStopAtTheWageBase_AndMedicareWagesAboveTheThresholdOweTheAdditionalTax()
        Dim rivera = co.AddEmployee("1", "Rivera", "CA")
        co.AddCheck(rivera, New Date(2024, 3, 15), 150000D, "CA")
        co.AddCheck(rivera, New Date(2024, 9, 15), 80000D, "CA")
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox9", "TextBox11", "TextBox15", "TextBox17")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, FederalButton(7)))

        Assert.Equal({"230,000.00", "168,600.00", "230,000.00", "30,000.00"}, shown)
    End Sub

    ''' <summary>
    ''' A check's federal income tax of each year by that year's percentage method (Form W-4 of
    ''' 2020 or later): 1,000 a week, single, is 52,000 a year less the 8,600 adjustment.
    ''' </summary>
    <Theory>
    <InlineData("2021", 87)>
    <InlineData("2022", 86)>
    <InlineData("2023", 84)>
    <InlineData("2024", 82)>
    Public Sub FederalWithholding_OfEachYear_ComesFromThatYearsTables(ByVal year As String, ByVal tax As Decimal)
        Assert.Equal(tax, Module_CreateCheck.CalculateFederalWithholding_Check(year, 1, "123-45-6789", 1000D, 1000D, 0, 0D, 0, "Weekly", 1, 0, False, "01/06/2020"))
    End Sub

    ''' <summary>Which screen a federal button opens for a year (and quarter): each year has its own version of the return.</summary>
    <Theory>
    <InlineData(3, 2021, 4, "PR_940_20")>
    <InlineData(3, 2024, 4, "PR_940_23")>
    <InlineData(3, 2025, 4, "PR_940_25")>
    <InlineData(4, 2021, 1, "PR_941_21")>
    <InlineData(4, 2021, 2, "PR_941_21_Q2")>
    <InlineData(4, 2022, 3, "PR_941_22")>
    <InlineData(4, 2023, 3, "PR_941_23")>
    <InlineData(4, 2025, 3, "PR_941_24")>
    <InlineData(4, 2026, 3, "PR_941_26")>
    <InlineData(6, 2021, 4, "PR_943_21")>
    <InlineData(6, 2023, 4, "PR_943_23")>
    <InlineData(6, 2024, 4, "PR_943_24")>
    <InlineData(6, 2026, 4, "PR_943_25")>
    <InlineData(7, 2023, 4, "PR_944_21")>
    <InlineData(7, 2024, 4, "PR_944_24")>
    <InlineData(7, 2025, 4, "PR_944_25")>
    <InlineData(7, 2026, 4, "PR_944_26")>
    <InlineData(10, 2022, 4, "PR_W2c")>
    <InlineData(10, 2025, 4, "PR_W2c_23")>
    <InlineData(10, 2026, 4, "PR_W2c_26")>
    <InlineData(12, 2023, 4, "PR_W3c_23")>
    <InlineData(12, 2024, 4, "PR_W3c_24")>
    Public Sub EachYearOpensItsOwnVersionOfTheReturn(ByVal button As Integer, ByVal year As Integer, ByVal quarter As Integer, ByVal screen As String)
        co.ChoosePeriod(co.FederalTab, year, quarter)
        Dim opened As New List(Of String)
        TaxFormCompany.Answering(Sub(f)
                                     opened.Add(f.GetType.Name)
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.FederalTab, FederalButton(button)))
        Assert.Equal({screen}, opened.ToArray)
    End Sub
    ''' <summary>The tax returns of the payroll program: the federal ones and those of the states.</summary>
    Private Shared Function TaxReturns() As IEnumerable(Of Type)
        Return GetType(MainFormPR).Assembly.GetTypes.Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso
            Text.RegularExpressions.Regex.IsMatch(t.Name, "^(PR_94[0-4]|PR_W[23]|PR_109[69]|(?!PR)[A-Z]{2}_|MODES$)") AndAlso
            t.GetProperty("ActCancel", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public) IsNot Nothing)
    End Function

    <Fact>
    Public Sub EveryReturnsExitButtonClosesIt()
        Utility.g_Year = 2024
        Utility.g_Quarter = 2
        Utility.g_strState = "California"
        Dim open As New List(Of String)
        For Each t In TaxReturns()
            Dim frm = DirectCast(Activator.CreateInstance(t, True), Form)
            ' Shown without waiting, so only the button's own handler can close it.
            TaxFormCompany.Answering(Sub(f)
                                     End Sub, Sub()
                                                  ' A return whose figures cannot be had still opens.
                                                  Try
                                                      frm.Show()
                                                      Application.DoEvents()
                                                  Catch ex As Exception
                                                  End Try
                                                  Dim exitButton = DirectCast(t.GetProperty("ActCancel", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(frm), Button)
                                                  exitButton.PerformClick()
                                                  Application.DoEvents()
                                              End Sub)
            If frm.Visible AndAlso Not frm.IsDisposed Then
                open.Add(t.Name)
                frm.Dispose()
            End If
            ' The fonts of the return and of its messages are let go here, on this thread, not by
            ' the finalizer while the next return draws.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Next
        Assert.Empty(open)
    End Sub
End Class
