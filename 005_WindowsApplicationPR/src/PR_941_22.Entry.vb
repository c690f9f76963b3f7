' Builds the quarterly 941 form: daily tax liabilities are collected into per-day boxes and month
' totals, and the form's line amounts are derived from those totals and the entered values.
' GetWagesToTax writes the deposit total to TextBox152, and ReCalculate_941 reads it, so the
' liabilities must be loaded before a recalculation can give a right adjustment. Amount boxes are
' filtered on each key, rounded when left, and then trigger ReCalculate_941, which does nothing
' while blnFlagCalculation is False. Printing assembles PDF pages whose selection depends on
' ComboBox1 and on the balance that ReCalculate_941 leaves in TextBox153.
Imports WindowsApplication_PR.Module_StringFormat
Imports WindowsApplication_PR.Module_TaxTables

Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' WithEvents is needed so the Handles clauses on the amount-box handlers below can bind to
    ''' these controls.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox191 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox192 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TextBox200 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox195 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox193 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox188 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Derives every computed box from the entered boxes in a fixed order, because each later sum
    ''' reads boxes written by earlier steps. Nothing is computed while blnFlagCalculation is False.
    ''' </summary>
    Private Sub ReCalculate_941()
        If blnFlagCalculation = True Then
            ' The entered amount times 0.124 gives the tax, so 1,000.00 yields 124.00.
            TextBox12.Text = FormatNumber(CDbl(ToDecimal(TextBox11.Text)) * 0.124, 2)
            TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox191.Text) + ToDecimal(TextBox192.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)
            ' CheckBox1 is checked only when the summed total is exactly zero, and is unchecked on
            ' every other result.
            CheckBox1.Checked = IIf(ToDecimal(TextBox19.Text) = 0, True, False)
            TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text) + ToDecimal(TextBox20.Text), 2)
            ' The difference makes TextBox21 plus TextBox22 equal the deposit total in TextBox152,
            ' so TextBox25 follows the deposits. With TextBox152 = 1,000.00 and TextBox21 =
            ' 998.50, TextBox22 becomes 1.50.
            If ToDecimal(TextBox152.Text) <> ToDecimal(TextBox21.Text) Then
                TextBox22.Text = FormatNumber(ToDecimal(TextBox152.Text) - ToDecimal(TextBox21.Text), 2)
            Else
                TextBox22.Text = "0.00"
            End If
            TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text) + ToDecimal(TextBox23.Text) + ToDecimal(TextBox24.Text), 2)

            TextBox196.Text = FormatNumber(ToDecimal(TextBox188.Text) + ToDecimal(TextBox193.Text) + ToDecimal(TextBox195.Text) + ToDecimal(TextBox187.Text), 2)
            TextBox198.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox196.Text), 2)
            TextBox215.Text = FormatNumber(ToDecimal(TextBox199.Text) + ToDecimal(TextBox200.Text) + ToDecimal(TextBox26.Text) + ToDecimal(TextBox214.Text), 2)

            ' Exactly one of TextBox27 and TextBox28 holds an amount. With TextBox198 = 500.00 and
            ' TextBox215 = 650.00, TextBox28 gets 150.00 and TextBox27 is blanked. When the two
            ' are equal, the Else branch runs and TextBox27 gets 0.00.
            If ToDecimal(TextBox215.Text) > ToDecimal(TextBox198.Text) Then
                TextBox28.Text = FormatNumber(ToDecimal(TextBox215.Text) - ToDecimal(TextBox198.Text), 2)
                TextBox27.Text = ""
                TextBox153.Text = "0.00"
                CheckBox3.Checked = True
                CheckBox2.Enabled = True
                CheckBox3.Enabled = True
            Else
                TextBox27.Text = FormatNumber(ToDecimal(TextBox198.Text) - ToDecimal(TextBox215.Text), 2)
                TextBox28.Text = ""
                ' TextBox153 carries the balance due to ActPrint_Click, which prints the voucher
                ' only when it is above 1.
                TextBox153.Text = TextBox27.Text
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox2.Enabled = False
                CheckBox3.Enabled = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the per-day boxes Month_1 to Month_3 and the three month totals for the quarter, then
    ''' writes their sum to TextBox152. An exception, such as an impossible date on a day with
    ''' amounts, stops the loop. The message is then shown, and the totals are left as they were.
    ''' </summary>
    Private Sub GetWagesToTax(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        ' Only the year of this date is used, to look up the limit.
        Dim datMonthFisrtDay As Date = New Date(datQuarterFirstDay.Year, 1, 1)
        Dim SSL_Limit As Decimal = GetEmployerSocialSecurityTaxLimit(datMonthFisrtDay.Year)
        ' The arrays have bounds 0..4 by 0..32. The loops read only months 1 to 3 and days 1 to 31
        ' of the arrays handed to GetTaxLiabilityForEmployee.
        Dim arrWages1(4, 32), arrWages2(4, 32), arrWages3(4, 32), arrTips1(4, 32), arrTips2(4, 32) As Decimal
        Dim dltTotalMonth1 As Decimal = 0
        Dim dltTotalMonth2 As Decimal = 0
        Dim dltTotalMonth3 As Decimal = 0
        Dim dltTotalMonth12 As Decimal = 0

        Try

            GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, arrWages1, arrWages2, arrWages3, arrTips1, arrTips2, 0, False)
            Dim SSDue As Decimal
            Dim MDCDue As Decimal

            Dim Total_Wages1 As Decimal
            Dim Total_Wages2 As Decimal
            Dim Total_Wages3 As Decimal

            Dim strText As String
            Dim datCheckDate As Date
            For Month As Integer = 1 To 3
                For intCheck As Integer = 1 To 31
                    ' Days where all five amounts are zero are skipped, so their boxes keep
                    ' whatever text they already had and add nothing to the totals.
                    If arrWages1(Month, intCheck) <> 0 Or arrWages2(Month, intCheck) <> 0 Or arrWages3(Month, intCheck) <> 0 Or arrTips1(Month, intCheck) <> 0 Or arrTips2(Month, intCheck) <> 0 Then
                        ' Each product passes through Format and Val before the five are added, so
                        ' rounding is applied to each product separately and not to the sum.
                        SSDue = (Val(Format(arrWages1(Month, intCheck) * m_dblRate4, USshort_DOLLAR_FORMAT)) _
                               + Val(Format(arrWages3(Month, intCheck) * m_dblRate4, USshort_DOLLAR_FORMAT)) _
                               + Val(Format(arrWages2(Month, intCheck) * m_dblRate5, USshort_DOLLAR_FORMAT)) _
                               + Val(Format(arrTips1(Month, intCheck) * m_dblRate5, USshort_DOLLAR_FORMAT)) _
                               + Val(Format(arrTips2(Month, intCheck) * m_dblRate3, USshort_DOLLAR_FORMAT)))
                        ' The calendar month is the quarter's month offset by the quarter, so
                        ' quarter 3, month 2 gives month 8. A day with amounts must be a real date
                        ' in that month; otherwise the parse throws, the catch shows the message, and
                        ' no month box or total below is updated.
                        strText = (Month + 3 * (g_Quarter - 1)).ToString & _strMonth & intCheck.ToString & _strSlashYear & g_Year.ToString
                        datCheckDate = Date.Parse(strText, System.Globalization.CultureInfo.InvariantCulture)
                        ' The same date is passed as start and end, so the amount is taken for
                        ' that single day and added to its box.
                        MDCDue = GetFederalDeductionAmount(datCheckDate, datCheckDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)
                        Select Case Month
                            Case 1
                                dltTotalMonth1 += SSDue + MDCDue
                                Month_1(intCheck).Text = FormatNumber(SSDue + MDCDue, 2)
                            Case 2
                                dltTotalMonth2 += SSDue + MDCDue
                                Month_2(intCheck).Text = FormatNumber(SSDue + MDCDue, 2)
                            Case 3
                                dltTotalMonth3 += SSDue + MDCDue
                                Month_3(intCheck).Text = FormatNumber(SSDue + MDCDue, 2)
                        End Select
                    End If
                Next
            Next

            ' A month with a zero total shows an empty box instead of 0.00.
            If dltTotalMonth1 = 0 Then
                TextBox87.Text = "" 'no tax deposit required
            Else
                TextBox87.Text = FormatNumber(dltTotalMonth1, 2)
            End If
            If dltTotalMonth2 = 0 Then
                TextBox119.Text = "" 'no tax deposit required
            Else
                TextBox119.Text = FormatNumber(dltTotalMonth2, 2)
            End If
            If dltTotalMonth3 = 0 Then
                TextBox151.Text = "" 'no tax deposit required
            Else
                TextBox151.Text = FormatNumber(dltTotalMonth3, 2)
            End If
            ' The quarter total is the sum of the unrounded month totals, so it can differ
            ' slightly from adding the three displayed month boxes.
            TextBox152.Text = FormatNumber(dltTotalMonth1 + dltTotalMonth2 + dltTotalMonth3, 2)
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            arrWages1 = Nothing
            arrWages2 = Nothing
            arrWages3 = Nothing
            arrTips1 = Nothing
            arrTips2 = Nothing
        End Try

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    TextBox195.KeyPress, TextBox214.KeyPress, TextBox213.KeyPress, TextBox212.KeyPress, TextBox211.KeyPress, TextBox210.KeyPress, TextBox209.KeyPress, TextBox208.KeyPress, TextBox205.KeyPress, TextBox204.KeyPress, TextBox200.KeyPress, TextBox199.KeyPress, TextBox193.KeyPress, TextBox188.KeyPress, TextBox187.KeyPress, TextBox26.KeyPress, TextBox24.KeyPress, TextBox23.KeyPress, TextBox22.KeyPress, TextBox20.KeyPress, TextBox11.KeyPress

        ' Digits, control keys such as Backspace, the period and the minus sign pass. Every other
        ' key is swallowed. Text like "1.2.3" can still be typed, and the Leave handler then
        ' clears it.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." OrElse e.KeyChar = "-" Then
        Else
            e.Handled = True
        End If
    End Sub


    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    TextBox195.Leave, TextBox214.Leave, TextBox213.Leave, TextBox212.Leave, TextBox211.Leave, TextBox210.Leave, TextBox209.Leave, TextBox208.Leave, TextBox205.Leave, TextBox204.Leave, TextBox200.Leave, TextBox199.Leave, TextBox193.Leave, TextBox188.Leave, TextBox187.Leave, TextBox26.Leave, TextBox24.Leave, TextBox23.Leave, TextBox22.Leave, TextBox20.Leave, TextBox11.Leave
        Try
            ' Text that CDec cannot convert, including an empty box, jumps to the Catch and leaves
            ' the box empty.
            Dim decAmount As Decimal = CDec(sender.Text())
            ' Decimal.Round uses round-half-to-even by default, so 12.345 becomes 12.34 while
            ' 12.355 becomes 12.36. The format has no group separators.
            sender.Text = Decimal.Round(decAmount, 2).ToString("#########0.00")
        Catch ex As Exception
            sender.Text = ""
        Finally
            ' Recalculation runs after every leave, whether the value converted or was cleared.
            ReCalculate_941()
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control by sending Tab. Ctrl+M, with Control as the only
    ''' modifier, switches to manual entry.
    ''' </summary>
    Private Sub PR_941_21_Q2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        ElseIf e.KeyCode = Keys.M AndAlso e.Modifiers = Keys.Control Then
            ' Turning the flag off makes ReCalculate_941 return without changes, so values typed
            ' into computed boxes are not overwritten. Nothing in this handler turns it back on.
            blnFlagCalculation = False

            For Each ctrl As Windows.Forms.Control In Panel1.Controls
                ' The exact type match reaches only plain TextBox controls that are direct
                ' children of each panel. Derived text boxes and boxes inside nested containers
                ' stay unchanged.
                If ctrl.GetType Is GetType(Windows.Forms.TextBox) Then
                    With CType(ctrl, Windows.Forms.TextBox)
                        .BackColor = Color.LightYellow
                        .Enabled = True
                    End With
                End If
            Next
            For Each ctrl As Windows.Forms.Control In Panel2.Controls
                If ctrl.GetType Is GetType(Windows.Forms.TextBox) Then
                    With CType(ctrl, Windows.Forms.TextBox)
                        .BackColor = Color.LightYellow
                        .Enabled = True
                    End With
                End If
            Next

            For Each ctrl As Windows.Forms.Control In Panel3.Controls
                If ctrl.GetType Is GetType(Windows.Forms.TextBox) Then
                    With CType(ctrl, Windows.Forms.TextBox)
                        .BackColor = Color.LightYellow
                        .Enabled = True
                    End With
                End If
            Next

            For Each ctrl As Windows.Forms.Control In Panel4.Controls
                If ctrl.GetType Is GetType(Windows.Forms.TextBox) Then
                    With CType(ctrl, Windows.Forms.TextBox)
                        .BackColor = Color.LightYellow
                        .Enabled = True
                    End With
                End If
            Next
            For Each ctrl As Windows.Forms.Control In Panel5.Controls
                If ctrl.GetType Is GetType(Windows.Forms.TextBox) Then
                    With CType(ctrl, Windows.Forms.TextBox)
                        .BackColor = Color.LightYellow
                        .Enabled = True
                    End With
                End If
            Next
        End If
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        ' The file name depends only on the database path and company ID, so each print reuses and
        ' overwrites the same path.
        Dim strPdfFileName As String = g_strDatabasePath & g_strMyCompanyID & "_941_" & ".pdf"
        Try

            ' Mid is 1-based, so this tests the 13th character of the module string. The e-file
            ' question is asked only when it is "T".
            If Mid(g_strCustomerModules, 13, 1) = "T" Then
                Using frmError As New ErrorForm
                frmError.g_blnFlagYes = True
                frmError.g_strTextMSG = "Do you want to create file 941 for e-file process? "
                If frmError.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    Create941InformationFile(g_Year, g_Quarter)
                End If
                End Using
            End If
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            ' The Schedule B page is added only when the second ComboBox1 entry is selected.
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_ScheduleB()
            End If

            ' The voucher is printed only for a balance due above 1.00. After an overpayment,
            ' ReCalculate_941 sets TextBox153 to 0.00, so no voucher is printed.
            If ToDecimal(TextBox153.Text) > 1 Then
                PrintPage_Voucher()
            End If


            C1PdfDocument1.Save(strPdfFileName)
            ' The PDF is opened through StartAndWaitProcess before the Finally block runs, and the
            ' file is removed by the Finally that follows.
            Call StartAndWaitProcess(strPdfFileName)
            Exit Sub
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        Finally
            ' The Finally block runs after both Exit Sub paths, so the saved PDF is deleted after
            ' viewing and also after a failure.
            If System.IO.File.Exists(strPdfFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strPdfFileName)
            End If
            ' The PDF document is cleared on every exit path, including after an error.
            Me.C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts and form images the pages draw with. The document reads them until it is saved,
    ' so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)


End Class
