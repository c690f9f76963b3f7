' Fills a quarterly 941 payroll form from payroll data and keeps its derived totals consistent.
' Calculate_941 turns a year and quarter into a date range and loads wages, withholding and
' deposits into text boxes. It then calls ReCalculate_941, which derives the tax, adjustment,
' total, balance and overpayment boxes only from what is already on screen. Afterwards
' Calculate_941 picks a deposit check box and, when the deposit figure in TextBox217 and the
' balance in TextBox198 differ by a nonzero amount under one, offers to absorb that difference
' into the monthly figures. The text boxes are the shared state, so each sum depends on the boxes
' written before it.
Partial Class PR_941_21_Q2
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
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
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
    Friend WithEvents TextBox191 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox192 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox201 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox200 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox199 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox198 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox196 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox195 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox187 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox193 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox194 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox188 As System.Windows.Forms.TextBox

    Private Sub Calculate_941(ByVal strYear As String, ByVal strQuarter As String)
        ' The quarter maps to its first month as quarter*3-2, so quarter 2 starts April 1. The end
        ' date is the first of the third month plus one month minus one day (June 30), then moved
        ' to 23:59 so that whole day falls in range. The deadline, the 12th of the third month
        ' (June 12), bounds only the employee count below.
        Dim paystart As Date = New Date(Val(strYear), (Val(strQuarter) * 3) - 2, 1)
        Dim dtpEndDate As Date = New Date(paystart.Year, paystart.Month + 2, 1).AddMonths(1).AddDays(-1)
        Dim dtpDeadline As Date = New Date(paystart.Year, paystart.Month + 2, 12)

        dtpEndDate = dtpEndDate.AddHours(23)
        dtpEndDate = dtpEndDate.AddMinutes(59)

        GetWagesToTax(paystart, dtpEndDate)

        'Calculate Quarter
        Select Case Val(strQuarter)
            ' Only quarters 1 to 4 reach this point, because any other value gives a month outside
            ' 1 to 12 and the Date constructor above throws.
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

        'Code for 941
        Dim hashWages As New Hashtable

        ' GetSubjectWagesOfChecks fills hashWages, and keys 0, 1, 3, 5 and 6 are read below.
        GetSubjectWagesOfChecks(paystart, dtpEndDate, hashWages, PR_EmployeeType._941)

        TextBox8.Text = GetNumberOfEmployeesForPayPeriod(paystart, dtpDeadline, 0)
        TextBox9.Text = FormatNumber(hashWages.Item(0), 2)
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(paystart, dtpEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)
        TextBox11.Text = FormatNumber(hashWages.Item(1), 2)
        ' Keeps a copy of the TextBox11 wage figure in m_dblBox_5a.
        m_dblBox_5a = FormatNumber(hashWages.Item(1), 2)
        TextBox13.Text = FormatNumber(hashWages.Item(3), 2)
        TextBox15.Text = FormatNumber(hashWages.Item(5), 2)
        TextBox17.Text = FormatNumber(hashWages.Item(6), 2)
        ' Each tax box is its wage box times a rate field; ReCalculate_941 later overwrites
        ' TextBox12 with a fixed 0.124 factor.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2)
        TextBox14.Text = FormatNumber(ToDecimal(TextBox13.Text) * m_dblRate1, 2)
        TextBox16.Text = FormatNumber(ToDecimal(TextBox15.Text) * m_dblRate2, 2)
        TextBox18.Text = FormatNumber(ToDecimal(TextBox17.Text) * m_dblRate3, 2)
        ' A Decimal set to Nothing is 0, so the deposit sum starts from zero.
        Dim dblTemp As Decimal = Nothing

        ' FWT and FICA deposits for the period are added, and the total goes to TextBox199, which
        ' ReCalculate_941 adds into TextBox215.
        dblTemp += GetTaxesDepositPaid(g_Year, paystart, dtpEndDate, PR_Subject._FWT, "", 0)
        dblTemp += GetTaxesDepositPaid(g_Year, paystart, dtpEndDate, PR_Subject._FICA, "", 0)
        TextBox199.Text = FormatNumber(dblTemp, 2)


        ' Must run after the boxes above are filled, since it reads them, and before the check box
        ' choice, which reads the TextBox198 it writes.
        ReCalculate_941()
        ' Clears all three check boxes and the four copy boxes, so only the branch chosen below
        ' leaves values.
        CheckBox4.Checked = False : CheckBox5.Checked = False : CheckBox6.Checked = False
        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""
        ' With ComboBox1 at index 0, a TextBox198 balance below m_dblMaxLine_10 ticks CheckBox4.
        ' Otherwise CheckBox5 is ticked and the three monthly totals and the quarter total
        ' (TextBox87, 119, 151, 152) are copied into TextBox31 to 34. Any other index ticks
        ' CheckBox6.
        If Me.ComboBox1.SelectedIndex = 0 Then
            If ToDecimal(TextBox198.Text) < m_dblMaxLine_10 Then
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

        ' dblTemp is reused for the rounded gap between TextBox217 and TextBox198. Example:
        ' 1500.40 minus 1500.00 gives 0.40 and triggers the prompt; a gap of exactly zero, or of
        ' one or more either way, does not.
        dblTemp = FormatNumber(ToDecimal(TextBox217.Text) - ToDecimal(TextBox198.Text), 2)

        If dblTemp <> 0 AndAlso Math.Abs(dblTemp) < 1 Then
            Dim myForm As New ErrorForm
            myForm.g_blnFlagYes = True
            myForm.g_strTextMSG = "Payroll Program did not calculate TCM ( Total Current Quarter Monthly ).It missed " & dblTemp & ". Do you want to enter it?"

            ' On Yes, TextBox22 becomes TextBox217 minus TextBox21 with its sign kept: 1500.40
            ' against 1500.00 gives 0.40, and 1499.70 against 1500.00 gives -0.30.
            If myForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                If ToDecimal(TextBox217.Text) > ToDecimal(TextBox21.Text) Then
                    TextBox22.Text = FormatNumber(ToDecimal(TextBox217.Text) - ToDecimal(TextBox21.Text), 2)
                Else
                    TextBox22.Text = CDbl(FormatNumber(ToDecimal(TextBox21.Text) - ToDecimal(TextBox217.Text), 2)) * -1
                End If
                ' TextBox25, TextBox187 and TextBox152 are all set to TextBox217, so these totals
                ' now agree with it.
                TextBox25.Text = TextBox217.Text
                TextBox187.Text = TextBox217.Text
                TextBox152.Text = TextBox217.Text
                ' The gap goes to the latest month whose total is positive: month 3 (TextBox151)
                ' if above zero, else month 2 (TextBox119) if above zero, else month 1
                ' (TextBox87). An empty box counts as not positive.
                If TextBox151.TextLength = 0 OrElse CDbl(FormatNumber(TextBox151.Text, 2)) <= 0 Then
                    If TextBox119.TextLength > 0 AndAlso CDbl(FormatNumber(TextBox119.Text, 2)) > 0 Then
                        TextBox119.Text = FormatNumber(ToDecimal(TextBox119.Text) + dblTemp, 2)
                        ' Scans days 31 down to 1 and adds the gap to the last non-empty daily
                        ' entry of that month, so the daily figures still add up to the adjusted
                        ' monthly total.
                        For m As Integer = 31 To 1 Step -1
                            If Me.Month_2(m).Text.ToString.Length > 0 Then
                                Me.Month_2(m).Text = FormatNumber(ToDecimal(CStr(Me.Month_2(m).Text)) + dblTemp, 2)
                                Exit For
                            End If
                        Next
                    Else
                        TextBox87.Text = FormatNumber(ToDecimal(TextBox87.Text) + dblTemp, 2)
                        For m As Integer = 31 To 1 Step -1
                            If Me.Month_1(m).Text.ToString.Length > 0 Then
                                Me.Month_1(m).Text = FormatNumber(ToDecimal(CStr(Me.Month_1(m).Text)) + dblTemp, 2)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    TextBox151.Text = FormatNumber(ToDecimal(TextBox151.Text) + dblTemp, 2)
                    For m As Integer = 31 To 1 Step -1
                        If Me.Month_3(m).Text.ToString.Length > 0 Then
                            Me.Month_3(m).Text = FormatNumber(ToDecimal(CStr(Me.Month_3(m).Text)) + dblTemp, 2)
                            Exit For
                        End If
                    Next
                End If
                ' Sets no overpayment and a zero balance directly, without rerunning
                ' ReCalculate_941, since the totals were just made to match.
                TextBox28.Text = ""
                TextBox27.Text = "0.00"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives every dependent box from the current text box values in a fixed order. Each step
    ''' reads boxes written by an earlier step, so reordering them would produce stale sums.
    ''' </summary>
    Private Sub ReCalculate_941()
        ' Example: 10,000.00 in TextBox11 gives 1,240.00.
        TextBox12.Text = FormatNumber(Convert.ToDouble(ToDecimal(TextBox11.Text)) * 0.124, 2)
        ' TextBox19 sums the four tax boxes plus TextBox191 and TextBox192.
        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox191.Text) + ToDecimal(TextBox192.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)

        ' CheckBox1 is ticked only when that sum is exactly zero.
        CheckBox1.Checked = IIf(ToDecimal(TextBox19.Text) = 0, True, False)
        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text) + ToDecimal(TextBox20.Text), 2)

        ' TextBox22 makes up the gap between the quarter total in TextBox152 and the computed
        ' TextBox21. Example: 2000.05 against 2000.00 gives 0.05, so TextBox25 equals TextBox152
        ' when TextBox23 and TextBox24 are zero.
        If Not ToDecimal(TextBox152.Text) = ToDecimal(TextBox21.Text) Then
            TextBox22.Text = FormatNumber(ToDecimal(TextBox152.Text) - ToDecimal(TextBox21.Text), 2)
        Else
            TextBox22.Text = "0.00"
        End If

        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text) + ToDecimal(TextBox23.Text) + ToDecimal(TextBox24.Text), 2)
        TextBox196.Text = FormatNumber(ToDecimal(TextBox188.Text) + ToDecimal(TextBox193.Text) + ToDecimal(TextBox194.Text) + ToDecimal(TextBox195.Text) + ToDecimal(TextBox187.Text), 2)
        ' TextBox198 is the total after adjustments minus the amounts summed in TextBox196.
        TextBox198.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox196.Text), 2)

        TextBox215.Text = FormatNumber(ToDecimal(TextBox199.Text) + ToDecimal(TextBox200.Text) + ToDecimal(TextBox201.Text) + ToDecimal(TextBox26.Text) + ToDecimal(TextBox214.Text), 2)
        ' TextBox217 is the sum of the deposit boxes in TextBox215 minus TextBox216.
        TextBox217.Text = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox216.Text), 2)

        ' Exactly one of TextBox27 and TextBox28 is filled. A larger TextBox217 fills TextBox28,
        ' zeroes TextBox153, ticks CheckBox3 and enables both check boxes. Equal values take the
        ' else branch, giving TextBox27 "0.00", which is copied to TextBox153.
        If ToDecimal(TextBox217.Text) > ToDecimal(TextBox198.Text) Then
            TextBox28.Text = FormatNumber(ToDecimal(TextBox217.Text) - ToDecimal(TextBox198.Text), 2)
            TextBox27.Text = ""
            TextBox153.Text = "0.00"
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        Else
            TextBox27.Text = FormatNumber(ToDecimal(TextBox198.Text) - ToDecimal(TextBox217.Text), 2)
            TextBox28.Text = ""
            TextBox153.Text = TextBox27.Text
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        End If
    End Sub

End Class
