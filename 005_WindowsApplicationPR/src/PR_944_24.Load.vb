' Builds the year-specific 944 form screen: it fills company, preparer and signer fields, computes
' the yearly tax lines from payroll data, and prints the filled pages to a temporary PDF. On load,
' the text box arrays and the month collection are set up first, because the later steps write
' through them. RetrieveGeneralInfomation then fills the identity fields, and Calculate944 fills
' the tax lines. Calculate944 ends by calling ReCalculate_944, which derives the totals and the
' balance or overpayment. ReCalculate_944 runs again whenever TextBox70 is edited, so every
' derived line is read back from the text boxes rather than kept in variables.
Imports System.Resources
Imports System.IO
Imports System.Linq
Imports WELSANOR
Imports C1.Win.C1Ribbon
Imports C1.Win.C1FlexGrid


Partial Friend Class PR_944_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_944_24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Only 2024 has form images here; for any other g_Year the picture boxes keep whatever
        ' background they already had.
        Select Case g_Year
            Case 2024
                Me.C1PictureBox1.BackgroundImage = My.Resources._24_f944_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._24_f944_2
                Me.C1PictureBox4.BackgroundImage = My.Resources._24_f944_v
        End Select
        ' Must run before Calculate944, because GetTaxLiability writes each month's total through
        ' Months(1..12).
        Call GetMounthCollections()
        ' The nine boxes take one EIN character each, in order, and the five boxes below take the
        ' phone number; RetrieveGeneralInfomation indexes both arrays, so they must be assigned
        ' before it runs.
        myTextBoxArray1 = {TextBox1, TextBox8, TextBox20, TextBox23, TextBox24, TextBox53, TextBox54, TextBox55, TextBox56}
        myTextBoxArray4 = {TextBox38, TextBox31, TextBox32, TextBox33, TextBox34}
        Call RetrieveGeneralInfomation()
        Call Calculate944()
    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub RetrieveGeneralInfomation()
        Dim strTemp As String = String.Empty
        Try
            Dim myCompanyInfor As Hashtable
            myCompanyInfor = New Hashtable
            ' The hashtable is filled by integer key; the keys used below (0 EIN, 1 name, 2 dba, 3
            ' address, 5 city, 6 state, 7 zip, 12 to 14 signer) are the ones this form reads.
            Call RetrieveCompanyInfomation(myCompanyInfor)
            '---prepare company information into 944,941 state form
            strTemp = myCompanyInfor(0)
            ' Len treats a missing value as length 0, so a company with no EIN skips the
            ' per-character split.
            If Len(strTemp) <> 0 Then
                strTemp = Trim(strTemp)
                strTemp = Replace(strTemp, "-", "")
                Dim k As Integer
                ' Dashes are removed first, so "12-3456789" becomes nine digits, one per box;
                ' Math.Min stops at the shorter of the string and the nine boxes, so extra
                ' characters are dropped.
                For k = 0 To Math.Min(strTemp.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(k).Text = strTemp(k).ToString
                Next
            End If
            TextBox2.Text = myCompanyInfor(1) 'cp name
            TextBox3.Text = myCompanyInfor(2) 'dba name
            TextBox4.Text = myCompanyInfor(3) 'address
            TextBox5.Text = myCompanyInfor(5) 'city
            TextBox6.Text = myCompanyInfor(6) 'state
            TextBox7.Text = myCompanyInfor(7) 'zip code 
            TextBox29.Text = myCompanyInfor(1) 'cp name
            TextBox30.Text = myCompanyInfor(0) 'cp ein
            TextBox160.Text = myCompanyInfor(0) 'cp ein
            TextBox159.Text = myCompanyInfor(1) 'cp name
            TextBox158.Text = myCompanyInfor(2) 'dba name
            TextBox157.Text = myCompanyInfor(3) 'address
            TextBox156.Text = myCompanyInfor(5) 'city
            TextBox155.Text = myCompanyInfor(6) 'state
            TextBox154.Text = myCompanyInfor(7) 'zip code 

            '---prepare preparer information into 941 state form
            Dim myPreparerInfor As Hashtable
            myPreparerInfor = New Hashtable
            Call RetrievePreparerInformation(myPreparerInfor)
            TextBox36.Text = myPreparerInfor(17) 'last name
            TextBox37.Text = myPreparerInfor(18) 'first name
            strTemp = myPreparerInfor(19) 'phone
            strTemp = Trim(strTemp)
            Dim n As Integer
            ' A phone longer than five characters goes whole into the first box; five or fewer are
            ' spread one character per box, so a five-character value fills all five boxes.
            If strTemp.Length > 5 Then
                myTextBoxArray4(0).Text = strTemp
            Else
                For n = 0 To strTemp.Length - 1
                    myTextBoxArray4(n).Text = strTemp(n).ToString
                Next
            End If
            ' The setup flag chooses whether the signer's name and title come from the company
            ' record (keys 12 to 14) or the preparer record (keys 20 to 22).
            If Utility.g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                'Signing information
                TextBox39.Text = myCompanyInfor(12) 'last
                TextBox40.Text = myCompanyInfor(13) 'first
                TextBox41.Text = myCompanyInfor(14) 'title
            Else
                TextBox39.Text = myPreparerInfor(20) 'last
                TextBox40.Text = myPreparerInfor(21) 'first
                TextBox41.Text = myPreparerInfor(22) 'title
            End If
            TextBox43.Text = myPreparerInfor(0) 'preparer EIN
            TextBox44.Text = myPreparerInfor(2) 'preparer name
            TextBox45.Text = myPreparerInfor(3) 'dba name
            TextBox46.Text = myPreparerInfor(5) 'eid 
            TextBox47.Text = myPreparerInfor(23) 'date
            TextBox48.Text = myPreparerInfor(24) 'amount
            TextBox49.Text = myPreparerInfor(7) 'firm Name
            TextBox52.Text = myPreparerInfor(6) 'firm ssn

        Catch ex As Exception
            ' Any failure stops filling at that point, so fields after the failing one keep their
            ' previous text.
            MsgBox("Error in " & Me.Name & " : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub Calculate944()
        Dim datFirstDay, datLastDay As DateTime
        Dim dblTaxesDeposit As Decimal

        dblTaxesDeposit = 0
        ' The whole calendar year of g_Year is the reporting period for every query below.
        datFirstDay = New Date(g_Year, 1, 1)
        datLastDay = New Date(g_Year, 12, 31)

        '-----------------------------------------------------------------------------
        'line 2
        '-----------------------------------------------------------------------------
        '---Federal income tax withheld from wages, tips, and other compensation
        Dim myDayWorkHour As Hashtable
        myDayWorkHour = New Hashtable
        ' GetSubjectWagesOfChecks fills the hashtable by key; keys 0, 1, 3, 5 and 6 feed the wage
        ' lines shown here.
        Call GetSubjectWagesOfChecks(datFirstDay, datLastDay, myDayWorkHour, PR_EmployeeType._941)

        TextBox9.Text = FormatNumber(myDayWorkHour(0), 2)
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(datFirstDay, datLastDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)
        TextBox11.Text = FormatNumber(myDayWorkHour(1), 2)
        TextBox13.Text = FormatNumber(myDayWorkHour(3), 2)
        TextBox15.Text = FormatNumber(myDayWorkHour(5), 2)
        TextBox17.Text = FormatNumber(myDayWorkHour(6), 2)

        '-----------------------------------------------------------------------------
        'line 5c
        '-----------------------------------------------------------------------------
        'SS EE
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateSS, 2)
        '-----------------------------------------------------------------------------
        'line 5d
        '-----------------------------------------------------------------------------
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateSS, 2)

        '-----------------------------------------------------------------------------
        'line 5e
        '-----------------------------------------------------------------------------
        'ME Hi EE
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * g_dblRateMed, 2)

        '-----------------------------------------------------------------------------
        'line 5f
        '-----------------------------------------------------------------------------
        'ME Addit Hi EE
        TextBox18.Text = FormatNumber(Decimal.Parse(TextBox17.Text) * g_dblRateAddHiMed, 2)

        '-----------------------------------------------------------------------------
        'line 5g
        '-----------------------------------------------------------------------------
        TextBox19.Text = FormatNumber(Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox18.Text), 2)
        CheckBox1.Checked = IIf(Decimal.Parse(TextBox19.Text) = 0, True, False)

        '-----------------------------------------------------------------------------
        'line 7
        '-----------------------------------------------------------------------------
        TextBox21.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox19.Text), 2)
        TextBox71.Text = TextBox21.Text

        '-----------------------------------------------------------------------------
        'line 13
        '-----------------------------------------------------------------------------
        If Decimal.Parse(TextBox71.Text) < m_dblMaxLine_5 Then
            CheckBox4.Checked = True
        Else
            CheckBox5.Checked = True
            GetTaxLiability(datFirstDay, datLastDay)
            If TextBox69.Text <> "" AndAlso Decimal.Parse(TextBox69.Text) <> Decimal.Parse(TextBox71.Text) Then
                TextBox22.Text = FormatNumber(Decimal.Parse(TextBox69.Text) - Decimal.Parse(TextBox21.Text), 2)
            End If
        End If
        'line12
        '-----------------------------------------------------------------------------
        dblTaxesDeposit = GetTaxesDepositPaid(g_Year, datFirstDay, datLastDay, PR_Subject._FWT, String.Empty, 0)

        TextBox89.Text = FormatNumber(dblTaxesDeposit, 2)

        Call ReCalculate_944()
    End Sub

    '*********************************************************************************************************************
    '*  Sum the tax liability for each month and put it into the month TextBoxes.
    '*********************************************************************************************************************
    Private Sub GetTaxLiability(ByVal datFirstDay As DateTime, ByVal datLastDay As DateTime)
        ' Arrays run 0..13 by 0..32, but only months 1 to 12 and days 1 to 31 are read, so each
        ' cell is one calendar day of one month.
        Dim decRate4Wages1(13, 32) As Decimal
        Dim decRate5Wages1(13, 32) As Decimal
        Dim decRate4Wages2(13, 32) As Decimal
        Dim decRate5Wages2(13, 32) As Decimal
        Dim decRate3Wages(13, 32) As Decimal
        Dim datDay As DateTime
        Dim decTotal, decTaxes, decFWT, decMonthTotal As Decimal
        Dim intMonth, intDay As Integer
        Try
            Call GetTaxLiabilityForEmployee(datFirstDay, datLastDay, decRate4Wages1, decRate5Wages1, decRate4Wages2, decRate5Wages2, decRate3Wages, 0, True)
            decTaxes = 0
            decMonthTotal = 0
            decTotal = 0
            decFWT = 0
            For intMonth = 1 To 12
                decMonthTotal = 0
                For intDay = 1 To 31
                    ' Days with no wages in any bucket are skipped, so withholding on such a day
                    ' adds nothing to the month.
                    If decRate4Wages1(intMonth, intDay) <> 0 Or decRate5Wages1(intMonth, intDay) <> 0 Or decRate4Wages2(intMonth, intDay) <> 0 Or decRate5Wages2(intMonth, intDay) <> 0 Or decRate3Wages(intMonth, intDay) <> 0 Then
                        ' Each bucket is rounded to cents on its own, halves away from zero,
                        ' before summing; for example, 0.125 becomes 0.13 in each bucket rather
                        ' than after the sum.
                        decTaxes = Math.Round(decRate4Wages1(intMonth, intDay) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + _
                                   Math.Round(decRate4Wages2(intMonth, intDay) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + _
                                   Math.Round(decRate5Wages1(intMonth, intDay) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + _
                                   Math.Round(decRate5Wages2(intMonth, intDay) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + _
                                   Math.Round(decRate3Wages(intMonth, intDay) * m_dblRate3, 2, MidpointRounding.AwayFromZero)
                        ' The date is built as month/day/year under the invariant culture, so the
                        ' user's regional settings do not change how it is read.
                        datDay = Date.Parse(intMonth.ToString & "/" & intDay.ToString & "/" & g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        decFWT = GetFederalDeductionAmount(datDay, datDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)
                        ' FormatNumber turns the day total into two-decimal text, which is
                        ' converted back to Decimal on the add, so each day is added already
                        ' rounded to cents.
                        decMonthTotal = decMonthTotal + FormatNumber(decTaxes + decFWT, 2)
                    End If
                Next
                Months(intMonth).Text = FormatNumber(decMonthTotal, 2)
                decTotal = decTotal + FormatNumber(decMonthTotal, 2)
            Next
            TextBox69.Text = FormatNumber(decTotal, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    '*********************************************************************************************************************
    '*  按照月份把TextBox存在一个聚合中，方便设置。
    '*********************************************************************************************************************
    Private Sub GetMounthCollections()
        ' Insertion order sets the month, so the first box added is January and the twelfth is
        ' December.
        Months.Add(TextBox57)
        Months.Add(TextBox58)
        Months.Add(TextBox59)
        Months.Add(TextBox60)
        Months.Add(TextBox61)
        Months.Add(TextBox62)
        Months.Add(TextBox63)
        Months.Add(TextBox64)
        Months.Add(TextBox65)
        Months.Add(TextBox66)
        Months.Add(TextBox67)
        Months.Add(TextBox68)
    End Sub

    '*************************************************************************************************
    'Check the inputed value is decimal number.
    '*************************************************************************************************
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox70.KeyPress
        ' Allows digits, control keys such as backspace, and the period; every other key,
        ' including the minus sign, is discarded.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub

    '*************************************************************************************************
    'Make adjustment after input and ReCalculation the taxes difference.
    '*************************************************************************************************
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox70.Leave
        Dim decTemp As Decimal
        Try
            ' A value such as "12.345" becomes 12.34, because Math.Round defaults to rounding
            ' halves to even, and is shown with exactly two decimals.
            decTemp = CDec(sender.Text)
            sender.Text = (Math.Round(decTemp, 2)).ToString("F2")
        Catch Ex As Exception
            ' Text that is not a number clears the box instead of leaving invalid input.
            sender.Text = ""
        Finally
            ' Runs in Finally, so the totals are refreshed whether or not the input was valid.
            Call ReCalculate_944()
        End Try

    End Sub

    Private Sub ReCalculate_944()
        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)
        TextBox21.Text = FormatNumber((ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text)), 2)
        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text), 2)
        TextBox71.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox70.Text), 2)
        'Calculating TextBox27.Text.
        If ToDecimal(TextBox71.Text) > ToDecimal(TextBox89.Text) Then
            TextBox27.Text = FormatNumber(ToDecimal(TextBox71.Text) - ToDecimal(TextBox89.Text), 2)
            TextBox153.Text = TextBox27.Text
            ' With a balance due there is no overpayment, so its field is cleared and both of its
            ' option boxes are unchecked and disabled.
            TextBox28.Text = ""
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else
            ' Equal amounts also land here, giving an overpayment of 0.00 and a voucher amount of
            ' 0.00.
            TextBox28.Text = FormatNumber(ToDecimal(TextBox89.Text) - ToDecimal(TextBox71.Text), 2)
            TextBox27.Text = ""
            TextBox153.Text = "0.00"
            ' CheckBox3 is the default choice whenever an overpayment line is shown; both boxes
            ' become selectable.
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the focus moves to the next field; it has no Handles clause, so it
    ''' runs only for controls it is attached to.
    ''' </summary>
    Private Sub PR_941_20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Call System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        ' Clears the document first, so pages from an earlier print do not carry over.
        Me.C1PdfDocument1.Clear()
        Dim strSignFolder As String = g_strDatabasePath & g_strMyCompanyID & "\SignaturePic\"
        ' The file name is fixed in the company's signature folder and is deleted once the viewer
        ' returns, so each print overwrites and then removes the same file.
        Dim strPDFFileName As String = strSignFolder & "941.pdf"
        If Not IO.Directory.Exists(strSignFolder) Then IO.Directory.CreateDirectory(strSignFolder)

        Try
            Call PrintPage_1()
            Call PrintPage_2()
            ' The voucher page is added only when there is an amount to pay in TextBox153.
            If Decimal.Parse(TextBox153.Text) > Decimal.Zero Then
                Call PrintPage_V()
            End If
            Me.C1PdfDocument1.Save(strPDFFileName)
            ' Blocks until the opened viewer process ends, so the file still exists while it is
            ' being viewed.
            Call StartAndWaitProcess(strPDFFileName)
        Catch ex As Exception
            MsgBox("Error in printing: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Runs after success or failure, so neither the temporary PDF nor the drawn pages stay
            ' behind.
            If File.Exists(strPDFFileName) Then
                My.Computer.FileSystem.DeleteFile(strPDFFileName)
            End If
            Me.C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
