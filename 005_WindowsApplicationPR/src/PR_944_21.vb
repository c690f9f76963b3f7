' Fills an annual employment-tax return form for g_Year and prints it to PDF. On load the form
' sets its page images, builds the month and digit-box arrays, fills the company and preparer
' boxes, and then runs Calculate944. Calculate944 reads the year's wages, withholding and
' deposits, and ReCalculate_944 then derives the totals and either the balance due or the
' overpayment. Each editable amount box reruns ReCalculate_944 when it loses focus, so the derived
' boxes follow the latest entries. ActPrint_Click draws the pages into C1PdfDocument1, adds the
' voucher page only when a balance is due, previews the file and deletes it.
Imports C1.C1Report
Imports C1.C1Pdf
Imports System.Drawing.Printing

Imports C1.Win.C1BarCode
Imports Microsoft.Win32


Partial Class PR_944_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_944_21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' Only 2023 has page images here; for any other year the picture boxes keep whatever
        ' background they already had.
        Select Case g_Year
            Case 2023
                Me.C1PictureBox1.BackgroundImage = My.Resources._23_f944_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._23_f944_2
                Me.C1PictureBox3.BackgroundImage = My.Resources._23_f944_3
                Me.C1PictureBox4.BackgroundImage = My.Resources._23_f944_v
        End Select

        ' This must run before Calculate944, because GetTaxLiability writes each month's total
        ' through Months.
        Call GetMounthCollections()

        ' These nine boxes take the federal ID one digit per box. RetrieveGeneralInfomation
        ' indexes into this array, so it has to exist before that call.
        myTextBoxArray1 = New TextBox() {TextBox1, TextBox8, TextBox20, TextBox23, TextBox24, TextBox53, TextBox54, TextBox55, TextBox56}

        ' These five boxes take the preparer title one character per box. They must be built
        ' before RetrieveGeneralInfomation fills them.
        myTextBoxArray4 = New TextBox() {TextBox38, TextBox31, TextBox32, TextBox33, TextBox34}

        'Retrieve Information of Company and Preparer
        Call RetrieveGeneralInfomation()
        Call Calculate944()

    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies company and preparer details from the two hashtables into the header boxes. The
    ''' business name and federal ID are written into several boxes so each place on the form
    ''' carries them. Any exception shows a message, and every box after the failing line stays
    ''' unfilled.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim strTemp As String = String.Empty
        Dim hashGeneralInfo As Hashtable
        Dim hashPreparer As Hashtable
        Try
            'Retrieve General Infomation
            hashGeneralInfo = New Hashtable
            RetrieveCompanyInfomation(hashGeneralInfo)
            strTemp = hashGeneralInfo.Item(eNumCompanyInfoColumns.eFederalID)
            ' Len returns 0 for Nothing as well as for an empty string, so a missing federal ID
            ' skips the digit boxes instead of failing on Trim.
            If Len(strTemp) <> 0 Then
                strTemp = Trim(strTemp)
                strTemp = Replace(strTemp, "-", "")
                ' Hyphens are removed so that each digit lands in its own box. Characters beyond
                ' the boxes of myTextBoxArray1 are not shown.
                For i As Integer = 0 To Math.Min(strTemp.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(i).Text = strTemp.Chars(i).ToString
                Next
            End If
            TextBox2.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox3.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eAddress1)
            TextBox4.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eState)
            TextBox5.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eCity)
            TextBox6.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eZip)
            TextBox7.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eOwnerName)
            TextBox29.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox30.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox76.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox75.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox160.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eFederalID)
            TextBox159.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eBusinessName)
            TextBox158.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eAddress1)
            TextBox157.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eState)
            TextBox156.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eCity)
            TextBox155.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eZip)
            TextBox154.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eOwnerName)

            'Retrieve Preparer Infomation
            hashPreparer = New Hashtable
            RetrievePreparerInformation(hashPreparer)
            TextBox36.Text = hashPreparer.Item(payApplyTo.ePayTo29)
            TextBox37.Text = hashPreparer.Item(payApplyTo.ePayTo30)
            'Title
            strTemp = hashPreparer.Item(payApplyTo.ePayTo31)
            ' Trim turns Nothing into an empty string, so the Length checks below work even when
            ' no title is stored.
            strTemp = Trim(strTemp)
            ' Spreads the trimmed title one character per box. An empty title fills none; one longer
            ' than the five boxes goes whole into the first.
            If strTemp.Length > 5 Then
                myTextBoxArray4(0).Text = strTemp
            Else
                For i As Integer = 0 To strTemp.Length - 1
                    myTextBoxArray4(i).Text = strTemp.Chars(i).ToString
                Next
            End If
            ' The global setup flag decides whose name, title and phone appear as signer: the
            ' company record's signer fields or the preparer's own.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                'signer is prepare company
                TextBox39.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eSignerName)
                TextBox40.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eSignerTitle)
                TextBox41.Text = hashGeneralInfo.Item(eNumCompanyInfoColumns.eSignerPhome)

            Else
                'signer is prepare people
                TextBox39.Text = hashPreparer.Item(payApplyTo.ePayTo33)
                TextBox40.Text = hashPreparer.Item(payApplyTo.ePayTo34)
                TextBox41.Text = hashPreparer.Item(payApplyTo.ePayTo35)
            End If
            TextBox43.Text = hashPreparer.Item(payApplyTo.ePayTo1)
            TextBox44.Text = hashPreparer.Item(payApplyTo.ePayTo3)
            TextBox45.Text = hashPreparer.Item(payApplyTo.ePayTo4)
            TextBox46.Text = hashPreparer.Item(payApplyTo.ePayTo6)
            TextBox47.Text = hashPreparer.Item(payApplyTo.ePayTo24)
            TextBox48.Text = hashPreparer.Item(payApplyTo.ePayTo25)
            TextBox49.Text = hashPreparer.Item(payApplyTo.ePayTo8)
            TextBox52.Text = hashPreparer.Item(payApplyTo.ePayTo7)
        Catch ex As Exception
            MsgBox(SET_941_MSG_6 + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the computed lines for the whole year from payroll data and then hands off to
    ''' ReCalculate_944 for the dependent totals. TextBox71 is compared here before ReCalculate_944
    ''' overwrites it with the net figure.
    ''' </summary>
    Private Sub Calculate944()
        Dim dateFirstDay As New DateTime(g_Year, 1, 1)
        Dim dateLastDay As New DateTime(g_Year, 12, 31)
        Dim hash As Hashtable
        Dim decPrevDeposit As Decimal = 0.0

        ' The end moves to 23:59 on 31 December so that checks dated on the last day, carrying a
        ' time of day, fall inside the range.
        dateLastDay = dateLastDay.AddHours(23)
        dateLastDay = dateLastDay.AddMinutes(59)

        hash = New Hashtable
        GetSubjectWagesOfChecks(dateFirstDay, dateLastDay, hash, PR_EmployeeType._941)

        TextBox9.Text = FormatNumber(hash.Item(PR_CalculationDataType.GrossWages), 2)
        TextBox10.Text = FormatNumber(Module_Calculation.GetFederalDeductionAmount(dateFirstDay, dateLastDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)

        TextBox11.Text = FormatNumber(hash.Item(PR_CalculationDataType.SocialSecurityWages), 2)
        TextBox13.Text = FormatNumber(hash.Item(PR_CalculationDataType.SocialSecurityTips), 2)
        TextBox15.Text = FormatNumber(hash.Item(PR_CalculationDataType.MedicareWages), 2)
        TextBox17.Text = FormatNumber(hash.Item(PR_CalculationDataType.MedicareAndTips), 2)

        ' Each tax is its wage box times a global rate. The multiplication reads back the
        ' formatted text, so the rate applies to the amount already rounded to cents.
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateSS, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateSS, 2)
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * g_dblRateMed, 2)
        TextBox18.Text = FormatNumber(Decimal.Parse(TextBox17.Text) * g_dblRateAddHiMed, 2)

        TextBox19.Text = FormatNumber(Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox18.Text), 2)
        ' When the summed tax is exactly zero, CheckBox1 is set. ReCalculate_944 then clears the
        ' four boxes from TextBox77 to TextBox80.
        CheckBox1.Checked = IIf(Decimal.Parse(TextBox19.Text) = 0, True, False)

        TextBox21.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox19.Text), 2)

        TextBox71.Text = TextBox21.Text
        ' Below the m_dblMaxLine_5 threshold only CheckBox4 is ticked, and no monthly breakdown is
        ' computed. At or above it, CheckBox5 is ticked and GetTaxLiability fills the month boxes
        ' and TextBox69.
        If Decimal.Parse(TextBox71.Text) < m_dblMaxLine_5 Then
            CheckBox4.Checked = True
        Else
            CheckBox5.Checked = True
            GetTaxLiability(dateFirstDay, dateLastDay)
            ' When the monthly total differs from the annual total, the gap goes to TextBox22.
            ' ReCalculate_944 adds it to TextBox21 to form TextBox25. For example, a monthly total
            ' of 2,600.10 against 2,600.00 gives 0.10, and TextBox25 becomes 2,600.10.
            If Decimal.Parse(TextBox69.Text) <> Decimal.Parse(TextBox71.Text) Then
                TextBox22.Text = FormatNumber(Decimal.Parse(TextBox69.Text) - Decimal.Parse(TextBox21.Text), 2)
            End If
        End If

        ' The year's FWT deposits prefill TextBox84. Because TextBox84 is also an editable amount
        ' box, a user can override this figure.
        decPrevDeposit = GetTaxesDepositPaid(g_Year, dateFirstDay, dateLastDay, PR_Subject._FWT, "", 0)
        TextBox84.Text = FormatNumber(decPrevDeposit, 2)

        ReCalculate_944()
    End Sub

    ''' <summary>
    ''' Builds the day-by-day liability for months 1 to 12 and days 1 to 31 from the arrays filled
    ''' by GetTaxLiabilityForEmployee. Index 0 of each array dimension is never read. The result
    ''' goes to Months(i) per month and to TextBox69 for the year. On an exception only a message is
    ''' shown, and TextBox69 keeps its earlier text.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        Dim pvMonthly(13, 32) As Decimal
        Dim pvTemp(13, 32) As Decimal
        Dim pvTips(13, 32) As Decimal
        Dim pvSSWages(13, 32) As Decimal
        Dim pvMedWages(13, 32) As Decimal

        Dim tempSS As Decimal
        Dim pvDay As Decimal
        Dim i As Integer
        Dim j As Integer
        Dim dateTemp As Date
        Dim dblTotalTax As Decimal
        Dim decFWT As Decimal

        Try
            GetTaxLiabilityForEmployee(datFirstDay, datLastDay, pvMonthly, pvTips, pvSSWages, pvMedWages, pvTemp, 0, True)

            tempSS = 0.0
            pvDay = 0.0
            dblTotalTax = 0.0
            decFWT = 0.0
            For i = 1 To 12
                pvDay = 0.0
                For j = 1 To 31
                    ' Days with nothing in any of the five arrays are skipped entirely, so their
                    ' date is never built or queried.
                    If pvMonthly(i, j) <> 0 Or pvTips(i, j) <> 0 Or pvSSWages(i, j) <> 0 Or pvMedWages(i, j) <> 0 Or pvTemp(i, j) <> 0 Then
                        ' Each component is rounded to cents on its own before summing, with
                        ' halves rounding away from zero. For example, 0.125 becomes 0.13 before
                        ' it is added.
                        tempSS = Math.Round(pvMonthly(i, j) * m_dblRate4, 2, MidpointRounding.AwayFromZero) +
                            Math.Round(pvSSWages(i, j) * m_dblRate4, 2, MidpointRounding.AwayFromZero) +
                            Math.Round(pvTips(i, j) * m_dblRate5, 2, MidpointRounding.AwayFromZero) +
                            Math.Round(pvMedWages(i, j) * m_dblRate5, 2, MidpointRounding.AwayFromZero) +
                            Math.Round(pvTemp(i, j) * m_dblRate3, 2, MidpointRounding.AwayFromZero)

                        ' The date is parsed as month/day/year with the invariant culture, so the
                        ' result does not depend on the machine's regional date format.
                        dateTemp = Date.Parse(i.ToString & "/" & j.ToString & "/" & g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        decFWT = GetFederalDeductionAmount(dateTemp, dateTemp, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)
                        ' Each day's tax plus that day's federal withholding is rounded to cents
                        ' before it is added. For example, 12.344 plus 10.00 adds 22.34. The month
                        ' total is therefore a sum of already-rounded days.
                        pvDay = pvDay + FormatNumber(tempSS + decFWT, 2)
                    End If
                Next

                Months(i).Text = FormatNumber(pvDay, 2)

                dblTotalTax = dblTotalTax + FormatNumber(pvDay, 2)
            Next
            TextBox69.Text = FormatNumber(dblTotalTax, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' The twelve boxes are added in calendar order, January first, so GetTaxLiability can address
    ''' them by month number.
    ''' </summary>
    Private Sub GetMounthCollections()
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

    ''' <summary>
    ''' Lets only digits, control keys such as Backspace, and the ReferText character into the
    ''' amount boxes. Setting Handled drops every other key.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox70.KeyPress,
        TextBox82.KeyPress, TextBox81.KeyPress, TextBox80.KeyPress, TextBox77.KeyPress, TextBox26.KeyPress, TextBox88.KeyPress, TextBox87.KeyPress, TextBox86.KeyPress, TextBox85.KeyPress, TextBox84.KeyPress, TextBox95.KeyPress, TextBox94.KeyPress, TextBox93.KeyPress, TextBox92.KeyPress, TextBox91.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar = ReferText) Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Normalises an amount box to two decimals when focus leaves it. Text that CDec cannot
    ''' convert, including an empty box, is cleared instead. Finally reruns ReCalculate_944 in every
    ''' case, so the totals follow the edit even when the input was rejected.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox70.Leave,
   TextBox82.Leave, TextBox81.Leave, TextBox80.Leave, TextBox77.Leave, TextBox26.Leave, TextBox88.Leave, TextBox87.Leave, TextBox86.Leave, TextBox85.Leave, TextBox84.Leave, TextBox95.Leave, TextBox94.Leave, TextBox93.Leave, TextBox92.Leave, TextBox91.Leave
        Dim decTemp As Decimal
        Try
            decTemp = CDec(sender.Text)
            sender.Text = Decimal.Round(decTemp, 2).ToString(FORMAT_NUMBER_COMMA_DOT_00)
        Catch ex As Exception
            sender.Text = ""
        Finally
            ReCalculate_944()
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes every derived line from the current box texts. It is safe to run repeatedly,
    ''' since each output is overwritten rather than accumulated. The closing branch decides between
    ''' balance due and overpayment.
    ''' </summary>
    Private Sub ReCalculate_944()
        ''Part 3
        If CheckBox1.Checked = True Then
            TextBox77.Text = ""
            TextBox78.Text = ""
            TextBox79.Text = ""
            TextBox80.Text = ""
        Else
            If TextBox77.Text.Length = 0 Then
                TextBox78.Text = ""
            Else
                TextBox78.Text = FormatNumber(ToDecimal(TextBox77.Text) * m_dblRate4, 2)
            End If

            If TextBox80.Text.Length = 0 Then
                TextBox79.Text = ""
            Else
                TextBox79.Text = FormatNumber(ToDecimal(TextBox80.Text) * m_dblRate4, 2)
            End If
        End If

        ' TextBox19 is rebuilt here with TextBox78 and TextBox79 added to the four taxes
        ' Calculate944 summed, so any entered lines count in the total.
        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox78.Text) + ToDecimal(TextBox79.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)

        'Part 4 Tax Liability
        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text), 2)
        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text), 2)

        'Part 5
        TextBox98.Text = FormatNumber(ToDecimal(TextBox70.Text) + ToDecimal(TextBox81.Text) + ToDecimal(TextBox82.Text) + ToDecimal(TextBox83.Text) + ToDecimal(TextBox96.Text), 2)
        TextBox71.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox98.Text), 2)
        TextBox89.Text = FormatNumber(ToDecimal(TextBox84.Text) + ToDecimal(TextBox87.Text) + ToDecimal(TextBox88.Text) + ToDecimal(TextBox99.Text) + ToDecimal(TextBox100.Text), 2)
        TextBox90.Text = FormatNumber(ToDecimal(TextBox89.Text) - ToDecimal(TextBox26.Text), 2)
        ' For example, if TextBox71 is 1,500.00 and TextBox90 is 1,200.00, the balance due is
        ' 300.00. TextBox153 then also shows 300.00, which makes ActPrint_Click print the voucher.
        If ToDecimal(TextBox71.Text) > ToDecimal(TextBox90.Text) Then
            TextBox27.Text = FormatNumber(ToDecimal(TextBox71.Text) - ToDecimal(TextBox90.Text), 2)
            TextBox153.Text = TextBox27.Text
            TextBox28.Text = ""
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else
            ' Equal amounts land here too: the overpayment becomes 0.00, TextBox153 is 0.00, and
            ' no voucher page is printed.
            TextBox28.Text = FormatNumber(ToDecimal(TextBox90.Text) - ToDecimal(TextBox71.Text), 2)
            TextBox27.Text = ""
            TextBox153.Text = "0.00"
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab by sending the keystroke, so focus moves to the next control.
    ''' </summary>
    Private Sub PR_941_20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Builds the PDF in page order, with the voucher page only when TextBox153 is positive. It
    ''' saves under the company's database path and opens the file for preview.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        Dim file_name_base As String = g_strDatabasePath + g_strMyCompanyID + REPORT_RPT_NAME_PRE_944FY20
        Dim file_name As String = file_name_base + FILE_PDF_EXTENSION
        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            ' TextBox153 always holds either a formatted amount or 0.00 after ReCalculate_944, so
            ' Decimal.Parse receives a number here.
            If Decimal.Parse(TextBox153.Text) > 0 Then
                PrintPage_V()
            End If

            C1PdfDocument1.Save(file_name)
            'Preview Report
            StartAndWaitProcess(file_name)
        Catch ex As Exception
            MsgBox(SET_941_MSG_6 + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The finally block deletes the saved PDF once the preview call returns, or after a
            ' failure. It also empties the document and releases m_PrintResources, so the next
            ' print starts clean.
            If IO.File.Exists(file_name) Then
                My.Computer.FileSystem.DeleteFile(file_name)
            End If
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
End Class
