' Fills a quarterly state payroll tax return form on load, using the state, year and quarter held
' in globals. RetrieveInfomation derives the quarter's dates, then fills each section with wages,
' tax, deposits already paid and balance due, and adds the balances into totals. It calls
' GetPayrollLocalityInformation twice, once for each local-tax row, before those rows' balances
' are computed. Many later values are parsed back from text boxes filled earlier, so a box must be
' filled before any sum that reads it.
Imports C1.Win.C1Ribbon
Imports System.Data.OleDb

Partial Class OR_OQ_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' ComboBox1 is filled before RetrieveInfomation runs, because that method reads
    ''' ComboBox1.SelectedIndex to decide whether to fill the monthly withholding boxes.
    ''' </summary>
    Private Sub OR_OQ_23_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetListDepositors(Me.ComboBox1)
        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()

        Dim strState As String = g_strState
        Dim htCompany As Hashtable = New Hashtable
        Dim intYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' Gives the first day of the quarter, for example quarter 3 gives month 3*3-2 = 7, so July
        ' 1. A quarter outside 1 to 4 gives a month outside 1 to 12, and the Date constructor
        ' throws.
        Dim _date As Date = New Date(CInt(Val(intYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' Goes to the first day of the quarter's last month, adds one month and steps back a day:
        ' for quarter 3, September 1, then October 1, then September 30.
        Dim _dateTo As Date = New Date(_date.Year, _date.Month + 2, 1).AddMonths(1).AddDays(-1)
        Dim _dateLocal1099 As Date = New Date(_date.Year, _date.Month + 2, 1).AddMonths(2).AddDays(-1)
        Dim _Date1 As Date

        Dim _Date2 As Date
        Dim SUTARate As Single = GetStateSetupInfo(g_Year, strState, PR_State.SUI_RATE)
        Dim FMLRate As Single = GetStateSetupInfo(g_Year, strState, PR_State.OverTimeRate)
        ' FormatNumber rounds each rate to the given digits, and the result converts back to
        ' Double. SUI and PFL rates are divided by 100 when used, but the WWF rate is used as it
        ' stands.
        Dim dblSUIRate As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 4)
        Dim dblWWFRate As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 2), 5)
        Dim dblTrimetRate As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 4), 4)
        Dim dblStatewideTransitRate As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 5), 4)
        Dim dblPFLRateEmployer As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 10), 2)
        Dim dblPFLRateEmployee As Double = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 11), 2)

        TextBox1.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox5.Text = TextBox1.Text
        TextBox2.Text = strQuarter
        TextBox6.Text = strQuarter
        ' Takes characters 3 and 4 of the year, so "2024" shows as "24".
        TextBox3.Text = Mid(intYear, 3, 2)
        TextBox7.Text = Mid(intYear, 3, 2)

        RetrieveCompanyInfomation(htCompany)

        ' The form shows the hashtable entries at keys 1 and 0 as RetrieveCompanyInfomation filled
        ' them.
        TextBox4.Text = htCompany(1)
        TextBox8.Text = htCompany(0)
        Dim dblSum As Double
        Dim dblSubjectWageForSui As Double
        Dim dblSubjectWageForFml As Double
        Dim dblFmlWage As Double
        Dim curTax As Decimal
        dblSum = FormatNumber(GetStateTotalSubjectWagesSUIPaid(_date, _dateTo, strState), 2)
        dblSubjectWageForSui = FormatNumber(GetStateTaxableWagesForSUI(_date, _dateTo, strState, SUTARate, Nothing), 2)
        dblSubjectWageForFml = FormatNumber(GetStateSubjestWagesForFML(_date, _dateTo, strState, FMLRate, Nothing), 2)
        dblFmlWage = FormatNumber(GetStateTotalSubjectWagesFMLPaid(_date, _dateTo, strState), 2)
        curTax = Nothing

        TextBox13.Text = FormatNumber(dblSum, 2)
        ' Wages above the SUI taxable amount: total 120,000.00 with 100,000.00 taxable shows
        ' 20,000.00.
        TextBox14.Text = FormatNumber(dblSum - dblSubjectWageForSui, 2)
        TextBox15.Text = FormatNumber(dblSubjectWageForSui, 2)
        TextBox16.Text = FormatNumber(dblSUIRate / 100, 4)
        ' The rate is a percent, so taxable wages of 10,000.00 at 2.4 give 10,000 * 2.4 / 100 =
        ' 240.00.
        TextBox17.Text = FormatNumber(dblSubjectWageForSui * dblSUIRate / 100, 2)
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._SUI, strState, 0L)
        TextBox18.Text = FormatNumber(curTax, 2)
        TextBox19.Text = 0
        ' The balance is parsed back from the displayed text, so it uses the rounded amounts that
        ' the form shows.
        TextBox20.Text = FormatNumber(Double.Parse(TextBox17.Text) - Double.Parse(TextBox18.Text), 2)

        TextBox21.Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(_date, _dateTo, strState), 2)
        TextBox26.Text = FormatNumber(GetStateDeductionAmountExept1099(_date, _dateTo, strState, PR_DeductionDefault._StateWT), 2)
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._SWT, strState, 0L)
        TextBox29.Text = FormatNumber(curTax, 2)
        TextBox32.Text = FormatNumber(Double.Parse(TextBox26.Text) - Double.Parse(TextBox29.Text), 2)

        ' Start at zero. The call below then writes the 97001 locality's subject amount, rate and
        ' tax into TextBox22, TextBox24 and TextBox27.
        TextBox22.Text = 0.0
        TextBox27.Text = 0.0
        Call GetPayrollLocalityInformation(_date, _dateTo, True)
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._Local, strState, 0L)
        TextBox30.Text = FormatNumber(curTax, 2)
        TextBox33.Text = FormatNumber(Double.Parse(TextBox27.Text) - Double.Parse(TextBox30.Text), 2)

        TextBox23.Text = 0.0
        TextBox28.Text = 0.0
        ' The False call handles the other localities, writing into TextBox23, TextBox25 and
        ' TextBox28.
        Call GetPayrollLocalityInformation(_date, _dateTo, False)
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._LocalOther, strState, 0L)
        TextBox31.Text = FormatNumber(curTax, 2)
        TextBox34.Text = FormatNumber(Double.Parse(TextBox28.Text) - Double.Parse(TextBox31.Text), 2)


        ' Splits the quarter into its three months, for example July 1 to 31, August 1 to 31 and
        ' September 1 to 30 for quarter 3.
        _Date1 = _date
        _Date2 = New Date(_date.Year, _date.Month + 1, 1).AddDays(-1)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(_Date1, _Date2, strState, 0)
        ' Monthly withholding is filled only when the first depositor option is selected.
        ' Otherwise TextBox43 to TextBox46 are left as they were.
        If ComboBox1.SelectedIndex = 0 Then
            TextBox43.Text = FormatNumber(GetStateDeductionAmountExept1099(_Date1, _Date2, strState, PR_DeductionDefault._StateWT), 2)
        End If

        _Date2 = New Date(_date.Year, _date.Month + 2, 1).AddDays(-1)
        _Date1 = New Date(_date.Year, _date.Month + 1, 1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(_Date1, _Date2, strState, 0)
        If ComboBox1.SelectedIndex = 0 Then
            TextBox44.Text = FormatNumber(GetStateDeductionAmountExept1099(_Date1, _Date2, strState, PR_DeductionDefault._StateWT), 2)
        End If

        _Date1 = New Date(_date.Year, _date.Month + 2, 1)
        _Date2 = _dateTo
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(_Date1, _Date2, strState, 0)
        If ComboBox1.SelectedIndex = 0 Then
            TextBox45.Text = FormatNumber(GetStateDeductionAmountExept1099(_Date1, _Date2, strState, PR_DeductionDefault._StateWT), 2)
        End If

        If ComboBox1.SelectedIndex = 0 Then
            TextBox46.Text = FormatNumber(Double.Parse(TextBox43.Text) + Double.Parse(TextBox44.Text) + Double.Parse(TextBox45.Text), 2)
        End If
        ' Integer.Parse needs each employee count to be plain integer text.
        TextBox12.Text = FormatNumber(Integer.Parse(TextBox9.Text) + Integer.Parse(TextBox10.Text) + Integer.Parse(TextBox11.Text), 0)


        ' The hours come back as minutes and are shown as hours text. Val reads only the leading
        ' number of that text when multiplying by the combined rate.
        Dim intMinutes As Integer = CalculateHours(_date, _dateTo)
        TextBox35.Text = ConvertMinutesToHours(intMinutes, True)
        TextBox36.Text = FormatNumber(dblTrimetRate + dblStatewideTransitRate, 4)
        TextBox37.Text = FormatNumber(Val(TextBox35.Text) * Double.Parse(TextBox36.Text), 2)
        '2021.Q1--------------
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._OtherEmploymentTax, strState, 0L)
        TextBox38.Text = FormatNumber(curTax, 2)
        TextBox39.Text = FormatNumber(Double.Parse(TextBox37.Text) - Double.Parse(TextBox38.Text), 2)

        TextBox51.Text = FormatNumber(GetSubjectWagesForSTT(_date, _dateTo), 2)
        TextBox52.Text = FormatNumber(GetPaymentsAmountForSTT(_date, _dateTo), 2)
        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._StateOther, strState, 0L)

        TextBox53.Text = FormatNumber(curTax, 2)
        TextBox54.Text = FormatNumber(Double.Parse(TextBox52.Text) - Double.Parse(TextBox53.Text), 2)

        ' Adds the balances for state withholding, STT and both local rows.
        TextBox40.Text = FormatNumber(Double.Parse(TextBox32.Text) + Double.Parse(TextBox54.Text) + Double.Parse(TextBox33.Text) + Double.Parse(TextBox34.Text), 2)

        ' The WWF rate is multiplied in directly, without dividing by 100. TextBox42 shows the SUI
        ' tax less this amount.
        TextBox41.Text = FormatNumber(dblSubjectWageForSui * dblWWFRate, 2)
        TextBox42.Text = FormatNumber(Double.Parse(TextBox17.Text) - Double.Parse(TextBox41.Text), 2)

        TextBox47.Text = Now.ToShortDateString

        'Page 2

        TextBox55.Text = FormatNumber(dblFmlWage, 2)

        TextBox56.Text = FormatNumber(dblFmlWage - dblSubjectWageForFml, 2)
        TextBox57.Text = FormatNumber(dblSubjectWageForFml, 2)
        ' Combined PFL rate: employee 0.4 and employer 0.6 give 0.0100. On 10,000.00 of subject
        ' wages, the shares are 40.00 and 60.00, for a total of 100.00.
        TextBox58.Text = FormatNumber((dblPFLRateEmployer + dblPFLRateEmployee) / 100, 4)
        TextBox59.Text = FormatNumber(dblSubjectWageForFml * dblPFLRateEmployee / 100, 2)
        TextBox60.Text = FormatNumber(dblSubjectWageForFml * dblPFLRateEmployer / 100, 2)
        TextBox61.Text = FormatNumber(Double.Parse(TextBox59.Text) + Double.Parse(TextBox60.Text), 2)

        curTax = GetTaxesDepositPaid(g_Year, _date, _dateTo, PR_Subject._PFL, strState, lngStateOR_PFL_ID)
        TextBox62.Text = FormatNumber(curTax, 2)
        TextBox63.Text = 0.0
        ' TextBox63 is set to zero above, so the balance is the total less deposits.
        TextBox64.Text = FormatNumber(Double.Parse(TextBox61.Text) - Double.Parse(TextBox62.Text) + Double.Parse(TextBox63.Text), 2)

        ' The grand total adds the combined state and local balances, the SUI balance, the PFL
        ' balance and the transit balance.
        TextBox50.Text = FormatNumber(Double.Parse(TextBox40.Text) + Double.Parse(TextBox20.Text) + Double.Parse(TextBox64.Text) + Double.Parse(TextBox39.Text), 2) '2024.Q3
    End Sub

    ''' <summary>
    ''' Reads the active locality rate for the year and the subject amount from CalculateLocalTax,
    ''' then writes the subject amount, rate and tax into the TriMet row (True) or the
    ''' other-locality row (False).
    ''' </summary>
    Private Sub GetPayrollLocalityInformation(ByVal datDate1 As Date, ByVal datDate2 As Date, Optional ByVal blnTriMetTax As Boolean = True)
        Dim curLocalTax As Decimal = 0
        Dim strSQL As String = String.Empty
        Dim curLocalRate As Decimal = 0
        Dim csDheduction As Decimal
        Dim intYear As Integer = datDate1.Year
        Dim lngTaxID As Long = 0
        Dim blnIsPercent As Boolean = False

        ' The TriMet row is the locality with ZIP 97001. False selects every other active
        ' locality.
        If blnTriMetTax Then
            strSQL = CStr("SELECT * FROM PR_State_Local " & _
            "Inner Join PR_Tax_Local on PR_Tax_Local.lngLocalTaxID = PR_State_Local.lngLocalID " & _
            "WHERE PR_State_Local.lngYear = @Year and PR_Tax_Local.strZip = '97001' AND PR_State_Local.blnActive = 1")
        Else
            strSQL = "SELECT * FROM PR_State_Local " &
                       "Inner Join PR_Tax_Local on PR_Tax_Local.lngLocalTaxID = PR_State_Local.lngLocalID " &
                       "WHERE PR_State_Local.lngYear = @Year AND PR_Tax_Local.strZip <> '97001' AND PR_State_Local.blnActive = 1"
        End If

        Using conLocal As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlServerCe.SqlCeCommand(strSQL, conLocal)
                cmd.Parameters.AddWithValue("@Year", g_Year)
                conLocal.Open()
                Try
                    Using sdr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader

                        ' Each row overwrites the rate, ID and percent flag, so only the last row
                        ' read is used. With no rows they stay 0, and the computed tax is 0.
                        Do While sdr.Read

                            curLocalRate = sdr.Item("curLocalTaxRate")
                            lngTaxID = sdr.Item("lngLocalTaxID")
                            blnIsPercent = sdr.Item("blnIsPercent")

                        Loop

                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    conLocal.Close()
                    ' This runs in Finally, so the boxes are written even after an error has been
                    ' shown. The connection is closed before CalculateLocalTax is called.
                    csDheduction = CalculateLocalTax(datDate1, datDate2, lngTaxID, g_strState, 0L)

                    If blnTriMetTax Then
                        TextBox22.Text = FormatNumber(csDheduction, 2)
                    Else
                        TextBox23.Text = FormatNumber(csDheduction, 2)
                    End If


                    If blnIsPercent = True Then

                        If blnTriMetTax Then
                            TextBox24.Text = FormatNumber(curLocalRate / 100, 6)
                        Else
                            TextBox25.Text = FormatNumber(curLocalRate / 100, 6)
                        End If


                        ' A percent rate is divided by 100: 50,000.00 at 0.8 gives 400.00. A digit
                        ' count of -1 makes FormatNumber use the regional default.
                        csDheduction = FormatNumber(csDheduction * curLocalRate / 100, -1)
                    Else

                        If blnTriMetTax Then
                            TextBox24.Text = FormatNumber(curLocalRate, 6)
                        Else
                            TextBox25.Text = FormatNumber(curLocalRate, 6)
                        End If

                        ' A non-percent rate multiplies the amount directly.
                        csDheduction = FormatNumber(csDheduction * curLocalRate, -1)
                    End If

                    If blnTriMetTax Then
                        TextBox27.Text = FormatNumber(csDheduction, 2)
                    Else
                        TextBox28.Text = FormatNumber(csDheduction, 2)
                    End If

                End Try
            End Using
        End Using

    End Sub

End Class
