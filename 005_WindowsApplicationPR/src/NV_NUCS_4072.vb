' Fills a form with one state's unemployment figures for the quarter named by g_Year and
' g_Quarter. Loading applies the program style and then calls RetrieveInfomation. That method
' works out the quarter dates, loads company details, counts employees subject to SUI for each
' month and for the whole quarter, and fills in wage totals and the amounts derived from them.
' Later boxes are computed by parsing earlier ones, so the order in which boxes are filled
' matters.
Partial Friend Class NV_NUCS_4072
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Percent rates that are multiplied by the taxable-wage total and divided by 100 to give the
    ''' two tax amounts.
    ''' </summary>
    Dim dblUI_Rate, dblCEP_Rate As Single

    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub NV_NUCS_4072_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub RetrieveInfomation()

        Dim dtEndDate As Date
        Dim dtPeriodInQuarterEndDate As Date
        Dim dtPeriodInQuarterStartDate As Date
        Dim dtStartDate As Date
        Dim dtStart_Period, dtEnd_Period As Date
        Dim strState As String = g_strState
        Dim dblTemp As Single
        Dim ht As New Hashtable
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter

        ' Quarter Q starts in month 3Q-2, so quarter 2 of 2021 gives 04/01/2021; Val turns a
        ' non-numeric year or quarter into 0, which makes the Date constructor throw.
        dtStartDate = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Takes the first day of the quarter's last month, adds a month and subtracts a day to
        ' reach that month's last day: 06/01 to 07/01 to 06/30. Month + 2 stays within 12 because
        ' no quarter starts later than October.
        dtEndDate = New Date(dtStartDate.Year, dtStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        dtPeriodInQuarterStartDate = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1).AddMonths(3)
        ' One month past the quarter end, shown in TextBox7: 07/31 for quarter 2, while for
        ' quarter 4 AddMonths rolls into January of the next year.
        dtPeriodInQuarterEndDate = New Date(dtStartDate.Year, dtStartDate.Month + 2, 1).AddMonths(2).AddDays(-1)


        '~~> Retrieve company information
        Call RetrieveCompanyInfomation(ht)
        TextBox9.Text = ht(0) 'lngCompanyID
        TextBox2.Text = ht(1)  'strCompanyName
        TextBox3.Text = ht(3)
        TextBox4.Text = ht(4)
        TextBox5.Text = ht(5) & "," & ht(6) & " " & ht(7)
        TextBox1.Text = GetStateID(strState, PR_StateIDType._SUIID)

        TextBox6.Text = dtEndDate.ToString("MM/dd/yy")
        TextBox7.Text = dtPeriodInQuarterEndDate.ToString("MM/dd/yy")

        ' All three monthly windows are built from dtStartDate, giving 04/01-04/30, 05/01-05/31
        ' and 06/01-06/30 for quarter 2.
        dtStart_Period = dtStartDate
        dtEnd_Period = New Date(dtStartDate.Year, dtStartDate.Month + 1, 1).AddDays(-1)
        TextBox23.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtStart_Period, dtEnd_Period, strState, 0)  'lngEmployeeNumber1

        dtEnd_Period = New Date(dtStartDate.Year, dtStartDate.Month + 2, 1).AddDays(-1)
        dtStart_Period = New Date(dtStartDate.Year, dtStartDate.Month + 1, 1)

        TextBox24.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtStart_Period, dtEnd_Period, strState, 0)  'lngEmployeeNumber2

        dtStart_Period = New Date(dtStartDate.Year, dtStartDate.Month + 2, 1)
        dtEnd_Period = dtEndDate
        TextBox25.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtStart_Period, dtEnd_Period, strState, 0)  'lngEmployeeNumber3

        ' Counted over the whole quarter in one call rather than by adding up the three monthly
        ' counts.
        TextBox27.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtStartDate, dtEndDate, strState, 0)  'lngEmployeeNumber_4072 4072 added calculation of unique employees
        ' Read from the state setup and passed into the taxable-wage calculation, so it affects
        ' TextBox13 and every amount derived from it.
        dblTemp = GetStateSetupInfo(g_Year, strState, 2) '2021-04-04
        TextBox11.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtStartDate, dtEndDate, strState), 2)
        TextBox13.Text = FormatNumber(GetStateTaxableWagesForSUI(dtStartDate, dtEndDate, strState, dblTemp), 2) '2021-04-04

        ' Parses the formatted text back, so it works on figures already rounded to two decimals;
        ' Double.Parse accepts the group separators FormatNumber adds. Subject wages of 12,500.00
        ' and taxable wages of 10,000.00 give 2,500.00.
        TextBox12.Text = FormatNumber(Double.Parse(TextBox11.Text) - Double.Parse(TextBox13.Text), 2)
        ' With a rate of 2.5, taxable wages of 10,000.00 give 250.00.
        TextBox14.Text = FormatNumber(Double.Parse(TextBox13.Text) * dblUI_Rate / 100, 2)
        TextBox15.Text = FormatNumber(Double.Parse(TextBox13.Text) * dblCEP_Rate / 100, 2)
        TextBox16.Text = "0.20%"
        TextBox17.Text = "-"
        TextBox18.Text = "-"
        TextBox19.Text = "-"
        ' Must run after TextBox14 and TextBox15 are filled, because it parses both.
        TextBox20.Text = FormatNumber(Double.Parse(TextBox14.Text) + Double.Parse(TextBox15.Text), 2)

        ' Runs last, with the full quarter range.
        AddEmployeeSUIInfo(dtStartDate, dtEndDate)      '2014-03-20

    End Sub
End Class
