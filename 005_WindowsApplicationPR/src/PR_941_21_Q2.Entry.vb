' Computes a daily amount for every day of the quarter's three months and writes it to the Month_1
' to Month_3 cells, with monthly subtotals and a quarter total. The amount text boxes accept only
' number-like keys, are rounded to two decimals when focus leaves, and then trigger
' ReCalculate_941. ActPrint_Click draws the pages into C1PdfDocument1, saves them as a PDF in the
' company folder and opens it. Afterwards it deletes the file, clears the document and disposes
' the drawing resources.
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid

Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Each print draws its pages into this document, and ActPrint_Click clears it before and
    ''' after, so no page carries over to the next print.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument

    Private Sub GetWagesToTax(datQuarterFirstDay As Date, datQuarterLastDay As Date)
        Dim datYearFirstDay As New Date(datQuarterFirstDay.Year, 1, 1)

        Dim dblEmployerSocialSecurityLimit As Decimal = GetEmployerSocialSecurityTaxLimit(datYearFirstDay.Year)

        Dim G As Decimal
        Dim decI As Decimal
        Dim M As Decimal
        Dim Q As Decimal

        ' The bounds allow indexes 0 to 4 and 0 to 32. The loops below read only rows 1 to 3 as
        ' the month within the quarter and columns 1 to 31 as the day.
        Dim Wages(4, 32) As Decimal, TaxesTaken(4, 32) As Decimal, TaxesWithheld(4, 32) As Decimal, TaxesDeposited(4, 32) As Decimal

        Dim LaborWages(4, 32) As Decimal
        Dim LaborWK_First As Decimal

        Dim FederalTaxesWithheld_First, FederalTaxesWithheld_Second, FederalTaxesWithheld_Third As Decimal

        Dim dblFederalWT_First As Decimal
        Dim dtmTaxPeriod As Date

        G = 0 : decI = 0 : M = 0 : Q = 0

        Try
            GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, Wages, TaxesTaken, TaxesWithheld, TaxesDeposited, LaborWages, 0, False)

            FederalTaxesWithheld_First = 0
            FederalTaxesWithheld_Second = 0
            FederalTaxesWithheld_Third = 0

            For i As Integer = 1 To 3
                'Get amounts from Daily only.

                For j As Integer = 1 To 31
                    ' Days with no amounts in any array are skipped, so they get neither a cell
                    ' value nor a federal withholding lookup.
                    If Wages(i, j) = 0 And TaxesTaken(i, j) = 0 And TaxesWithheld(i, j) = 0 And TaxesDeposited(i, j) = 0 And LaborWages(i, j) = 0 Then Continue For

                    ' Each product is rounded to two decimals before summing, so the total is a
                    ' sum of rounded parts. For example, 12.344 becomes "12.34", and then 12.34.
                    LaborWK_First = Val(Format(Wages(i, j) * m_dblRate4, "#.00")) + Val(Format(TaxesWithheld(i, j) * m_dblRate4, "#.00")) + Val(Format(TaxesTaken(i, j) * m_dblRate5, "#.00")) + Val(Format(TaxesDeposited(i, j) * m_dblRate5, "#.00")) + Val(Format(LaborWages(i, j) * m_dblRate3, "#.00"))

                    ' The month number is the month within the quarter plus three times the prior
                    ' quarters. For g_Quarter 2 and i 3, this gives 3 + 3 = 6, so the string
                    ' "6/j/year" is parsed in invariant M/d/yyyy order.
                    dtmTaxPeriod = Date.Parse((i + (3 * (g_Quarter - 1))).ToString & "/" & j.ToString & "/" & g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)

                    ' The same date is passed as both start and end, so the lookup covers that
                    ' single day.
                    dblFederalWT_First = GetFederalDeductionAmount(dtmTaxPeriod, dtmTaxPeriod, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)

                    Select Case i
                        Case 1
                            G += LaborWK_First + dblFederalWT_First

                            Month_1.Item(j).Text = FormatNumber(LaborWK_First + dblFederalWT_First, 2)
                        Case 2
                            decI += LaborWK_First + dblFederalWT_First

                            Month_2.Item(j).Text = FormatNumber(LaborWK_First + dblFederalWT_First, 2)
                        Case 3
                            Q += LaborWK_First + dblFederalWT_First

                            Month_3.Item(j).Text = FormatNumber(LaborWK_First + dblFederalWT_First, 2)
                    End Select
                Next j
            Next i


            ' A month whose total is zero shows a blank box, but the quarter total below is always
            ' shown, even as 0.00.
            TextBox87.Text = IIf(G <> 0, FormatNumber(G, 2), "")
            TextBox119.Text = IIf(decI <> 0, FormatNumber(decI, 2), "")
            TextBox151.Text = IIf(Q <> 0, FormatNumber(Q, 2), "")

            TextBox152.Text = FormatNumber(G + decI + Q, 2)

        Catch ex As Exception
            MsgBox("【GetWagesToTax】: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Erase sets each array variable to Nothing, and it runs whether or not the loop
            ' threw.
            Erase Wages
            Erase TaxesTaken
            Erase TaxesWithheld
            Erase TaxesDeposited
            Erase LaborWages

        End Try
    End Sub

    Private Sub TextaAmountBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _
        TextBox24.KeyPress,
        TextBox11.KeyPress,
        TextBox22.KeyPress,
        TextBox23.KeyPress,
        TextBox20.KeyPress,
        TextBox187.KeyPress,
        TextBox26.KeyPress,
        TextBox201.KeyPress,
        TextBox200.KeyPress,
        TextBox199.KeyPress,
        TextBox195.KeyPress,
        TextBox193.KeyPress,
        TextBox194.KeyPress,
        TextBox188.KeyPress,
        TextBox208.KeyPress,
        TextBox207.KeyPress,
        TextBox206.KeyPress,
        TextBox205.KeyPress,
        TextBox204.KeyPress,
        TextBox210.KeyPress,
        TextBox209.KeyPress,
        TextBox211.KeyPress,
        TextBox212.KeyPress,
        TextBox213.KeyPress,
        TextBox216.KeyPress,
        TextBox214.KeyPress

        '允许数字、负号、删除键(8)、回车键(13)
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "-" OrElse e.KeyChar = "." Then
        Else
            ' Marking the key handled drops it. Keys can still be typed in any order, such as
            ' "1-2", so the Leave handler does the real check.
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As System.EventArgs) Handles _
        TextBox24.Leave,
        TextBox11.Leave,
        TextBox22.Leave,
        TextBox23.Leave,
        TextBox20.Leave,
        TextBox187.Leave,
        TextBox26.Leave,
        TextBox201.Leave,
        TextBox200.Leave,
        TextBox199.Leave,
        TextBox195.Leave,
        TextBox193.Leave,
        TextBox194.Leave,
        TextBox188.Leave,
        TextBox208.Leave,
        TextBox207.Leave,
        TextBox206.Leave,
        TextBox205.Leave,
        TextBox204.Leave,
        TextBox210.Leave,
        TextBox209.Leave,
        TextBox211.Leave,
        TextBox212.Leave,
        TextBox213.Leave,
        TextBox216.Leave,
        TextBox214.Leave

        Try
            ' sender is used late-bound. Empty or malformed text makes CDec throw, which leaves
            ' the box blank.
            Dim n As Decimal = CDec(sender.Text)
            ' Decimal.Round rounds half to even by default, so 12.345 becomes "12.34" and 12.355
            ' becomes "12.36".
            sender.Text = Decimal.Round(n, 2).ToString("0.00")
        Catch
            sender.Text = ""
        Finally
            ' Recalculation runs after every leave, including when the text was just cleared.
            ReCalculate_941()

        End Try
    End Sub

    Private Sub PR_941_21_Q2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Enter is turned into Tab so that focus moves to the next control.
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As System.EventArgs) Handles ActPrint.Click

        C1PdfDocument1.Clear()

        Dim strFileName As String
        ' The PDF is written into a folder named by the company ID under the database path.
        Dim strPDFFilePath As String = g_strDatabasePath & g_strMyCompanyID & "\"

        strFileName = strPDFFilePath & "941_21_Q2.pdf"

        ' Mid is 1-based, so this tests the 13th character of the module string.
        Dim blnCheckFlag As Boolean = IIf(Mid(g_strCustomerModules, 13, 1) = "1", True, False)
        Dim blnPrinted As Boolean = False

        Try

            PrintPage_1()
            PrintPage_2()
            PrintPage_3()

            ' Schedule B is added only when the second combo entry is chosen, and the voucher only
            ' when TextBox153 exceeds 1.
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_ScheduleB()
            End If

            If Module_StringFormat.ToDecimal(TextBox153.Text) > 1 Then
                PrintPage_Voucher()
            End If

            C1PdfDocument1.Save(strFileName)
            blnPrinted = True

            Module_Main.StartAndWaitProcess(strFileName)

        Catch ex As Exception
            MsgBox("【ActPrint_Click】: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' The delete runs after StartAndWaitProcess returns or after a failure. It also
            ' removes a file left from an earlier run when the save fails.
            If System.IO.File.Exists(strFileName) Then My.Computer.FileSystem.DeleteFile(strFileName)

            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)

            ' The electronic-file offer appears only when the report was saved.
            If blnCheckFlag AndAlso blnPrinted Then
                Using frm As New ErrorForm
                frm.g_blnFlagYes = True
                frm.g_strTextMSG = "本次報表已列印完畢" & vbCrLf & "是否需要輸出電子檔 ?"
                If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    Create941InformationFile(g_Year, g_Quarter)
                End If
                End Using
            End If
        End Try

    End Sub

    ' The images, fonts and formats the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
End Class
