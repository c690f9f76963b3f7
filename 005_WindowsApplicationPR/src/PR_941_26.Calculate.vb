' Fills this form's text boxes from company, preparer and payroll data. RetrieveGeneralInfomation
' copies integer-keyed hashtable entries from RetrieveCompanyInfomation and
' RetrievePreparerInformation into header, signer and preparer boxes, and splits the EIN and year
' into one character per box. Calculate941 turns a year and quarter into a date range and pulls
' wages, withholding and deposits for that range. It then builds each later line by reading back
' text already written to earlier boxes, so the order of steps matters. TextBox152 and the Month_1
' to Month_3 day arrays hold amounts set elsewhere on the form; they are read here and can be
' adjusted.
Partial Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub RetrieveGeneralInfomation()
        Try

            ' The table is keyed by integer indexes filled by RetrieveCompanyInfomation; index 4
            ' is never read here.
            Dim arrInfor As Hashtable = New Hashtable
            Dim intIndex As Integer
            RetrieveCompanyInfomation(arrInfor)
            Dim strTaxEIN As String = CStr(arrInfor(0))
            ' Len returns an Integer, so any nonzero length counts as True and an empty EIN leaves
            ' the digit boxes untouched. Hyphens are removed so each digit gets its own box:
            ' "12-3456789" puts nine digits into boxes 0 to 8 of both arrays. An EIN longer than
            ' an array raises an exception, which the Catch reports.
            If Len(strTaxEIN) Then
                strTaxEIN = Trim(strTaxEIN)
                strTaxEIN = Replace(strTaxEIN, "-", "")
                For intIndex = 0 To strTaxEIN.Length - 1
                    myTextBoxArray1(intIndex).Text = strTaxEIN(intIndex).ToString
                    myTextBoxArray2(intIndex).Text = strTaxEIN(intIndex).ToString
                Next intIndex
            End If

            ' When the setup flag is 1 the two name parts are swapped, so index 2 goes into
            ' TextBox2.
            If g_intDefaultPrintOwnerNameFirst_Setup = 1 Then
                TextBox2.Text = CStr(arrInfor(2))   'name
                TextBox3.Text = CStr(arrInfor(1))   'name
            Else
                TextBox2.Text = CStr(arrInfor(1))   'name
                TextBox3.Text = CStr(arrInfor(2))   'name
            End If
            TextBox4.Text = CStr(arrInfor(3)) ' address
            TextBox5.Text = CStr(arrInfor(5)) ' city
            TextBox6.Text = CStr(arrInfor(6)) ' state
            TextBox7.Text = CStr(arrInfor(7)) ' zip
            TextBox29.Text = CStr(arrInfor(1))
            ' The hyphens are kept in place but shown as dots, so "12-3456789" becomes
            ' "12.3456789".
            TextBox30.Text = Replace(CStr(arrInfor(0)), "-", ".")
            TextBox54.Text = CStr(arrInfor(1))

            ' The year is split one digit per box, so 2024 fills boxes 0 to 3 with "2", "0", "2",
            ' "4".
            Dim strYear As String = g_Year.ToString
            For intIndex = 0 To strYear.Length - 1
                myTextBoxArray3(intIndex).Text = strYear(intIndex).ToString
            Next intIndex

            TextBox160.Text = CStr(arrInfor(0))
            TextBox159.Text = CStr(arrInfor(1))
            TextBox158.Text = CStr(arrInfor(2))
            TextBox157.Text = CStr(arrInfor(3))
            TextBox156.Text = CStr(arrInfor(5))
            TextBox155.Text = CStr(arrInfor(6))
            TextBox154.Text = CStr(arrInfor(7))

            Dim arrInforPreparer As Hashtable = New Hashtable
            RetrievePreparerInformation(arrInforPreparer)
            TextBox36.Text = CStr(arrInforPreparer(17)) 'preparar 

            TextBox37.Text = CStr(arrInforPreparer(18)) 'date
            Dim strJobTitle_Preparer17 As String = CStr(arrInforPreparer(19))  'title
            strJobTitle_Preparer17 = Trim(strJobTitle_Preparer17)
            ' A title longer than five characters is written whole into a single box rather than
            ' split across the boxes.
            If strJobTitle_Preparer17.Length > 5 Then
                myTextBoxArray4(intIndex).Text = strJobTitle_Preparer17
            Else
                For intIndex = 0 To strJobTitle_Preparer17.Length - 1
                    myTextBoxArray4(intIndex).Text = strJobTitle_Preparer17(intIndex).ToString
                Next intIndex
            End If
            ' When setup says to reuse the company record, the signer fields come from indexes 12
            ' to 14 of the company table instead of 20 to 22 of the preparer table.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then
                TextBox39.Text = CStr(arrInfor(12))   'name
                TextBox40.Text = CStr(arrInfor(13))   'name
                TextBox41.Text = CStr(arrInfor(14)) ' address
            Else
                TextBox39.Text = CStr(arrInforPreparer(20))   'name
                TextBox40.Text = CStr(arrInforPreparer(21))   'name
                TextBox41.Text = CStr(arrInforPreparer(22)) ' address
            End If

            TextBox43.Text = CStr(arrInforPreparer(1))   'name
            TextBox44.Text = CStr(arrInforPreparer(0)) ' address
            TextBox45.Text = CStr(arrInforPreparer(3)) ' address
            TextBox46.Text = CStr(arrInforPreparer(5)) ' city
            TextBox47.Text = CStr(arrInforPreparer(23)) ' city
            TextBox48.Text = CStr(arrInforPreparer(24)) ' city
            TextBox49.Text = CStr(arrInforPreparer(7))
            TextBox50.Text = CStr(arrInforPreparer(10)) 'Extension
            TextBox52.Text = CStr(arrInforPreparer(6)) 'FAX

        Catch ex As Exception
            ' Any failure is reported in a message box and the method returns, so boxes filled
            ' before the error keep their new values.
            MsgBox("RetrieveGeneralInfomation()" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Exit Sub
        End Try
    End Sub
    'Description : Caculator quaterly 
    Private Sub Calculate941(ByVal strYear As String, ByVal strQuarter As String)
        Dim dblTotalLine9 As Decimal = 0
        ' The first month is 3 × quarter − 2, so quarter 2 of 2024 gives April 1. dtmResult is
        ' then June 1, the end is June 30 at 23:59, and dtE1 is June 12. A quarter outside 1 to 4
        ' gives an invalid month, and the Date constructor throws.
        Dim dtmStartDate As Date = New Date(Val(strYear), 3 * (Val(strQuarter)) - 2, 1)
        Dim dtmResult As Date = New Date(dtmStartDate.Year, dtmStartDate.Month + 2, 1)
        Dim dtmEndDate As Date
        dtmEndDate = dtmResult.AddMonths(1).AddDays(-1)
        dtmEndDate = dtmEndDate.AddHours(23)
        dtmEndDate = dtmEndDate.AddMinutes(59)
        ' dtE1 is the 12th of the quarter's third month and ends the range used for the employee
        ' count.
        Dim dtE1 As Date = New Date(dtmStartDate.Year, dtmStartDate.Month + 2, 12)
        GetWagesToTax(dtmStartDate, dtmEndDate)

        ' Each quarter checks one button in each of three sets, so every quarter selector shows
        ' the same quarter.
        Select Case Val(strQuarter)
            Case 1
                RadioButton1.Checked = True
                RadioButton12.Checked = True
                RadioButton8.Checked = True
            Case 2
                RadioButton2.Checked = True
                RadioButton11.Checked = True
                RadioButton7.Checked = True
            Case 3
                RadioButton3.Checked = True
                RadioButton10.Checked = True
                RadioButton6.Checked = True
            Case 4
                RadioButton4.Checked = True
                RadioButton9.Checked = True
                RadioButton5.Checked = True
        End Select

        ' GetSubjectWagesOfChecks fills arrResult with integer keys. Key 0 is shown as wages, and
        ' keys 1, 3, 5 and 6 become the four taxable bases; keys 2 and 4 are not read.
        Dim arrResult As Hashtable = New Hashtable
        GetSubjectWagesOfChecks(dtmStartDate, dtmEndDate, arrResult, PR_EmployeeType._941)
        TextBox8.Text = CStr(GetNumberOfEmployeesForPayPeriod(dtmStartDate, dtE1, 0))
        TextBox9.Text = FormatNumber(arrResult(0), 2)
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(dtmStartDate, dtmEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)
        TextBox11.Text = FormatNumber(arrResult(1), 2)

        TextBox13.Text = FormatNumber(arrResult(3), 2)
        TextBox15.Text = FormatNumber(arrResult(5), 2)
        TextBox17.Text = FormatNumber(arrResult(6), 2)

        ' Each product is computed from text already rounded to cents, so the taxes use the
        ' displayed base. TextBox11 and TextBox13 share m_dblRate1.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2)
        TextBox14.Text = FormatNumber(ToDecimal(TextBox13.Text) * m_dblRate1, 2)
        TextBox16.Text = FormatNumber(ToDecimal(TextBox15.Text) * m_dblRate2, 2)
        TextBox18.Text = FormatNumber(ToDecimal(TextBox17.Text) * m_dblRate3, 2)

        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)
        ' CheckBox1 is ticked exactly when the four taxes sum to zero.
        CheckBox1.Checked = CBool(IIf(ToDecimal(TextBox19.Text) = 0, True, False))
        TextBox20.Text = "0.00"
        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text) + ToDecimal(TextBox20.Text), 2)
        ' The difference between TextBox152 and TextBox21 goes into TextBox22. For example,
        ' 1,250.00 against 1,249.97 gives 0.03, and the result is negative when TextBox152 is
        ' smaller.
        If ToDecimal(TextBox152.Text) <> ToDecimal(TextBox21.Text) Then
            TextBox22.Text = FormatNumber(ToDecimal(TextBox152.Text) - ToDecimal(TextBox21.Text), 2)
        Else
            TextBox22.Text = "0.00"
        End If
        TextBox23.Text = "0.00"
        TextBox24.Text = "0.00"
        dblTotalLine9 = ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text) + ToDecimal(TextBox23.Text) + ToDecimal(TextBox24.Text)
        ' TextBox25 and TextBox187 copy TextBox152 as text, so every later comparison against
        ' TextBox187 uses that figure and not TextBox21.
        TextBox25.Text = TextBox152.Text
        TextBox188.Text = "0.00"
        TextBox187.Text = TextBox25.Text
        ' Deposits paid in the range under the two subjects are added together and shown in
        ' TextBox26.
        dblTotalLine9 = GetTaxesDepositPaid(g_Year, dtmStartDate, dtmEndDate, PR_Subject._FWT, "", 0) + GetTaxesDepositPaid(g_Year, dtmStartDate, dtmEndDate, PR_Subject._FICA, "", 0)
        TextBox26.Text = FormatNumber(dblTotalLine9, 2)
        ' These are cleared first so that only the branch below sets them.
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""

        ' When ComboBox1 is at index 0, CheckBox4 is ticked if TextBox187 is under
        ' m_dblMaxLine_10. Otherwise CheckBox5 is ticked and the three monthly totals and
        ' TextBox152 are copied into TextBox31 to TextBox34. Any other index ticks CheckBox6.
        If ComboBox1.SelectedIndex = 0 Then
            If ToDecimal(TextBox187.Text) < m_dblMaxLine_10 Then
                CheckBox4.Checked = True
            Else
                CheckBox5.Checked = True
                TextBox31.Text = TextBox87.Text
                TextBox32.Text = TextBox119.Text
                TextBox33.Text = TextBox151.Text
                TextBox34.Text = TextBox152.Text
            End If
        Else
            CheckBox6.Checked = True
        End If
        Dim blnFlagNotApply As Boolean = False
        Dim dblGoodAmount As Decimal
        ' This is deposits minus TextBox187, rounded to cents. Only a nonzero gap under 1 in size,
        ' such as 0.37 or -0.02, raises the warning; 0 or 1.50 do not.
        dblGoodAmount = CDec(FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox187.Text), 2))
        If dblGoodAmount = 0 OrElse Math.Abs(dblGoodAmount) >= 1 Then
            blnFlagNotApply = False
        Else
            blnFlagNotApply = True
        End If

        If blnFlagNotApply Then
            Dim objForm As ErrorForm = New ErrorForm
            objForm.g_blnFlagYes = True
            objForm.g_strTextMSG = "*Warning*" &
                                                        vbCrLf &
                                                        CStr(dblGoodAmount) & " is the amount refunded or applied này, NOT full amount. Use Line 10 only to correct error on an original return. Use Line 7g only to correct error on a form 944-X."
            ' On Yes, the deposit total replaces TextBox25, TextBox187 and TextBox152, and the gap
            ' is added to the latest month that holds an amount. That is the third month if
            ' TextBox151 is nonempty and positive, else the second if positive, else the first.
            ' For example, a gap of 0.37 turns a third-month total of 400.00 into 400.37.
            If objForm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                ' TextBox22 is recomputed as deposits minus TextBox21. When deposits are smaller,
                ' the difference is given a negative sign.
                If ToDecimal(TextBox26.Text) > ToDecimal(TextBox21.Text) Then
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox21.Text), 2)
                Else
                    TextBox22.Text = CStr(FormatNumber(ToDecimal(TextBox21.Text) - ToDecimal(TextBox26.Text), 2) * -1)
                End If
                TextBox25.Text = TextBox26.Text
                TextBox187.Text = TextBox26.Text
                TextBox152.Text = TextBox26.Text
                If TextBox151.TextLength <> 0 AndAlso FormatNumber(TextBox151.Text, 2) > 0 Then
                    TextBox151.Text = FormatNumber(ToDecimal(TextBox151.Text) + dblGoodAmount, 2)
                    ' Days are scanned from 31 downward, so only the last filled day entry takes
                    ' the gap. If no day is filled, only the monthly total changes.
                    For intI As Integer = 31 To 1 Step -1
                        If Month_3(intI).Text.ToString.Length > 0 Then
                            Month_3(intI).Text = FormatNumber(ToDecimal(CStr(Month_3(intI).Text)) + dblGoodAmount, 2)
                            Exit For
                        End If
                    Next intI

                Else
                    If FormatNumber(ToDecimal(TextBox119.Text), 2) > 0 Then
                        TextBox119.Text = FormatNumber(ToDecimal(TextBox119.Text) + dblGoodAmount, 2)
                        For intI As Integer = 31 To 1 Step -1
                            If Month_2(intI).Text.ToString.Length > 0 Then
                                Month_2(intI).Text = FormatNumber(ToDecimal(CStr(Month_2(intI).Text)) + dblGoodAmount, 2)
                                Exit For
                            End If
                        Next intI

                    Else
                        TextBox87.Text = FormatNumber(ToDecimal(TextBox87.Text) + dblGoodAmount, 2)
                        For intI As Integer = 31 To 1 Step -1
                            If Month_1(intI).Text.ToString.Length > 0 Then
                                Month_1(intI).Text = FormatNumber(ToDecimal(CStr(Month_1(intI).Text)) + dblGoodAmount, 2)
                                Exit For
                            End If
                        Next intI

                    End If
                End If

                ' TextBox31 to TextBox34 are copied again so they show the adjusted monthly
                ' totals. The under-limit branch leaves the earlier checkbox state unchanged.
                If ComboBox1.SelectedIndex = 0 Then
                    If ToDecimal(TextBox187.Text) < m_dblMaxLine_10 Then
                    Else
                        TextBox31.Text = TextBox87.Text
                        TextBox32.Text = TextBox119.Text
                        TextBox33.Text = TextBox151.Text
                        TextBox34.Text = TextBox152.Text
                    End If
                End If
                ' These two boxes are reset here; the comparison below then writes one of them.
                TextBox28.Text = ""
                TextBox27.Text = "0.00"
            End If
        End If
        ' TextBox26 above TextBox187 puts the excess into TextBox28 and ticks CheckBox3. Otherwise
        ' the difference goes into TextBox27 and TextBox153, which is 0.00 when the two are equal,
        ' and both checkboxes are cleared.
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        ' check total deposits 
        If ToDecimal(TextBox26.Text) > ToDecimal(TextBox187.Text) Then
            TextBox28.Text = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox187.Text), 2)
            TextBox153.Text = "0.00"
            CheckBox3.Checked = True
        Else
            TextBox27.Text = FormatNumber(ToDecimal(TextBox187.Text) - ToDecimal(TextBox26.Text), 2)
            TextBox153.Text = TextBox27.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
        End If
    End Sub

End Class
