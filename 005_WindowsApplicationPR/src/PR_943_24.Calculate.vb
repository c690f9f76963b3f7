' Fills a Form 943 payroll screen in two passes. RetrieveGeneralInfomation copies company and
' preparer details from hashtables with integer keys into text boxes. Calculate943 works out the
' yearly tax lines for g_Year and chooses the balance-due or overpayment boxes. Calculate943
' passes amounts from line to line through the text boxes themselves: each result is written with
' FormatNumber to two decimals and read back with Decimal.Parse or ToDecimal, so later lines use
' the rounded, displayed values.
Imports VB = Microsoft.VisualBasic


Partial Friend Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' TextBox48, TextBox49 and TextBox154–TextBox160 get a second copy of the company EIN, name,
    ''' trading name, address, city, state and zipcode that the Part 1 boxes also show.
    ''' </summary>
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox455 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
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
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Boxes indexed from 0 that take the preparer identifier one character per box. At least as
    ''' many boxes as characters, up to five, must exist before RetrieveGeneralInfomation runs.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox
    ''' <summary>
    ''' Boxes indexed from 0 that take the digits of g_Year one per box, so a four-digit year needs
    ''' four boxes.
    ''' </summary>
    Dim myTextBoxArray2() As TextBox

    ''' <summary>
    ''' Any exception, including an index past the end of either box array, skips the rest of the
    ''' assignments and only shows a message box.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim l_strMstT2 As String = String.Empty
        Dim l_intCount As Integer
        Try
            Dim l_hstbCompanyInfo As Hashtable
            l_hstbCompanyInfo = New Hashtable
            RetrieveCompanyInfomation(l_hstbCompanyInfo)

            'Part1
            TextBox1.Text = l_hstbCompanyInfo.Item(0)    'EIN
            TextBox2.Text = l_hstbCompanyInfo.Item(1)    'Company Name
            TextBox3.Text = l_hstbCompanyInfo.Item(2)    'Trading Name
            TextBox4.Text = l_hstbCompanyInfo.Item(3)    'Company Address
            TextBox5.Text = l_hstbCompanyInfo.Item(5)    'City
            TextBox6.Text = l_hstbCompanyInfo.Item(6)    'State
            TextBox7.Text = l_hstbCompanyInfo.Item(7)    'Zipcode

            'FORM 943
            l_strMstT2 = g_Year.ToString    '"2016"
            ' Each character of the year string goes to the box at the same index, for example
            ' "2016" puts "2" in box 0 and "6" in box 3.
            For l_intCount = 0 To l_strMstT2.Length - 1
                myTextBoxArray2(l_intCount).Text = l_strMstT2.Chars(l_intCount).ToString
            Next
            TextBox48.Text = l_hstbCompanyInfo.Item(1)
            TextBox49.Text = l_hstbCompanyInfo.Item(0)
            TextBox160.Text = l_hstbCompanyInfo.Item(0)
            TextBox159.Text = l_hstbCompanyInfo.Item(1)
            TextBox158.Text = l_hstbCompanyInfo.Item(2)
            TextBox157.Text = l_hstbCompanyInfo.Item(3)
            TextBox156.Text = l_hstbCompanyInfo.Item(5)
            TextBox155.Text = l_hstbCompanyInfo.Item(6)
            TextBox154.Text = l_hstbCompanyInfo.Item(7)

            Dim l_hstbPreparer As New Hashtable
            RetrievePreparerInformation(l_hstbPreparer)
            TextBox34.Text = l_hstbPreparer.Item(17)
            TextBox35.Text = l_hstbPreparer.Item(18)
            l_strMstT2 = l_hstbPreparer.Item(19)

            'SSN
            l_strMstT2 = Trim(l_strMstT2)
            ' A trimmed value longer than five characters goes whole into the first box. A value
            ' of up to five characters is spread one character per box, so "12345" fills boxes 0
            ' to 4, and an empty value fills none.
            If l_strMstT2.Length > 5 Then
                myTextBoxArray1(0).Text = l_strMstT2
            Else
                For l_intCount = 0 To l_strMstT2.Length - 1
                    myTextBoxArray1(l_intCount).Text = l_strMstT2.Chars(l_intCount).ToString
                Next
            End If
            TextBox443.Text = l_hstbPreparer.Item(0)
            TextBox43.Text = l_hstbPreparer.Item(2)
            ' The global setup flag decides whether the signer name comes from company key 13 or
            ' preparer key 21.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox41.Text = l_hstbCompanyInfo.Item(13)
            Else
                TextBox41.Text = l_hstbPreparer.Item(21)
            End If
            ' Four preparer fields are joined with two spaces between each, so empty fields still
            ' leave their separators.
            TextBox44.Text = l_hstbPreparer.Item(3) & "  " & l_hstbPreparer.Item(5) & "  " & l_hstbPreparer.Item(23) & "  " & l_hstbPreparer.Item(24)
            TextBox46.Text = l_hstbPreparer.Item(7)
            TextBox442.Text = l_hstbPreparer.Item(6)

        Catch ex As Exception
            ' The exception message is appended to the fixed prefix text and shown with the
            ' g_MSGText caption.
            MsgBox("ã¨ã©ã¼ç¼ç" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub

    Private Sub Calculate943()
        ' The wage, deduction, liability and deposit figures all cover January 1 to December 31 of
        ' g_Year.
        Dim l_dtmStartDate As Date = New Date(g_Year, 1, 1)   '"2013/01/01"
        Dim l_dtmEndDate As Date = New Date(g_Year, 12, 31)   '"2013/12/31"
        Dim l_dblAmount941_7_Pay_1stO3rd As Decimal = 0.0R
        Dim l_dblAmount941_7_Pay_2ndO4th As Decimal = 0.0R
        Dim l_dblAmount941_11 As Decimal = 0.0R

        Dim l_dtmQuarterOneFrom As Date = New Date(g_Year, 1, 1)   '"2013/01/01"
        Dim l_dtmQuarterOneTo As Date = New Date(g_Year, 3, 31)   '"2013/03/31"

        'Line2
        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(l_dtmQuarterOneFrom, l_dtmQuarterOneTo, 2)

        'Line3
        Get943SubjestWagesInfo(l_dtmStartDate, l_dtmEndDate, l_dblAmount941_7_Pay_1stO3rd, l_dblAmount941_7_Pay_2ndO4th, l_dblAmount941_11)

        ' These three text boxes become the inputs for the rate lines below, so the rates apply to
        ' the two-decimal displayed amounts.
        TextBox9.Text = FormatNumber(l_dblAmount941_7_Pay_1stO3rd, 2)
        TextBox11.Text = FormatNumber(l_dblAmount941_7_Pay_2ndO4th, 2)
        TextBox13.Text = FormatNumber(l_dblAmount941_11, 2)

        'Line3a
        TextBox10.Text = FormatNumber(Decimal.Parse(TextBox9.Text) * g_dblRateSS, 2)    '62 311.66 * 12.4% = 7728.15
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateMed, 2)

        ' The additional Medicare amount is the TextBox13 wages times g_dblRateAddHiMed.
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateAddHiMed, 2)

        'Line6
        TextBox15.Text = FormatNumber(GetFederalDeductionAmount(l_dtmStartDate, l_dtmEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._943), 2)

        'Line6
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text), 2)

        'TaxLiability

        GetTaxLiability(l_dtmStartDate, l_dtmEndDate, l_dblAmount941_7_Pay_1stO3rd, l_dblAmount941_7_Pay_2ndO4th, l_dblAmount941_11)

        'Line7
        TextBox18.Text = TextBox16.Text
        If ToDecimal(TextBox440.Text) > ToDecimal(TextBox18.Text) Then
            TextBox17.Text = FormatNumber(ToDecimal(TextBox440.Text) - ToDecimal(TextBox18.Text), 2)
            TextBox18.Text = TextBox440.Text
        End If

        'Line8
        TextBox455.Text = TextBox18.Text

        'Line11
        TextBox460.Text = FormatNumber(GetTaxesDepositPaid(g_Year, l_dtmStartDate, l_dtmEndDate, PR_Subject._Agricultural, "", 0), 2)
        'Part 3
        If Decimal.Parse(TextBox455.Text) > Decimal.Parse(TextBox460.Text) Then 'line9
            ' Tax above deposits is a balance due shown in TextBox20 and TextBox153, with both
            ' refund checkboxes cleared and locked. Equal amounts take the Else branch, which
            ' gives a 0.00 overpayment. For example, 500.00 tax with 650.00 deposited puts 150.00
            ' in TextBox47.
            TextBox20.Text = FormatNumber(Decimal.Parse(TextBox455.Text) - Decimal.Parse(TextBox460.Text), 2)
            TextBox153.Text = TextBox20.Text
            TextBox47.Text = String.Empty
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else                                                    'line10
            TextBox47.Text = FormatNumber(Decimal.Parse(TextBox460.Text) - Decimal.Parse(TextBox455.Text), 2)
            TextBox153.Text = "0.00"
            TextBox20.Text = String.Empty
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If

        ' Below g_dblAmount943LimitBox_11 the method returns before Part 4, so CheckBox4 and
        ' CheckBox5 keep their earlier state.
        If Decimal.Parse(TextBox455.Text) < g_dblAmount943LimitBox_11 Then Exit Sub
        'Part 4
        If ComboBox1.SelectedIndex = 0 Then
            ' Only index 0 checks CheckBox5. Any other index, including -1 when nothing is
            ' selected, checks CheckBox4. Neither box is unchecked here.
            CheckBox5.Checked = True
        Else
            CheckBox4.Checked = True
        End If

    End Sub

End Class
