' Fills a quarter's daily tax amounts into three month collections and shows their totals,
' recomputes a chain of summary boxes whenever an amount box loses focus, and prints the form to a
' PDF. GetWagesToTax reads per-day wage and withholding arrays, rounds each day's amount to cents
' and writes it into Month_1, Month_2 or Month_3. The amount boxes accept only numeric keystrokes,
' are normalised to two decimals on leave, and then trigger ReCalculate_941. That routine runs
' only once blnFlagCalculation is True. ActPrint_Click may offer a data export, draws two to four
' pages, saves and opens the PDF, then deletes it and frees the drawing resources.
Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm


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
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox1 is set by ReCalculate_941. CheckBox3 may be ticked automatically by
    ''' ActPrint_Click.
    ''' </summary>
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox152 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox151 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Selecting index 1 adds page 3 to the printout.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    Private Sub GetWagesToTax(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim datFirstDayOfyear As Date
        Dim curEESocialSecurityTaxLimit As Decimal
        ' The first index picks the month of the quarter and the second the day of that month.
        ' Only rows 1 to 3 and columns 1 to 31 are read below.
        Dim dblWagesMonth1(4, 32) As Decimal
        Dim dblFITWMonth1(4, 32) As Decimal
        Dim dblWagesMonth2(4, 32) As Decimal
        Dim dblFITWMonth2(4, 32) As Decimal
        Dim dblWagesMonth3(4, 32) As Decimal
        Dim dblTaxAmount As Decimal
        Dim dblPriorAmount As Decimal
        Dim dblCurrentAmount As Decimal
        Dim dblTotalPayrollTax As Decimal

        datFirstDayOfyear = New Date(datQuarterFirstDay.Year, 1, 1)
        curEESocialSecurityTaxLimit = GetEmployerSocialSecurityTaxLimit(datFirstDayOfyear.Year)
        Try
            ' The five arrays are read right after this call, so they must hold the quarter's
            ' per-day figures once it returns.
            GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, dblWagesMonth1, dblWagesMonth2, _
                                          dblFITWMonth1, dblFITWMonth2, dblWagesMonth3, 0, False)

            '=======================================================
            ' Compute the tax liability of each day and
            ' fill in Month 1, 2, 3 of the quarter.
            '=====================================================
            dblTaxAmount = 0
            dblPriorAmount = 0
            dblCurrentAmount = 0
            dblTotalPayrollTax = 0

            Dim iEmpl As Integer
            Dim m_i1stDayOfPayrollMonth As Integer
            ' The outer loop walks the three months and the inner loop walks days 1 to 31. A day
            ' whose five figures are all zero is skipped, so its month box is left untouched.
            For iEmpl = 1 To 3
                For m_i1stDayOfPayrollMonth = 1 To 31
                    If dblWagesMonth1(iEmpl, m_i1stDayOfPayrollMonth) <> 0 Or dblWagesMonth2(iEmpl, m_i1stDayOfPayrollMonth) <> 0 Or _
                         dblFITWMonth1(iEmpl, m_i1stDayOfPayrollMonth) <> 0 Or dblFITWMonth2(iEmpl, m_i1stDayOfPayrollMonth) <> 0 Or _
                         dblWagesMonth3(iEmpl, m_i1stDayOfPayrollMonth) <> 0 Then

                        ' Each product is rounded to cents on its own before summing. For example,
                        ' 12.346 formats as "12.35" and Val turns it back into 12.35. A zero
                        ' product formats as ".00", which Val reads as 0.
                        dblTaxAmount = Val(Format(dblWagesMonth1(iEmpl, m_i1stDayOfPayrollMonth) * m_dblRate4, "#.00")) + _
                                       Val(Format(dblFITWMonth1(iEmpl, m_i1stDayOfPayrollMonth) * m_dblRate4, "#.00")) + _
                                       Val(Format(dblWagesMonth2(iEmpl, m_i1stDayOfPayrollMonth) * m_dblRate5, "#.00")) + _
                                       Val(Format(dblFITWMonth2(iEmpl, m_i1stDayOfPayrollMonth) * m_dblRate5, "#.00")) + _
                                       Val(Format(dblWagesMonth3(iEmpl, m_i1stDayOfPayrollMonth) * m_dblRate3, "#.00"))

                        ' The month row decides which running total receives the day's amount.
                        ' Despite their names, dblPriorAmount holds month 1, dblCurrentAmount
                        ' month 2 and dblTotalPayrollTax month 3.
                        Select Case iEmpl
                            Case 1
                                '--- Month 1
                                dblPriorAmount = dblPriorAmount + dblTaxAmount
                                Month_1.Item(m_i1stDayOfPayrollMonth).Text = FormatNumber(dblTaxAmount, 2)
                            Case 2
                                '--- Month 2
                                dblCurrentAmount = dblCurrentAmount + dblTaxAmount
                                Month_2.Item(m_i1stDayOfPayrollMonth).Text = FormatNumber(dblTaxAmount, 2)
                            Case 3
                                '--- Month 3
                                dblTotalPayrollTax = dblTotalPayrollTax + dblTaxAmount
                                Month_3.Item(m_i1stDayOfPayrollMonth).Text = FormatNumber(dblTaxAmount, 2)

                        End Select
                    End If
                Next m_i1stDayOfPayrollMonth
            Next iEmpl

            ' Receives the month collections and running totals only after the per-day amounts
            ' have been written and summed.
            GetFederalWithholdingByDay(datQuarterFirstDay, datQuarterLastDay, Month_1, Month_2, Month_3, dblPriorAmount, dblCurrentAmount, dblTotalPayrollTax)

            ' A month total of zero shows as a blank box, while the quarter total in TextBox152
            ' always shows, even as 0.00.
            TextBox87.Text = IIf(dblPriorAmount <> 0, FormatNumber(dblPriorAmount, 2), "")
            TextBox119.Text = IIf(dblCurrentAmount <> 0, FormatNumber(dblCurrentAmount, 2), "")
            TextBox151.Text = IIf(dblTotalPayrollTax <> 0, FormatNumber(dblTotalPayrollTax, 2), "")
            TextBox152.Text = FormatNumber(dblPriorAmount + dblCurrentAmount + dblTotalPayrollTax, 2)

        Catch ex As System.Exception
            ' Any failure in the calculation or filling ends with this message, and boxes already
            ' filled keep their values.
            MsgBox("Calculate  Error = " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            dblWagesMonth1 = Nothing
            dblWagesMonth2 = Nothing
            dblFITWMonth1 = Nothing
            dblFITWMonth2 = Nothing
            dblWagesMonth3 = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, the decimal point and the minus sign.
    ''' It doesn't limit how many points or minus signs are typed, so text like "1.2.3" can reach
    ''' the Leave handler.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress, _
    TextBox22.KeyPress, TextBox24.KeyPress, TextBox26.KeyPress, TextBox23.KeyPress, TextBox11.KeyPress, TextBox187.KeyPress, TextBox188.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar.ToString = ".") OrElse (e.KeyChar.ToString = "-") Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Sets the calculation flag, converts the box text to Decimal and writes it back with two
    ''' decimals. Text that won't convert, including empty text, throws and the box is cleared. The
    ''' Finally block recalculates the form either way.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.Leave _
        , TextBox20.Leave, TextBox24.Leave, TextBox26.Leave, TextBox23.Leave, TextBox11.Leave, TextBox187.Leave, TextBox188.Leave
        Dim m_decNewAmount As Decimal
        Try
            blnFlagCalculation = True
            m_decNewAmount = sender.Text()
            ' Decimal.Round uses banker's rounding: "12.345" becomes 12.34 and "12.355" becomes
            ' 12.36. The format gives at least one integer digit and no group separators.
            sender.Text = Decimal.Round(m_decNewAmount, 2).ToString("############0.00")
        Catch ex As System.Exception
            sender.Text = ""
        Finally
            ReCalculate_941()
        End Try
    End Sub
    ''' <summary>
    ''' Each box is computed from boxes written earlier in this routine, so the order of the steps
    ''' matters. Nothing is done until a Leave handler has set blnFlagCalculation.
    ''' </summary>
    Private Sub ReCalculate_941()
        If blnFlagCalculation = False Then Exit Sub

        ' The value goes through Double and FormatNumber rounds it to two decimals. For example,
        ' 1000 in TextBox11 gives 124.00.
        TextBox12.Text = FormatNumber(Convert.ToDouble(ToDecimal(TextBox11.Text)) * 0.124, 2)

        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + _
                                      ToDecimal(TextBox14.Text) + _
                                      ToDecimal(TextBox16.Text) + _
                                      ToDecimal(TextBox18.Text), 2)
        ' CheckBox1 is ticked exactly when the TextBox19 sum is zero.
        CheckBox1.Checked = IIf(ToDecimal(TextBox19.Text) = 0, True, False)


        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + _
                                      ToDecimal(TextBox19.Text) + _
                                      ToDecimal(TextBox20.Text), 2)

        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + _
                                      ToDecimal(TextBox22.Text) + _
                                      ToDecimal(TextBox23.Text) + _
                                      ToDecimal(TextBox24.Text), 2)

        ' TextBox187 is also in the handlers' lists, but this line overwrites it on every
        ' recalculation.
        TextBox187.Text = FormatNumber(ToDecimal(TextBox25.Text) - _
                                       ToDecimal(TextBox188.Text), 2)

        ' The sign of TextBox187 minus TextBox26 decides which box gets the difference. With 500
        ' and 450, TextBox27 and TextBox153 get 50.00 and TextBox28 is blank. When the two are
        ' equal, the else branch puts 0.00 in TextBox28 and blanks TextBox27.
        If ToDecimal(TextBox187.Text) > ToDecimal(TextBox26.Text) Then
            TextBox27.Text = FormatNumber(ToDecimal(TextBox187.Text) - _
                                          ToDecimal(TextBox26.Text), 2)
            TextBox28.Text = ""
            TextBox153.Text = TextBox27.Text
        Else
            TextBox28.Text = FormatNumber(ToDecimal(TextBox26.Text) - _
                                          ToDecimal(TextBox187.Text), 2)
            TextBox27.Text = ""
            TextBox153.Text = "0.00"
        End If
    End Sub
    ''' <summary>
    ''' Turns Enter into a Tab keystroke so focus moves to the next control.
    ''' </summary>
    Private Sub PR_941_24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()

        Dim m_strOutputFile As String
        Dim m_strBackupPdf As String
        Dim m_blnSS8 As Boolean

        ' When TextBox28 holds a positive amount and neither option is chosen, CheckBox3 is chosen
        ' by default before the pages are drawn.
        If ToDecimal(TextBox28.Text) > 0 And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            CheckBox3.Checked = True
        End If


        ' The PDF is written into the folder named by the company ID under the database path.
        m_strBackupPdf = g_strDatabasePath + g_strMyCompanyID + "\"
        m_strOutputFile = m_strBackupPdf & "000941.pdf"
        m_blnSS8 = IIf(Microsoft.VisualBasic.Mid(g_strCustomerModules, 13, 1) = "1", True, False)
        Try
            ' The export prompt appears only when the 13th character of g_strCustomerModules is
            ' "1", and the export runs only on a Yes answer.
            If Microsoft.VisualBasic.Mid(g_strCustomerModules, 13, 1) = "1" Then
                Using ErrorPage As New ErrorForm
                ErrorPage.g_blnFlagYes = True
                ErrorPage.g_strTextMSG = "Do you want to Create 941 data information for electronic filing -  SSA ?"
                If ErrorPage.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                    Call Create941InformationFile(g_Year, g_Quarter)
                End If
                End Using
            End If

            ' Pages 1 and 2 always print. Page 4 prints only when TextBox153 exceeds 1, so an
            ' amount of 0.50 or 1.00 leaves it out.
            Call PrintPage_1()
            Call PrintPage_2()
            If Me.ComboBox1.SelectedIndex = 1 Then Call PrintPage_3()
            If ToDecimal(TextBox153.Text) > 1 Then Call PrintPage_4()

            C1PdfDocument1.Save(m_strOutputFile)
            ' Receives the saved file before the Finally block deletes it.
            StartAndWaitProcess(m_strOutputFile)
        Catch ex As Exception
            MsgBox("Generating   Error = " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is deleted whether or not printing failed, so no copy stays in the company
            ' folder.
            If System.IO.File.Exists(m_strOutputFile) = True Then

                My.Computer.FileSystem.DeleteFile(m_strOutputFile)
            End If
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
End Class
