' Fills in a quarterly 941 payroll tax return on the form from payroll data and recomputes its
' derived totals. Calculate_941 turns a year and quarter into a date range. It pulls wages,
' withholding and deposits for that range through helper calls and writes them into the line text
' boxes. It then calls ReCalculate_941, which sums those lines into total tax, balance due or
' overpayment. The two methods share state only through the form's controls and fields such as
' blnFlagCalculation and the rate fields, so ReCalculate_941 must run after the input boxes are
' filled.
Partial Friend Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Calculate_941 checks one button per quarter in each of the groups 1 to 4, 5 to 8 and 9 to
    ''' 12, so quarter 1 checks RadioButton1, RadioButton12 and RadioButton8.
    ''' </summary>
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TextBox119 holds the month 2 total and TextBox87 the month 1 total, as Calculate_941 pairs
    ''' them with the Month_2 and Month_1 day entries.
    ''' </summary>
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

#Region "Calculate 941"
    ''' <summary>
    ''' Both arguments are read with Val, so non-numeric text becomes 0. A quarter outside 1 to 4
    ''' makes the Date constructor throw before any box is written.
    ''' </summary>
    Private Sub Calculate_941(ByVal strYear As String, ByVal strQuarter As String)


        ' The quarter's first month is 3*Q-2, so quarter 3 starts on the first of month 7.
        Dim dtBegin As Date = New Date(CInt(Val(strYear)), 3 * Val(strQuarter) - 2, 1)
        Dim dtEnd As Date
        Dim dtCalendar12 As Date
        Dim dblBox_5e As Decimal
        Dim hashAmountRange As Hashtable

        Dim dtQuaterEnd = New Date(dtBegin.Year, dtBegin.Month + 2, 1) 'find last day of quater
        With dtQuaterEnd
            ' The first of the third month plus one month minus a day is that month's last day;
            ' for quarter 3 this is September 1 to October 1 to September 30, and dtCalendar12
            ' becomes September 12.
            dtEnd = .AddMonths(1).AddDays(-1)
            dtCalendar12 = New Date(dtBegin.Year, dtBegin.Month + 2, 12)
        End With

        ' Moving the end to 23:59 keeps time-stamped entries on the last day, up to that minute,
        ' inside the range.
        dtEnd = dtEnd.AddHours(23)
        dtEnd = dtEnd.AddMinutes(59)


        GetWagesToTax(dtBegin, dtEnd)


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


        '#0 - Number of Employee
        '#1 - Box_3
        hashAmountRange = New Hashtable
        GetSubjectWagesOfChecks(dtBegin, dtEnd, hashAmountRange, PR_EmployeeType._941)
        ' Employees are counted from the quarter start to the 12th of its third month
        ' (dtCalendar12), not over the whole quarter.
        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(dtBegin, dtCalendar12, 0)
        TextBox9.Text = FormatNumber(hashAmountRange(0), 2)

        '#2 - Box_5b
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(dtBegin, dtEnd, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)

        '#3 - Box_5a(i) Wage
        TextBox11.Text = FormatNumber(hashAmountRange(1), 2)
        ' Keeps the same rounded wage figure in a field apart from the text box.
        m_dblBox_5a = FormatNumber(hashAmountRange(1), 2)

        '#4 - Box_5a(ii) tips
        TextBox13.Text = FormatNumber(hashAmountRange(3), 2)

        '#5 - Box_5C Wage
        TextBox15.Text = FormatNumber(hashAmountRange(5), 2)

        '#6 - Box_5d Wage
        TextBox17.Text = FormatNumber(hashAmountRange(6), 2)

        ' Each tax line is its wage box times a rate field, with the formatted text re-parsed so
        ' the rounded figure is multiplied. ReCalculate_941 later overwrites TextBox12 with 12.4%
        ' of TextBox11 whenever blnFlagCalculation is True.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2)
        TextBox14.Text = FormatNumber(ToDecimal(TextBox13.Text) * m_dblRate1, 2)
        TextBox16.Text = FormatNumber(ToDecimal(TextBox15.Text) * m_dblRate2, 2)
        TextBox18.Text = FormatNumber(ToDecimal(TextBox17.Text) * m_dblRate3, 2)

        'check if there is no Tax deposit for this Quarter?
        'If payment for this year was entered. It's subtracted from processing year
        dblBox_5e = 0
        ' Deposits are looked up for Utility.g_Year rather than strYear, within the quarter range.
        ' Federal withholding and FICA deposits are added into one figure.
        dblBox_5e = dblBox_5e + GetTaxesDepositPaid(Utility.g_Year, dtBegin, dtEnd, PR_Subject._FWT, "", 0)
        dblBox_5e = dblBox_5e + GetTaxesDepositPaid(Utility.g_Year, dtBegin, dtEnd, PR_Subject._FICA, "", 0)
        TextBox199.Text = FormatNumber(dblBox_5e, 2)

        ' Must follow TextBox199, since ReCalculate_941 folds it into the deposit total TextBox215
        ' and produces the balance TextBox198 read below. If blnFlagCalculation is False, these
        ' boxes keep their earlier values.
        ReCalculate_941()

        ' The disposition boxes and refund copies are cleared first, so the branches below leave
        ' exactly one of CheckBox4, 5 and 6 checked.
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False

        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""

        ' With the first combo entry, a balance below m_dblMaxLine_10 means apply to next return.
        ' Anything at or above it means refund and copies TextBox87, 119, 151 and 152 into
        ' TextBox31 to 34.
        If ComboBox1.SelectedIndex = 0 Then
            If ToDecimal(TextBox198.Text) < m_dblMaxLine_10 Then
                CheckBox4.Checked = True 'apply to next return
            Else
                CheckBox5.Checked = True 'Refund
                TextBox31.Text = TextBox87.Text
                TextBox32.Text = TextBox119.Text
                TextBox33.Text = TextBox151.Text
                TextBox34.Text = TextBox152.Text
            End If
        Else
            CheckBox6.Checked = True
        End If

        '----Calculate Box_13e - under-deposit
        dblBox_5e = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox198.Text), 2)
        ' The gap is deposits minus balance, rounded to cents. Only a non-zero gap under one
        ' dollar prompts, such as 0.40 or -0.75, while 0.00 or 1.00 skip deferral entirely.
        If dblBox_5e <> 0 AndAlso Math.Abs(dblBox_5e) < 1 Then
            Dim ErrorForm As New ErrorForm
            ErrorForm.g_blnFlagYes = True
            ErrorForm.g_strTextMSG = "There is an under depoit or overdeposit of $" & dblBox_5e & ". Does client want to defer this amount for later filing or quarter?"
            If ErrorForm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                'deffered
                If ToDecimal(TextBox215.Text) > ToDecimal(TextBox21.Text) Then
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox21.Text), 2)
                Else 'Box_13f - Over-deposit
                    TextBox22.Text = CDbl(FormatNumber(ToDecimal(TextBox21.Text) - ToDecimal(TextBox215.Text), 2)) * -1
                End If


                'Update line 13h
                TextBox25.Text = TextBox215.Text
                'Update line 16
                TextBox198.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox196.Text), 2)

                ' Only the first quarter copies the deposit total into TextBox187, which
                ' ReCalculate_941 adds into TextBox196.
                If Val(strQuarter) = 1 Then
                    TextBox187.Text = TextBox215.Text
                End If

                'overpayment
                TextBox152.Text = TextBox215.Text

                'Update amount to Monthy schedule
                If TextBox151.TextLength <> 0 AndAlso FormatNumber(TextBox151.Text, 2) > 0 Then
                    TextBox151.Text = FormatNumber(ToDecimal(TextBox151.Text) + dblBox_5e, 2)

                    'Month 3
                    For nLoop As Integer = 31 To 1 Step -1
                        If Month_3(nLoop).Text.ToString.Length > 0 Then
                            Month_3(nLoop).Text = FormatNumber(ToDecimal(Month_3(nLoop).Text) + dblBox_5e, 2)
                            Exit For
                        End If
                    Next nLoop

                ElseIf TextBox119.TextLength <> 0 AndAlso FormatNumber(TextBox119.Text, 2) > 0 Then
                    TextBox119.Text = FormatNumber(ToDecimal(TextBox119.Text) + dblBox_5e, 2)

                    'Month 2
                    For nLoop As Integer = 31 To 1 Step -1
                        If Month_2(nLoop).Text.ToString.Length > 0 Then
                            Month_2(nLoop).Text = FormatNumber(ToDecimal(Month_2(nLoop).Text) + dblBox_5e, 2)
                            Exit For
                        End If
                    Next nLoop

                ElseIf TextBox87.TextLength <> 0 AndAlso FormatNumber(TextBox87.Text, 2) > 0 Then
                    TextBox87.Text = FormatNumber(ToDecimal(TextBox87.Text) + dblBox_5e, 2)

                    'Month 1
                    For nLoop As Integer = 31 To 1 Step -1
                        If Month_1(nLoop).Text.ToString.Length > 0 Then
                            Month_1(nLoop).Text = FormatNumber(ToDecimal(Month_1(nLoop).Text) + dblBox_5e, 2)
                            Exit For
                        End If
                    Next nLoop
                End If

                'reset line 14
                TextBox28.Text = ""
                TextBox27.Text = "" 'clear amount so I can check if user pay
            End If
        End If
    End Sub

#End Region

#Region "ReCalculate 941 Form"

    ''' <summary>
    ''' Does nothing unless blnFlagCalculation is True. Each line re-parses the text of earlier
    ''' boxes, so each step uses the rounded figure before it, and the order matters because later
    ''' sums read boxes written above.
    ''' </summary>
    Private Sub ReCalculate_941()
        If blnFlagCalculation = True Then

            '12.4% of wages (C12)
            TextBox12.Text = FormatNumber(Convert.ToDouble(ToDecimal(TextBox11.Text)) * 0.124, 2)
            TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox191.Text) + ToDecimal(TextBox192.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)

            ' CheckBox1 is checked exactly when the total in TextBox19 is zero.
            CheckBox1.Checked = IIf(ToDecimal(TextBox19.Text) = 0, True, False)

            '20
            TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text) + ToDecimal(TextBox20.Text), 2)

            'check it foget enter history value in Option Guide 940 and 941
            If ToDecimal(TextBox152.Text) <> ToDecimal(TextBox21.Text) Then
                TextBox22.Text = FormatNumber(ToDecimal(TextBox152.Text) - ToDecimal(TextBox21.Text), 2)
            Else
                TextBox22.Text = "Entirely used"
            End If


            '23
            TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text) + ToDecimal(TextBox23.Text) + ToDecimal(TextBox24.Text), 2)
            '24
            TextBox196.Text = FormatNumber(ToDecimal(TextBox188.Text) + ToDecimal(TextBox193.Text) + ToDecimal(TextBox195.Text) + ToDecimal(TextBox187.Text), 2)
            '25
            TextBox198.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox196.Text), 2)

            '26
            TextBox215.Text = FormatNumber(ToDecimal(TextBox199.Text) + ToDecimal(TextBox200.Text) + ToDecimal(TextBox26.Text) + ToDecimal(TextBox214.Text), 2)

            ' Equal amounts fall to the else branch, which gives 0.00 due and clears and disables
            ' both checkboxes. Only an excess of deposits enables CheckBox2 and CheckBox3, with
            ' CheckBox3 checked.
            If ToDecimal(TextBox215.Text) > ToDecimal(TextBox198.Text) Then
                ' A balance of 5,000.00 with deposits of 5,200.00 gives an overpayment of 200.00.
                TextBox28.Text = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox198.Text), 2)
                TextBox27.Text = ""

                TextBox153.Text = "Entirely used"
                CheckBox3.Checked = True
                CheckBox2.Enabled = True
                CheckBox3.Enabled = True
            Else
                TextBox27.Text = FormatNumber(ToDecimal(TextBox198.Text) - ToDecimal(TextBox215.Text), 2)
                TextBox28.Text = ""

                TextBox153.Text = TextBox27.Text
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox2.Enabled = False
                CheckBox3.Enabled = False
            End If
        End If

    End Sub

#End Region


End Class
