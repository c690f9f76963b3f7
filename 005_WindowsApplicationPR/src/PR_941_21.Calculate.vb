' Fills and totals a quarterly Form 941 screen from payroll data. Calculate_941 turns a year and
' quarter into a date range and uses helper calls to load wages, withholding, employee count and
' deposits into text boxes. It applies the rate fields, runs Worksheet1_Calculation, sets the
' deposit-schedule check boxes and may fold a difference under one dollar into the monthly deposit
' entries. ReCalculate_941 rebuilds the totals and the balance or overpayment from the boxes. The
' text boxes hold all shared state: each step parses the formatted text with
' Module_StringFormat.ToDecimal, so values are reused as rounded two-decimal amounts.
Imports C1.Win.C1FlexGrid

Imports WindowsApplication_DAL

Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' WithEvents lets Handles clauses in the partial class attach to these controls' events.
    ''' </summary>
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

    ''' <summary>
    ''' Expects strQuarter to be 1 to 4. Val returns 0 for non-numeric text, so a bad quarter gives
    ''' month -2, and quarter 5 gives month 13; in both cases the Date constructor throws before any
    ''' box is touched.
    ''' </summary>
    Private Sub Calculate_941(ByVal strYear As String, ByVal strQuarter As String)
        Dim dtmStartDate As Date
        Dim dtmEndDate As Date
        Dim dtmDepositDate As Date
        Dim dblDeposit As Decimal
        Dim hashSubjectWagesInformation As Hashtable

        ' The quarter maps to its first month as 3*Q-2, so quarter 3 gives month 7 and a start of
        ' July 1.
        dtmStartDate = New Date(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        With dtmStartDate
            ' Goes to the first day of the quarter's third month, then one month forward and one
            ' day back, so month lengths never need checking: quarter 3 gives Sep 1, then Oct 1,
            ' then Sep 30. The deposit date is the 12th of that third month, Sep 12 here.
            dtmEndDate = New Date(.Year, .Month + 2, 1)
            dtmEndDate = dtmEndDate.AddMonths(1).AddDays(-1)
            dtmDepositDate = New Date(.Year, .Month + 2, 12)
        End With

        ' Moves the end from midnight to 23:59 on the last day, so entries with times later that
        ' day stay inside the range passed on.
        dtmEndDate = dtmEndDate.AddHours(23)
        dtmEndDate = dtmEndDate.AddMinutes(59)

        Call GetWagesToTax(dtmStartDate, dtmEndDate)

        ' Each quarter checks one button in each of three radio groups, so the groups always show
        ' the same quarter.
        Select Case Val(strQuarter)
            Case 1
                Me.RadioButton1.Checked = True
                Me.RadioButton12.Checked = True
                Me.RadioButton8.Checked = True
            Case 2
                Me.RadioButton2.Checked = True
                Me.RadioButton11.Checked = True
                Me.RadioButton7.Checked = True
            Case 3
                Me.RadioButton3.Checked = True
                Me.RadioButton10.Checked = True
                Me.RadioButton6.Checked = True
            Case 4
                Me.RadioButton4.Checked = True
                Me.RadioButton9.Checked = True
                Me.RadioButton5.Checked = True
        End Select

        hashSubjectWagesInformation = New Hashtable

        Call GetSubjectWagesOfChecks(dtmStartDate, dtmEndDate, hashSubjectWagesInformation, PR_EmployeeType._941)
        ' The employee count runs from the quarter start to the deposit date, not to the quarter
        ' end.
        Me.TextBox8.Text = GetNumberOfEmployeesForPayPeriod(dtmStartDate, dtmDepositDate, 0)
        Me.TextBox9.Text = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._1), 2)
        Me.TextBox10.Text = FormatNumber(GetFederalDeductionAmount(dtmStartDate, dtmEndDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)

        Me.TextBox11.Text = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._2), 2)
        ' Gets the same formatted text as TextBox11, converted to the field's type.
        Me.m_dblBox_5a = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._2), 2)

        Me.TextBox13.Text = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._4), 2)

        Me.TextBox15.Text = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._6), 2)

        Me.TextBox17.Text = FormatNumber(hashSubjectWagesInformation.Item(SSE_Line._7), 2)

        ' Each amount is read back from its formatted box, so the product uses the rounded value.
        ' TextBox12 and TextBox14 share m_dblRate1; TextBox16 and TextBox18 use m_dblRate2 and
        ' m_dblRate3.
        Me.TextBox12.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox11.Text) * Me.m_dblRate1, 2)
        Me.TextBox14.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox13.Text) * Me.m_dblRate1, 2)
        Me.TextBox16.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox15.Text) * Me.m_dblRate2, 2)
        Me.TextBox18.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox17.Text) * Me.m_dblRate3, 2)

        ' dblDeposit first totals the FWT and FICA deposits for the range; further down it is
        ' reused for the deposits-minus-liability difference.
        dblDeposit = 0

        ' The year argument is Utility.g_Year, not strYear, while the dates come from strYear.
        dblDeposit += GetTaxesDepositPaid(Utility.g_Year, dtmStartDate, dtmEndDate, PR_Subject._FWT, "", 0)
        dblDeposit += GetTaxesDepositPaid(Utility.g_Year, dtmStartDate, dtmEndDate, PR_Subject._FICA, "", 0)
        Me.TextBox196.Text = FormatNumber(dblDeposit, 2)

        ' Runs after the boxes above are filled. This method does not write TextBox187 or
        ' TextBox26 before the checks below read them.
        Call Worksheet1_Calculation()

        ' Clears all three check boxes and TextBox31 to TextBox34 first, so exactly one of
        ' CheckBox4, 5 or 6 ends up checked and stale monthly figures do not remain.
        Me.CheckBox4.Checked = False
        Me.CheckBox5.Checked = False
        Me.CheckBox6.Checked = False

        Me.TextBox31.Text = ""
        Me.TextBox32.Text = ""
        Me.TextBox33.Text = ""
        Me.TextBox34.Text = ""

        ' When ComboBox1 is at index 0, a TextBox187 total below m_dblMaxLine_10 checks CheckBox4.
        ' Otherwise CheckBox5 is checked and the three monthly totals and TextBox152 are copied
        ' into TextBox31 to 34. Any other index checks CheckBox6.
        If Me.ComboBox1.SelectedIndex = 0 Then
            If Module_StringFormat.ToDecimal(Me.TextBox187.Text) < Me.m_dblMaxLine_10 Then
                Me.CheckBox4.Checked = True
            Else
                Me.CheckBox5.Checked = True
                Me.TextBox31.Text = Me.TextBox87.Text
                Me.TextBox32.Text = Me.TextBox119.Text
                Me.TextBox33.Text = Me.TextBox151.Text
                Me.TextBox34.Text = Me.TextBox152.Text
            End If
        Else
            Me.CheckBox6.Checked = True

        End If

        ' TextBox26 minus TextBox187, rounded to two decimals.
        dblDeposit = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox26.Text) - Module_StringFormat.ToDecimal(Me.TextBox187.Text), 2)

        ' Only a non-zero gap under one dollar prompts: 10,000.40 against 10,000.00 gives 0.40 and
        ' asks, while a gap of exactly 1.00 does not.
        If dblDeposit <> 0 AndAlso Math.Abs(dblDeposit) < 1 Then
            Dim frm As New ErrorForm
            frm.g_blnFlagYes = True
            frm.g_strTextMSG = "Deposit amount $" & CStr(dblDeposit) & " goes to the line 17d of Form 941.And no need to pay 2ndly."
            ' On Yes, TextBox25, TextBox187 and TextBox152 are set to TextBox26. The gap is then
            ' added to the latest month whose total is positive, both to the month total and to
            ' its last filled daily entry.
            If frm.ShowDialog() = DialogResult.Yes Then

                ' Both branches give TextBox26 minus TextBox21 as a signed value: with 100 and 105
                ' the else branch gives (105-100)*-1 = -5.
                If Module_StringFormat.ToDecimal(Me.TextBox26.Text) > Module_StringFormat.ToDecimal(Me.TextBox21.Text) Then
                    Me.TextBox22.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox26.Text) - Module_StringFormat.ToDecimal(Me.TextBox21.Text), 2)
                Else
                    Me.TextBox22.Text = CStr(FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox21.Text) - Module_StringFormat.ToDecimal(Me.TextBox26.Text), 2) * -1)
                End If
                Me.TextBox25.Text = Me.TextBox26.Text
                Me.TextBox187.Text = Me.TextBox26.Text
                Me.TextBox152.Text = Me.TextBox26.Text

                ' Tries month 3 (TextBox151), then month 2 (TextBox119). Month 1 (TextBox87) is
                ' adjusted without a check when neither is positive.
                If Me.TextBox151.TextLength > 0 AndAlso FormatNumber(Me.TextBox151.Text, 2) > 0 Then
                    Me.TextBox151.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox151.Text) + dblDeposit, 2)
                    ' Scans days 31 down to 1 and changes only the last non-empty entry. If every
                    ' entry is empty, only the month total changes.
                    For idx As Integer = 31 To 1 Step -1
                        If Me.Month_3.Item(idx).Text.ToString().Length > 0 Then
                            Me.Month_3.Item(idx).Text = FormatNumber(Module_StringFormat.ToDecimal(CStr(Me.Month_3.Item(idx).Text)) + dblDeposit, 2)
                            Exit For
                        End If
                    Next

                ElseIf Me.TextBox119.TextLength > 0 AndAlso FormatNumber(Me.TextBox119.Text, 2) > 0 Then
                    Me.TextBox119.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox119.Text) + dblDeposit, 2)
                    For idx As Integer = 31 To 1 Step -1
                        If Me.Month_2.Item(idx).Text.ToString().Length > 0 Then
                            Me.Month_2.Item(idx).Text = FormatNumber(Module_StringFormat.ToDecimal(CStr(Me.Month_2.Item(idx).Text)) + dblDeposit, 2)
                            Exit For
                        End If
                    Next

                Else
                    Me.TextBox87.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox87.Text) + dblDeposit, 2)
                    For idx As Integer = 31 To 1 Step -1
                        If Me.Month_1.Item(idx).Text.ToString().Length > 0 Then
                            ' replace amount into item
                            Me.Month_1.Item(idx).Text = FormatNumber(Module_StringFormat.ToDecimal(CStr(Me.Month_1.Item(idx).Text)) + dblDeposit, 2)
                            Exit For
                        End If
                    Next

                End If

                ' With the gap absorbed, the overpayment box is cleared and the balance box shows
                ' zero.
                Me.TextBox28.Text = ""
                Me.TextBox27.Text = "0.00"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the totals in a fixed order. Each step reads the text written by the step before,
    ''' so reordering the lines would use stale totals.
    ''' </summary>
    Private Sub ReCalculate_941()

        ' TextBox19 totals the six computed amounts. CheckBox1 is checked only when that total is
        ' exactly zero.
        Me.TextBox19.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox12.Text) + Module_StringFormat.ToDecimal(Me.TextBox191.Text) + Module_StringFormat.ToDecimal(Me.TextBox192.Text) + Module_StringFormat.ToDecimal(Me.TextBox14.Text) + Module_StringFormat.ToDecimal(Me.TextBox16.Text) + Module_StringFormat.ToDecimal(Me.TextBox18.Text), 2)
        Me.CheckBox1.Checked = IIf(Module_StringFormat.ToDecimal(Me.TextBox19.Text) = 0, True, False)
        Me.TextBox21.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox10.Text) + Module_StringFormat.ToDecimal(Me.TextBox19.Text) + Module_StringFormat.ToDecimal(Me.TextBox20.Text), 2)

        ' TextBox22 becomes TextBox152 minus TextBox21: 1,000.40 against 1,000.00 gives 0.40.
        ' Equal values give "0.00", the same result as the subtraction.
        If Module_StringFormat.ToDecimal(Me.TextBox152.Text) <> Module_StringFormat.ToDecimal(Me.TextBox21.Text) Then
            Me.TextBox22.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox152.Text) - Module_StringFormat.ToDecimal(Me.TextBox21.Text), 2)
        Else
            Me.TextBox22.Text = "0.00"
        End If

        ' Because TextBox22 is TextBox152 minus TextBox21, this sum comes to TextBox152 plus
        ' TextBox23 plus TextBox24.
        Me.TextBox25.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox21.Text) + Module_StringFormat.ToDecimal(Me.TextBox22.Text) + Module_StringFormat.ToDecimal(Me.TextBox23.Text) + Module_StringFormat.ToDecimal(Me.TextBox24.Text), 2)

        Me.TextBox195.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox188.Text) + Module_StringFormat.ToDecimal(Me.TextBox193.Text) + Module_StringFormat.ToDecimal(Me.TextBox194.Text), 2)
        ' TextBox187 is TextBox25 minus the TextBox195 total just computed, so TextBox195 must be
        ' set first.
        Me.TextBox187.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox25.Text) - Module_StringFormat.ToDecimal(Me.TextBox195.Text), 2)


        Me.TextBox200.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox196.Text) + Module_StringFormat.ToDecimal(Me.TextBox198.Text) + Module_StringFormat.ToDecimal(Me.TextBox199.Text), 2)
        ' TextBox26 is the deposit total in TextBox200, which includes TextBox196 from
        ' Calculate_941, minus TextBox201.
        Me.TextBox26.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox200.Text) - Module_StringFormat.ToDecimal(Me.TextBox201.Text), 2)

        ' Deposits above TextBox187 put the excess in TextBox28 and enable CheckBox2 and
        ' CheckBox3: 5,000 against 4,800 gives 200.00. Equal values go to the else branch, which
        ' shows a 0.00 balance and disables both boxes.
        If Module_StringFormat.ToDecimal(Me.TextBox26.Text) > Module_StringFormat.ToDecimal(Me.TextBox187.Text) Then
            Me.TextBox28.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox26.Text) - Module_StringFormat.ToDecimal(Me.TextBox187.Text), 2)
            Me.TextBox27.Text = ""
            Me.TextBox153.Text = "Amount is paid with return"
            Me.CheckBox3.Checked = True
            Me.CheckBox2.Enabled = True
            Me.CheckBox3.Enabled = True
        Else
            Me.TextBox27.Text = FormatNumber(Module_StringFormat.ToDecimal(Me.TextBox187.Text) - Module_StringFormat.ToDecimal(Me.TextBox26.Text), 2)
            Me.TextBox28.Text = ""
            Me.TextBox153.Text = Me.TextBox27.Text
            Me.CheckBox2.Checked = False
            Me.CheckBox3.Checked = False
            Me.CheckBox2.Enabled = False
            Me.CheckBox3.Enabled = False
        End If
    End Sub
End Class
