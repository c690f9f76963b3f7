' Builds a quarterly state payroll tax return on a ribbon form. On load it fills the depositor
' list, restores the saved depositor type from an XML file, and then computes every figure into
' numbered text boxes. RetrieveInfomation works out the quarter's first and last day from the
' global year and quarter, then pulls rates, wages, withholding and deposits from shared helper
' routines. It writes each section as amount owed minus deposits paid.
' GetPayrollLocalityInformation runs once per locality table and writes its results straight into
' text boxes that RetrieveInfomation then reads back, so the order of the steps matters.
Imports C1.Win.C1Ribbon
Imports C1.Win.C1List
Imports EDI.Constant
Imports EDI.MapInfo
#Region "Imports for compiling purpose. Not remove."
Imports C1.Win.C1Command
#End Region
Partial Class OR_OQ
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Numbered text boxes hold every figure of the return; several later values are parsed back
    ''' out of earlier boxes rather than kept in variables.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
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
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Depositor type selector; only index 0 causes the monthly withholding boxes and their total
    ''' to be filled.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the list must be filled before the saved index is applied, since
    ''' SelectedIndex must fall inside the item count, and the index must be set before
    ''' RetrieveInfomation, which reads it.
    ''' </summary>
    Private Sub OR_OQ_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetListDepositors(Me.ComboBox1)

        Call GetScreenXMLInformation()
        Call RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Restores the depositor type from a per-company XML file under the database path; when the
    ''' file is absent the combo box keeps whatever selection the list fill left.
    ''' </summary>
    Private Sub GetScreenXMLInformation()
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & "DSTypeList.xml") Then
            Dim xdoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "DSTypeList.xml")

            Dim xEle00 = From item In xdoc.Descendants(XName.Get("Item", ""))

            ' Each Item element assigns the index in turn, so with several items the last one
            ' wins; Value reads the first DepositorType child of the item.
            For Each xe As XElement In xEle00
                Me.ComboBox1.SelectedIndex = CType(xe.Elements(XName.Get("DepositorType", "")).Value, Integer)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Computes the whole return for the global quarter and year. Each section follows one pattern:
    ''' amount owed, minus deposits fetched by GetTaxesDepositPaid for one subject, gives a balance
    ''' taken from the already rounded text, so it matches the figures shown.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strOfficialState As String = g_strState
        Dim htbAddressInfo As Hashtable
        Dim hdtStartDate, hdtEndDate As DateTime
        Dim hdtMonthStart, hdtMonthEnd As DateTime
        Dim strQuarter As String
        Dim strYear As String = g_Year
        Dim sngSUITaxesRate As Single
        Dim sngSpecialPayrollTaxRate As Single
        Dim sngWBFEmployerRate, sngWBFEmployeeRate As Single
        Dim dblTotalSubjectWagesSUIPaid, dblSubjectWagesForSUI As Decimal
        Dim dblSUIPaid As Decimal
        Dim sngMaximumSUIContributionRate As Single

        htbAddressInfo = New Hashtable
        strQuarter = g_Quarter
        ' Quarter q starts in month 3q-2, so quarter 3 starts on the first of July; a quarter
        ' outside 1 to 4 or a non-numeric year gives an invalid month or year, and the Date
        ' constructor throws.
        hdtStartDate = New Date(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' Takes the first of the quarter's third month, moves one month on and steps back a day:
        ' for quarter 4 that is December 1, then January 1 of the next year, then December 31, so
        ' AddMonths handles the year rollover.
        hdtEndDate = New Date(hdtStartDate.Year, hdtStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        sngMaximumSUIContributionRate = CSng(GetStateSetupInfo(g_Year, strOfficialState, PR_SetUp_Fields._MaximumSUIContributionRate))
        ' Rates are rounded through FormatNumber to four places (five for the special payroll
        ' rate) before becoming Single, so later products use the rounded values.
        sngSUITaxesRate = CSng(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxes_Fields._SUITaxRate), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        sngSpecialPayrollTaxRate = CSng(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxes_Fields._SpecialPayrollTaxRate), 5, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        sngWBFEmployerRate = CSng(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxes_Fields._WBFEmployerRate), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        sngWBFEmployeeRate = CSng(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxes_Fields._WBFEmployeeRate), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

        'fill into other textboxes
        TextBox1.Text = GetStateID(strOfficialState, PR_StateIDType._SWTID)
        ' The quarter label is the quarter digit, a Q, and characters 3 and 4 of the year string,
        ' so a four-digit year contributes its last two digits.
        TextBox2.Text = strQuarter & "Q" & Mid(strYear, 3, 2)

        ' The helper fills the hashtable by integer key; key 4 is never read here, and a missing
        ' key yields Nothing, which concatenates as an empty string.
        Call RetrieveCompanyInfomation(htbAddressInfo)

        TextBox4.Text = htbAddressInfo.Item(1)
        TextBox5.Text = htbAddressInfo.Item(2)
        TextBox6.Text = htbAddressInfo.Item(3)
        TextBox7.Text = htbAddressInfo.Item(5) & ", " & htbAddressInfo.Item(6) & "  " & htbAddressInfo.Item(7)
        TextBox8.Text = htbAddressInfo.Item(0)

        dblTotalSubjectWagesSUIPaid = GetStateTotalSubjectWagesSUIPaid(hdtStartDate, hdtEndDate, strOfficialState)
        dblSubjectWagesForSUI = GetStateTaxableWagesForSUI(hdtStartDate, hdtEndDate, strOfficialState, sngMaximumSUIContributionRate, Nothing)
        dblSUIPaid = 0D
        TextBox13.Text = FormatNumber(dblTotalSubjectWagesSUIPaid, 2)
        ' Excess wages are total subject wages minus the taxable portion; for example, 12,000.00
        ' subject and 10,000.00 taxable show 2,000.00.
        TextBox14.Text = FormatNumber(dblTotalSubjectWagesSUIPaid - dblSubjectWagesForSUI, 2)
        TextBox15.Text = FormatNumber(dblSubjectWagesForSUI, 2)
        ' The rate is held as a percent: 2.4 displays as 0.0240, and the next line's tax on
        ' 10,000.00 taxable wages is 240.00.
        TextBox16.Text = FormatNumber(sngSUITaxesRate / 100, 4)
        ' Decimal times Single is evaluated as Single in Visual Basic, so the tax carries Single
        ' precision before rounding to cents.
        TextBox17.Text = FormatNumber(dblSubjectWagesForSUI * sngSUITaxesRate / 100, 2)
        dblSUIPaid = GetTaxesDepositPaid(g_Year, hdtStartDate, hdtEndDate, PR_Subject._SUI, strOfficialState, 0)
        TextBox18.Text = FormatNumber(dblSUIPaid, 2)
        TextBox19.Text = "0.00"
        ' Double.Parse accepts the grouping separators FormatNumber inserts, so the balance comes
        ' from the displayed, rounded figures; a positive result means tax is still owed.
        TextBox20.Text = FormatNumber(Double.Parse(TextBox17.Text) - Double.Parse(TextBox18.Text), 2)

        TextBox21.Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(hdtStartDate, hdtEndDate, strOfficialState), 2)
        TextBox26.Text = FormatNumber(GetStateDeductionAmountExept1099(hdtStartDate, hdtEndDate, strOfficialState, PR_DeductionDefault._StateWT), 2)
        ' The same variable is reused for each subject's deposits, despite its SUI name.
        dblSUIPaid = GetTaxesDepositPaid(g_Year, hdtStartDate, hdtEndDate, PR_Subject._SWT, strOfficialState, 0)
        TextBox29.Text = FormatNumber(dblSUIPaid, 2)
        TextBox32.Text = FormatNumber(Double.Parse(TextBox26.Text) - Double.Parse(TextBox29.Text), 2)

        ' Zero defaults keep both boxes parseable when the locality table has no rows for the
        ' year, because GetPayrollLocalityInformation writes them only inside its read loop.
        TextBox22.Text = "0.00"
        TextBox27.Text = "0.00"
        ' True selects the first locality table and its boxes, False the other table; the balance
        ' below reads the tax box this call just wrote.
        Call GetPayrollLocalityInformation(hdtStartDate, hdtEndDate, True)
        dblSUIPaid = GetTaxesDepositPaid(g_Year, hdtStartDate, hdtEndDate, PR_Subject._Local, strOfficialState, 0)
        TextBox30.Text = FormatNumber(dblSUIPaid, 2)
        TextBox33.Text = FormatNumber(Double.Parse(TextBox27.Text) - Double.Parse(TextBox30.Text), 2)

        TextBox23.Text = "0.00"
        TextBox28.Text = "0.00"
        Call GetPayrollLocalityInformation(hdtStartDate, hdtEndDate, False)
        dblSUIPaid = GetTaxesDepositPaid(g_Year, hdtStartDate, hdtEndDate, PR_Subject._LocalOther, strOfficialState, 0)
        TextBox31.Text = FormatNumber(dblSUIPaid, 2)
        TextBox34.Text = FormatNumber(Double.Parse(TextBox28.Text) - Double.Parse(TextBox31.Text), 2)

        hdtMonthStart = hdtStartDate
        ' The first month runs from the quarter start to the day before the first of the next
        ' month; the second month is cut the same way, and the third ends at the quarter end.
        hdtMonthEnd = New Date(hdtStartDate.Year, hdtStartDate.Month + 1, 1).AddDays(-1)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(hdtMonthStart, hdtMonthEnd, strOfficialState, 0)
        ' Monthly withholding is filled only for depositor type index 0; for other types these
        ' boxes are left as they are and their total is skipped.
        If Me.ComboBox1.SelectedIndex = 0 Then
            TextBox43.Text = FormatNumber(GetStateDeductionAmountExept1099(hdtMonthStart, hdtMonthEnd, strOfficialState, PR_DeductionDefault._StateWT), 2)
        End If

        hdtMonthEnd = New Date(hdtStartDate.Year, hdtStartDate.Month + 2, 1).AddDays(-1)
        hdtMonthStart = New Date(hdtStartDate.Year, hdtStartDate.Month + 1, 1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(hdtMonthStart, hdtMonthEnd, strOfficialState, 0)
        If Me.ComboBox1.SelectedIndex = 0 Then
            TextBox44.Text = FormatNumber(GetStateDeductionAmountExept1099(hdtMonthStart, hdtMonthEnd, strOfficialState, PR_DeductionDefault._StateWT), 2)
        End If

        hdtMonthStart = New Date(hdtStartDate.Year, hdtStartDate.Month + 2, 1)
        hdtMonthEnd = hdtEndDate
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(hdtMonthStart, hdtMonthEnd, strOfficialState, 0)
        If Me.ComboBox1.SelectedIndex = 0 Then
            TextBox45.Text = FormatNumber(GetStateDeductionAmountExept1099(hdtMonthStart, hdtMonthEnd, strOfficialState, PR_DeductionDefault._StateWT), 2)
        End If


        If Me.ComboBox1.SelectedIndex = 0 Then
            TextBox46.Text = FormatNumber(Double.Parse(TextBox43.Text) + Double.Parse(TextBox44.Text) + Double.Parse(TextBox45.Text), 2)
        End If
        ' Employee counts for the three months are summed; Integer.Parse expects each count to be
        ' a plain integer in its text box.
        TextBox12.Text = FormatNumber(Integer.Parse(TextBox9.Text) + Integer.Parse(TextBox10.Text) + Integer.Parse(TextBox11.Text), 0)

        Dim intMinutes As Integer
        ' CalculateHours returns minutes for the quarter, which are converted to hour text for
        ' display.
        intMinutes = CalculateHours(hdtStartDate, hdtEndDate)
        ' The assessment step reads the whole hours back with Val, which stops at the colon.
        TextBox35.Text = ConvertMinutesToHours(intMinutes, True)

        TextBox36.Text = FormatNumber(sngWBFEmployerRate + sngWBFEmployeeRate, 4)
        ' Only whole hours count: for example, 1,500 whole hours at a combined rate of 0.0220
        ' gives 33.00.
        TextBox37.Text = FormatNumber(Val(TextBox35.Text) * Double.Parse(TextBox36.Text), 2)

        dblSUIPaid = GetTaxesDepositPaid(g_Year, hdtStartDate, hdtEndDate, PR_Subject._StateOther, strOfficialState, 0)
        TextBox38.Text = FormatNumber(dblSUIPaid, 2)
        TextBox39.Text = FormatNumber(Double.Parse(TextBox37.Text) - Double.Parse(TextBox38.Text), 2)

        ' The grand balance adds the SUI, withholding, both locality and hours-based balances; the
        ' special payroll tax below is not part of it.
        TextBox40.Text = FormatNumber(Double.Parse(TextBox20.Text) + Double.Parse(TextBox32.Text) +
                                         Double.Parse(TextBox33.Text) + Double.Parse(TextBox34.Text) + Double.Parse(TextBox39.Text), 2)

        ' Unlike the SUI rate, the special payroll rate is applied without dividing by 100, and
        ' the result is subtracted from the SUI tax in the next box.
        TextBox41.Text = FormatNumber(dblSubjectWagesForSUI * sngSpecialPayrollTaxRate, 2)
        TextBox42.Text = FormatNumber(Double.Parse(TextBox17.Text) - Double.Parse(TextBox41.Text), 2)
        ' Stamped with today's date in the current culture's short format.
        TextBox48.Text = Now.ToShortDateString
    End Sub

    ''' <summary>
    ''' Reads the locality setups for the global year from one of two tables, ordered by Code. For
    ''' each row it computes a base amount through CalculateLocalTax and the tax through the row's
    ''' rate. Every row overwrites the same boxes, so with several rows the figures for the last
    ''' Code are what remain.
    ''' </summary>
    Private Sub GetPayrollLocalityInformation(ByVal datDate1 As Date, ByVal datDate2 As Date, Optional ByVal blnTriMetTax As Boolean = True)
        Dim decLocalPercent As Decimal = 0
        Dim strSQL As String = String.Empty
        Dim yr As Integer = datDate1.Year
        If blnTriMetTax Then
            strSQL = "SELECT * FROM tblLocalSetups WHERE Year=@Year ORDER BY Code"
        Else
            strSQL = "SELECT * FROM tblOtherLocalitySetups WHERE Year=@Year ORDER BY Code"
        End If
        Using conn As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using dbCmd As New SqlServerCe.SqlCeCommand(strSQL, conn)
                ' The year parameter is passed as text built from g_Year.
                dbCmd.Parameters.AddWithValue("@Year", CStr(g_Year))
                Try
                    conn.Open()
                    Using reader As SqlServerCe.SqlCeDataReader = dbCmd.ExecuteReader
                        While reader.Read
                            ' The value returned for the setup record is shown as the base amount
                            ' and then multiplied by the rate.
                            decLocalPercent = CalculateLocalTax(datDate1, datDate2, CLng(reader("SetupRecordID")), g_strState, 0)
                            If blnTriMetTax Then
                                TextBox22.Text = FormatNumber(decLocalPercent, 2)
                            Else
                                TextBox23.Text = FormatNumber(decLocalPercent, 2)
                            End If
                            ' With ApplyMultipleRate, EmployerRate is a percent and is divided by
                            ' 100; otherwise TotalRate is used directly as a fraction. For
                            ' example, a base of 50,000.00 with EmployerRate 0.7 gives 350.00.
                            If reader("ApplyMultipleRate") Then
                                If blnTriMetTax Then
                                    TextBox24.Text = FormatNumber(reader("EmployerRate") / 100, 6)
                                Else
                                    TextBox25.Text = FormatNumber(reader("EmployerRate") / 100, 6)
                                End If
                                ' FormatNumber with -1 digits uses the regional default number of
                                ' decimals, and the text converts back to Decimal, so the tax is
                                ' rounded before it is formatted again for display.
                                decLocalPercent = FormatNumber(decLocalPercent * reader("EmployerRate") / 100, -1)
                            Else
                                If blnTriMetTax Then
                                    TextBox24.Text = FormatNumber(reader("TotalRate"), 6)
                                Else
                                    TextBox25.Text = FormatNumber(reader("TotalRate"), 6)
                                End If
                                decLocalPercent = FormatNumber(decLocalPercent * reader("TotalRate"), -1)
                            End If
                            If blnTriMetTax Then
                                TextBox27.Text = FormatNumber(decLocalPercent, 2)
                            Else
                                TextBox28.Text = FormatNumber(decLocalPercent, 2)
                            End If
                        End While
                    End Using
                Catch e As Exception
                    ' Any failure to open, read or compute is shown in a message box and ends the
                    ' loop, leaving the boxes with whatever was written so far.
                    MsgBox(e.Message)
                Finally
                    ' Close in Finally runs whether or not an error occurred.
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub

End Class
