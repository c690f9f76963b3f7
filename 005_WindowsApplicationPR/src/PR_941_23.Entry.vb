' Fills the quarter's daily tax-liability grid and month totals, limits and normalizes typing in a
' fixed set of amount boxes, and prints the form to a PDF. GetWagesToTax gets per-day amounts from
' GetTaxLiabilityForEmployee and applies the form's rates. It writes each nonzero day into the
' Month_1, Month_2 and Month_3 collections and hands the running totals to
' GetFederalWithholdingByDay before showing them. Every Leave of an amount box ends in
' ReCalculate_941, even when the text was rejected. ActPrint_Click clears the shared
' C1PdfDocument1, draws the pages, saves and opens the file, then deletes it and frees
' m_PrintResources.
Imports C1.Win.C1Report
Imports System.IO
Imports ERP_Reports.ReportsFreeForm
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Panel1 to Panel5 are the containers whose direct TextBox children the Ctrl+M branch of the
    ''' key handler unlocks.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    Private Sub GetWagesToTax(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        ' Only the year of this January-first date is used, to look up the social security wage
        ' limit for the quarter's calendar year.
        Dim datSystemDate As New Date(datQuarterFirstDay.Year, 1, 1)
        Dim SocialSecurityMaxAmount As Decimal
        SocialSecurityMaxAmount = GetEmployerSocialSecurityTaxLimit(datSystemDate.Year)
        ' Each array is indexed (month of quarter, day of month), giving bounds 0..4 and 0..32,
        ' but the loop below reads only months 1 to 3 and days 1 to 31.
        Dim WagesTipsAndOtherComp(4, 32) As Decimal
        Dim dblAccrualTypeTips(4, 32) As Decimal
        Dim dblMedicare(4, 32) As Decimal
        Dim dblAdditionalMedicare(4, 32) As Decimal
        Dim dblSocialSecurity(4, 32) As Decimal
        Dim dblMonth1 As Decimal
        Dim dblMonth2 As Decimal
        Dim dblMonth3 As Decimal
        Dim dblQuarter As Decimal
        Dim dblMonth1_TaxRate As Decimal
        Dim dblMonth2_TaxRate As Decimal
        Dim dblMonth3_TaxRate As Decimal

        dblMonth1_TaxRate = 0
        dblMonth2_TaxRate = 0
        dblMonth3_TaxRate = 0

        Try
            GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, WagesTipsAndOtherComp, dblAccrualTypeTips, dblMedicare, dblSocialSecurity, dblAdditionalMedicare, PR_EmployeeType._941)

            Dim dblMonth As Decimal
            Dim intColumnNumber As Integer
            For intColumnNumber = 1 To 3
                For intRowNumber = 1 To 31
                    ' Days where all five amounts are zero are skipped, so their text boxes are
                    ' left as they were.
                    If WagesTipsAndOtherComp(intColumnNumber, intRowNumber) <> 0 Or _
                        dblAccrualTypeTips(intColumnNumber, intRowNumber) <> 0 Or _
                        dblMedicare(intColumnNumber, intRowNumber) <> 0 Or _
                        dblSocialSecurity(intColumnNumber, intRowNumber) <> 0 Or _
                        dblAdditionalMedicare(intColumnNumber, intRowNumber) <> 0 Then
                        ' Wages and Medicare use m_dblRate4, tips and social security use
                        ' m_dblRate5, and additional Medicare uses m_dblRate3. Each product is
                        ' formatted with eDollarsOnly and read back with Val before summing, so
                        ' the day's figure is a sum of five separately formatted terms rather than
                        ' one formatted total.
                        dblMonth = Val(Format((WagesTipsAndOtherComp(intColumnNumber, intRowNumber) * m_dblRate4), eDollarsOnly)) + _
                                   Val(Format((dblMedicare(intColumnNumber, intRowNumber) * m_dblRate4), eDollarsOnly)) + _
                                   Val(Format((dblAccrualTypeTips(intColumnNumber, intRowNumber) * m_dblRate5), eDollarsOnly)) + _
                                   Val(Format((dblSocialSecurity(intColumnNumber, intRowNumber) * m_dblRate5), eDollarsOnly)) + _
                                   Val(Format((dblAdditionalMedicare(intColumnNumber, intRowNumber) * m_dblRate3), eDollarsOnly))

                        ' The column picks the month collection, and Item(intRowNumber) is that
                        ' day's text box.
                        Select Case intColumnNumber
                            Case 1
                                dblMonth1 += dblMonth
                                Month_1.Item(intRowNumber).Text = FormatNumber(dblMonth, 2)
                            Case 2
                                dblMonth2 += dblMonth
                                Month_2.Item(intRowNumber).Text = FormatNumber(dblMonth, 2)
                            Case 3
                                dblMonth3 += dblMonth
                                Month_3.Item(intRowNumber).Text = FormatNumber(dblMonth, 2)
                        End Select
                    End If
                Next
            Next

            ' This receives the three month collections and the running totals after the liability
            ' pass, and before the totals are displayed.
            GetFederalWithholdingByDay(datQuarterFirstDay, datQuarterLastDay, Month_1, Month_2, Month_3, dblMonth1, dblMonth2, dblMonth3)

            ' A month with a zero total shows blank, while the quarter total always shows, as
            ' "0.00" when all three months are zero.
            TextBox87.Text = IIf(dblMonth1 <> 0, FormatNumber(dblMonth1, 2), "")
            TextBox119.Text = IIf(dblMonth2 <> 0, FormatNumber(dblMonth2, 2), "")
            TextBox151.Text = IIf(dblMonth3 <> 0, FormatNumber(dblMonth3, 2), "")
            TextBox152.Text = FormatNumber(dblMonth1 + dblMonth2 + dblMonth3, 2)

        Catch ex As Exception
            ' The exception text is appended directly after the fixed message, with no separator.
            MsgBox("GetWagesToTax Failed." & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' This is in Finally, so the five arrays are released on both the success and the
            ' error path.
            Erase WagesTipsAndOtherComp
            Erase dblAccrualTypeTips
            Erase dblMedicare
            Erase dblSocialSecurity
            Erase dblAdditionalMedicare
        End Try
    End Sub

    ''' <summary>
    ''' This handler is shared by the amount boxes. It passes digits, control keys such as
    ''' Backspace, "." and "-", and suppresses everything else. It does not stop text like "1.2.3"
    ''' or "--5", which the Leave handler clears.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    TextBox195.KeyPress, TextBox188.KeyPress, TextBox193.KeyPress, TextBox187.KeyPress, _
     TextBox200.KeyPress, TextBox199.KeyPress, _
    TextBox211.KeyPress, TextBox212.KeyPress, TextBox213.KeyPress, TextBox214.KeyPress, TextBox210.KeyPress, TextBox209.KeyPress, TextBox208.KeyPress, TextBox204.KeyPress, TextBox11.KeyPress, TextBox20.KeyPress, TextBox22.KeyPress, TextBox23.KeyPress, TextBox24.KeyPress, TextBox26.KeyPress, TextBox205.KeyPress

        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." OrElse e.KeyChar = "-" Then

        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    TextBox195.Leave, TextBox188.Leave, TextBox193.Leave, TextBox187.Leave, _
     TextBox200.Leave, TextBox199.Leave, _
    TextBox211.Leave, TextBox212.Leave, TextBox213.Leave, TextBox214.Leave, TextBox210.Leave, TextBox209.Leave, TextBox208.Leave, TextBox204.Leave, TextBox11.Leave, TextBox20.Leave, TextBox22.Leave, TextBox23.Leave, TextBox24.Leave, TextBox26.Leave, TextBox205.Leave
        Try
            Dim dblValue As Decimal
            Dim sender_dblValue As Decimal

            ' The late-bound Text converts to Decimal and throws on empty or malformed text, which
            ' the Catch turns into an empty box.
            sender_dblValue = sender.Text
            ' Math.Round on a Decimal rounds halves to even: "12.345" becomes 12.34 and "12.355"
            ' becomes 12.36.
            dblValue = Math.Round(sender_dblValue, 2)
            sender.Text = dblValue.ToString("f2") 'Displays only two decimal places

        Catch ex As Exception
            sender.Text = ""
        Finally
            ' This runs in Finally, so totals are recalculated after every Leave, including after
            ' a box was cleared.
            ReCalculate_941()
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus by sending Tab. Ctrl+M matches only when Control is the sole modifier, so
    ''' Ctrl+Shift+M does nothing.
    ''' </summary>
    Private Sub PR_941_21_Q2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(Chr(9)) ' Send tab
        ElseIf e.KeyCode = Keys.M AndAlso e.Modifiers = Keys.Control Then

            blnFlagCalculation = False
            For Each obj As Control In Panel1.Controls
                ' The exact type test skips controls derived from TextBox, and only direct
                ' children of each panel are visited.
                If obj.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = obj
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next obj
            For Each obj As Control In Panel2.Controls
                If obj.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = obj
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next obj
            For Each obj As Control In Panel3.Controls
                If obj.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = obj
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next obj
            For Each obj As Control In Panel4.Controls
                If obj.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = obj
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next obj
            For Each obj As Control In Panel5.Controls
                If obj.GetType Is GetType(TextBox) Then
                    Dim txt As TextBox = obj
                    txt.BackColor = Color.LightYellow
                    txt.Enabled = True
                End If
            Next obj
        End If
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Clearing first keeps pages from an earlier print out of this document.
        C1PdfDocument1.Clear()

        Dim strDocFileName As String
        strDocFileName = g_strDatabasePath + g_strMyCompanyID + "\941_Files\941Information.pdf"
        ' The folder is created before the Try, so a failure here is not caught by the handler
        ' below.
        If Not IO.Directory.Exists(g_strDatabasePath + g_strMyCompanyID + "\941_Files") Then IO.Directory.CreateDirectory(g_strDatabasePath + g_strMyCompanyID + "\941_Files")

        Try
            ' Mid is 1-based, so this tests the 13th character of the module string. Printing
            ' continues whether or not the information file is created.
            If Mid(g_strCustomerModules, 13, 1) = "Y" Then
                Using myInstance As New ErrorForm
                myInstance.g_blnFlagYes = True
                myInstance.g_strTextMSG = "It has been detected that you are connected into an Internet network." + _
                    " To process Electronic Filing, all the windows programs must be closed." + _
                    " Would you like to close all the programs and process electronic filing? If you click [No] the payroll programs will stay open."
                If myInstance.ShowDialog = DialogResult.Yes Then
                    Create941InformationFile(g_Year, g_Quarter)
                End If
                End Using
            End If

            PrintPage_1()
            PrintPage_2()
            PrintPage_3()

            ' The Schedule B page is added only when the second combo item (index 1) is selected.
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_ScheduleB()
            End If

            ' The voucher is printed only when the amount exceeds 1: 1.00 skips it and 1.01 prints
            ' it.
            If ToDecimal(TextBox153.Text) > 1 Then
                PrintPage_Voucher()
            End If

            C1PdfDocument1.Save(strDocFileName)
            ' The Finally block deletes this file once the call returns.
            StartAndWaitProcess(strDocFileName)

        Catch ex As Exception
            MsgBox("An error has occurred." + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' The file is deleted even after an error, and the existence check covers a save that
            ' never happened.
            If File.Exists(strDocFileName) Then
                My.Computer.FileSystem.DeleteFile(strDocFileName)
            End If

            ' A second Clear drops the drawn pages before the resources they used are disposed.
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts and form images the pages draw with. The document reads them until it is saved,
    ' so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
