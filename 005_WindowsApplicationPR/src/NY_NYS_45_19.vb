' Fills a quarterly state payroll return form when the form loads, and closes it on Cancel. Load
' applies the program's visual style and then calls RetrieveInfomation, which reads the globals
' g_strState, g_Year and g_Quarter. From these it works out the quarter's date range and fills the
' boxes section by section: state IDs, monthly employee counts, unemployment wages and
' contributions, withholding, deposits, and the balance or overpayment. Later boxes are computed
' by parsing the formatted text of earlier boxes, so the steps must run in their written order.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports C1.Win.C1Command
Imports AxAcroPDFLib


Partial Friend Class NY_NYS_45_19
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub NY_NYS_45_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Derived amounts come from box text such as "1,234". Double.Parse accepts the group
    ''' separators that FormatNumber inserts, but it sees the already-rounded values, not the raw
    ''' results.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim Str_StateID As String
        Dim CompanyInfo As Hashtable
        Dim Str_Quarter As String

        Str_StateID = g_strState
        TextBox1.Text = GetStateID(Str_StateID, PR_StateIDType._SUIID)
        TextBox2.Text = GetStateID(Str_StateID, PR_StateIDType._SWTID)
        TextBox39.Text = TextBox2.Text

        CompanyInfo = New Hashtable
        RetrieveCompanyInfomation(CompanyInfo)

        TextBox3.Text = CStr(CompanyInfo(1))
        Dim Str_Year As String = CStr(g_Year)
        Str_Quarter = CStr(g_Quarter)
        ' Clears only the box for the current quarter. A quarter value outside 1 to 4 leaves all
        ' four boxes untouched.
        Select Case Str_Quarter
            Case 1
                TextBox4.Text = ""
            Case 2
                TextBox5.Text = ""
            Case 3
                TextBox6.Text = ""
            Case 4
                TextBox7.Text = ""
        End Select
        ' Takes the last two digits of the year, e.g. "2019" gives "19".
        TextBox8.Text = Mid(Str_Year, 3, 2)

        Dim StartMonthDate As Date
        Dim EndMonthDate As Date
        Dim StartQuarterDate As Date
        Dim EndQuarterDate As Date
        Dim dblRate As Decimal

        ' The quarter's first month is 3q-2, so quarter 3 starts on July 1.
        StartQuarterDate = New Date(CInt(Val(Str_Year)), CInt(3 * Val(Str_Quarter) - 2), 1)
        ' Adding two months to the start month gives the first day of the quarter's last month;
        ' one more month minus one day gives its last day. For quarter 4 this is Dec 1, then Jan 1
        ' of the next year, then Dec 31, which avoids building a month 13.
        EndQuarterDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        '1.
        StartMonthDate = StartQuarterDate
        ' Each monthly count covers day 1 through day 12 of that month. The start month is at most
        ' 10, so Month+1 and Month+2 stay within the year.
        EndMonthDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month, 12)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(StartMonthDate, EndMonthDate, Str_StateID, 0)

        StartMonthDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month + 1, 1)
        EndMonthDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month + 1, 12)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(StartMonthDate, EndMonthDate, Str_StateID, 0)

        StartMonthDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month + 2, 1)
        EndMonthDate = New Date(StartQuarterDate.Year, StartQuarterDate.Month + 2, 12)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(StartMonthDate, EndMonthDate, Str_StateID, 0)

        '2.
        '3.
        dblRate = GetStateSetupInfo(g_Year, Str_StateID, PR_STATE_Info.SetupWageCap)
        ' The unemployment rate is shown with three decimals and later divided by 100 as a
        ' percentage. The dblRate value read just above is the wage cap passed to the taxable-wage
        ' query.
        TextBox32.Text = FormatNumber(GetStateSetupInfo(g_Year, Str_StateID, PR_STATE_Info.SetupUI), 3)

        TextBox12.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(StartQuarterDate, EndQuarterDate, Str_StateID), 0)
        TextBox14.Text = FormatNumber(GetStateTaxableWagesForSUI(StartQuarterDate, EndQuarterDate, Str_StateID, dblRate, Nothing), 0)
        ' Excess wages are total subject wages minus taxable wages, using both rounded
        ' whole-dollar figures.
        TextBox13.Text = FormatNumber(Double.Parse(TextBox12.Text) - Double.Parse(TextBox14.Text), 0)
        ' Example: 10,000 taxable at rate 3.125 gives 10,000 * 3.125 / 100 = 312.50.
        TextBox15.Text = FormatNumber(Double.Parse(TextBox14.Text) * Double.Parse(TextBox32.Text) / 100, 2)
        ' ReEmploymentServiceFundRate is applied as a plain fraction, without dividing by 100.
        TextBox16.Text = FormatNumber(Double.Parse(TextBox14.Text) * ReEmploymentServiceFundRate, 2)
        TextBox17.Text = ""
        TextBox18.Text = FormatNumber(Double.Parse(TextBox15.Text) + Double.Parse(TextBox16.Text), 2)

        '4.
        TextBox19.Text = ""
        TextBox20.Text = TextBox18.Text

        '5.
        Dim TotalSWH As Decimal
        Dim Total As Decimal
        Dim NYC As Decimal

        ' The three amounts are read back after this call, shown, and summed into TextBox25.
        GetNYWitholdingTaxInformation(TotalSWH, Total, NYC, StartQuarterDate, EndQuarterDate)

        TextBox22.Text = FormatNumber(TotalSWH, 2)
        TextBox23.Text = FormatNumber(Total, 2)
        TextBox24.Text = FormatNumber(NYC, 2)
        TextBox25.Text = FormatNumber(TotalSWH + Total + NYC, 2)

        '6.
        Dim DecAMT As Decimal
        TextBox26.Text = ""

        DecAMT = 0
        ' Deposits are the sum of state withholding and local deposits for the quarter.
        DecAMT = GetTaxesDepositPaid(g_Year, StartQuarterDate, EndQuarterDate, PR_Subject._SWT, Str_StateID, 0) + GetTaxesDepositPaid(g_Year, StartQuarterDate, EndQuarterDate, PR_Subject._Local, Str_StateID, 0)
        TextBox27.Text = FormatNumber(DecAMT, 2)
        TextBox28.Text = TextBox27.Text

        ' Only one of TextBox29 or TextBox30 is written; a tie writes 0.00 into TextBox29.
        If Double.Parse(TextBox25.Text) >= Double.Parse(TextBox27.Text) Then
            TextBox29.Text = FormatNumber(Double.Parse(TextBox25.Text) - Double.Parse(TextBox27.Text), 2)
        Else
            TextBox30.Text = FormatNumber(Double.Parse(TextBox27.Text) - Double.Parse(TextBox25.Text), 2)
        End If

        '7.
        If TextBox20.Text.Length > 0 And TextBox29.Text.Length > 0 Then
            TextBox33.Text = FormatNumber(Double.Parse(TextBox20.Text) + Double.Parse(TextBox29.Text), 2)
        Else
            If TextBox20.Text.Length > 0 Then
                TextBox33.Text = FormatNumber(Double.Parse(TextBox20.Text), 2)
            End If
            If TextBox29.Text.Length > 0 Then
                TextBox33.Text = FormatNumber(Double.Parse(TextBox29.Text), 2)
            End If
        End If

        StartMonthDate = StartQuarterDate
        EndMonthDate = EndQuarterDate
        ' The employee count is taken again over the whole quarter, and a count below 6 calls
        ' AddEmployeeSUIInfo.
        If GetNumberOfEmployeesSubjecttoSUIForState(StartMonthDate, EndMonthDate, Str_StateID, 0) < 6 Then
            Call AddEmployeeSUIInfo()
        End If

    End Sub


End Class
