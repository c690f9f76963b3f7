' Lists payroll checks for one checking account and date range in C1FlexGrid1 and prints them as
' checks or as pay stubs. Load restores checkbox settings from a per-company XML file, fills the
' account, department, print-format and employee lists, and then runs the first retrieval. Changes
' to the account, department, dates, payout checkbox or employee filter call
' RetrieveCheckInfomation again, which rebuilds the grid. Printing hands the grid and the date
' text to external routines, and blnPassFlag blocks retrieval until Load has chosen the account
' and start date.
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports System.IO
Imports System.Data.SqlClient
Imports C1.Win.C1Ribbon
Imports WELSANOR
Imports System.Xml
Imports System.Xml.Linq
Imports System.Linq

Partial Class PR_PrintChecks
    Inherits C1RibbonForm
    Private blnFlagShowAccountInfo As Boolean = False
    ''' <summary>
    ''' Font name passed to every print routine; it starts as the Arial resource and is replaced by
    ''' the PrintFont element when the company XML file has one.
    ''' </summary>
    Dim strFontInfo As String = My.Resources.MSG_Arial
    ''' <summary>
    ''' Stays False until Load has picked the account and start date; while False,
    ''' RetrieveCheckInfomation does nothing, so selection events fired during Load never query with
    ''' half-set filters.
    ''' </summary>
    Private blnPassFlag As Boolean = False

    Private Sub PR_PrintChecks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Restoring CheckBox1 here fires its CheckedChanged handler, but the retrieval it asks for
        ' is still blocked by blnPassFlag.
        Call GetScreenXMLInformation()
        blnFlagShowAccountInfo = True
        Call GetDepartmentList(Me.ComboBox3)
        ' Makes the row-header column as wide as the header row is tall.
        C1FlexGrid1.Cols(0).Width = C1FlexGrid1.Rows(0).HeightDisplay
        C1FlexGrid1.ShowCursor = True
        Call GetListPrintFormat(Me.ComboBox4)
        ComboBox4.SelectedIndex = 0
        Dim ExtraEmployeeText As String = String.Empty
        ' GetEmployeeList is called twice with a different flag, and each text list becomes a
        ' multi-column data map for one of the two employee filter cells in C1FlexGrid6.
        Call GetEmployeeList(ExtraEmployeeText, True)
        Dim Dict As New C1.Win.C1FlexGrid.MultiColumnDictionary(ExtraEmployeeText, 0, False)
        C1FlexGrid6.Cols(1).DataMap = Dict
        ExtraEmployeeText = String.Empty
        Call GetEmployeeList(ExtraEmployeeText, False)
        Dim Dict1 As New C1.Win.C1FlexGrid.MultiColumnDictionary(ExtraEmployeeText, 1, False)
        C1FlexGrid6.Cols(2).DataMap = Dict1

        Call GetCheckingAccountList(Me.ComboBox2)

        ' With no checking accounts the form closes at once and none of the date or grid setup
        ' below runs.
        If ComboBox2.Items.Count = 0 Then
            MessageBox.Show(My.Resources.MSG_NoCheckingAccount)
            Me.Close()
        Else
            ' This selection raises SelectedIndexChanged, which is still ignored because
            ' blnPassFlag is False.
            ComboBox2.SelectedIndex = g_intDefaultCheckingAccount_Setup

            ' The start date defaults to the last check date recorded for the selected account.
            c1DateEdit1.Value = GetLastCheckDate((ComboBox2.SelectedValue))
            blnPassFlag = True
            C1DateEdit2.Value = Date.Today
            ' An empty dictionary that GetDepartmentComboList fills; it maps the department
            ' column, which RetrieveCheckInfomation later hides.
            Dim dictBlankName As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
            Call GetDepartmentComboList(dictBlankName)
            C1FlexGrid1.Cols(9).DataMap = dictBlankName

            ' First real retrieval, now that the account, both dates and the flag are set.
            Call RetrieveCheckInfomation()
            c1DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two employee cells of row 0 holding the same value, so either list can be used to
    ''' pick an employee. Only a change reported for column 2 starts a retrieval.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            Me.C1FlexGrid6(0, 2) = Me.C1FlexGrid6(0, 1)
        Else
            Me.C1FlexGrid6(0, 1) = Me.C1FlexGrid6(0, 2)
            Call RetrieveCheckInfomation()
        End If
    End Sub

    ''' <summary>
    ''' Unlike ComboBox2_DropDownClosed, this path retrieves without validating the dates.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call RetrieveCheckInfomation()
    End Sub

    ''' <summary>
    ''' Clears the grid, queries entries for the selected account, date text, optional employee,
    ''' payout checkbox and department, and then binds the result with captions and formats for a
    ''' fixed column layout. Any exception is shown in a message box rather than thrown.
    ''' </summary>
    Private Sub RetrieveCheckInfomation()
        Cursor.Current = Cursors.WaitCursor
        Try
            If blnPassFlag = True Then
                Dim blnPayoutFlag As Boolean = Me.CheckBox1.Checked
                Dim dv As Object = Nothing
                Dim lngDeptID As Long = Me.ComboBox3.SelectedValue
                ' Content is cleared before the date test, so if either date text is not a valid
                ' date, the grid is left empty.
                Me.C1FlexGrid1.Clear(ClearFlags.Content)
                If IsDate(Me.c1DateEdit1.Text) And IsDate(Me.C1DateEdit2.Text) Then
                    ' The employee filter is used only when the cell's display text is non-empty;
                    ' otherwise Nothing is passed and all employees are queried.
                    If Me.C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                        Call GetEntriesQueryBySelect(dv, AME_Form._PR_PrintCheck, Me.ComboBox2.SelectedValue, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, Me.C1FlexGrid6(0, 1).ToString, blnPayoutFlag, lngDeptID)
                    Else
                        Call GetEntriesQueryBySelect(dv, AME_Form._PR_PrintCheck, Me.ComboBox2.SelectedValue, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, Nothing, blnPayoutFlag, lngDeptID)
                    End If

                    If Not dv Is Nothing Then
                        Me.C1FlexGrid1.DataSource = dv
                        ' The layout expects the query's columns in this order. Column 1 holds the
                        ' key passed to UpdateCheckNumber and column 4 the check number that
                        ' ActPrint may overwrite.
                        Me.C1FlexGrid1.Cols(1).Caption = My.Resources.Cap_Number
                        Me.C1FlexGrid1.Cols(1).Visible = False
                        Me.C1FlexGrid1.Cols(2).Caption = My.Resources.Cap_Folder
                        Me.C1FlexGrid1.Cols(2).Visible = False
                        Me.C1FlexGrid1.Cols(3).Caption = My.Resources.Cap_Date
                        Me.C1FlexGrid1.Cols(4).Caption = My.Resources.Cap_CheckNo
                        Me.C1FlexGrid1.Cols(5).Caption = My.Resources.Cap_Employee
                        Me.C1FlexGrid1.Cols(6).Caption = My.Resources.Cap_PaidTo
                        Me.C1FlexGrid1.Cols(7).Caption = My.Resources.Cap_Amount
                        Me.C1FlexGrid1.Cols(8).Caption = My.Resources.Cap_Type
                        Me.C1FlexGrid1.Cols(9).Caption = My.Resources.Cap_Department
                        Me.C1FlexGrid1.Cols(9).Visible = False

                        ' Typing the date and amount columns lets the grid apply the date and
                        ' number format strings to them.
                        Dim col As C1.Win.C1FlexGrid.Column = Me.C1FlexGrid1.Cols(3)
                        col.DataType = GetType(DateTime)
                        col.Format = g_VBStringConvertDateFormat

                        Dim col2 As C1.Win.C1FlexGrid.Column = Me.C1FlexGrid1.Cols(7)
                        col2.DataType = GetType(Decimal)
                        col2.Format = My.Resources.MSG_FormatNumberAmount
                        Me.C1FlexGrid1.AutoSizeCols()

                        Me.C1FlexGrid1.DrawMode = DrawModeEnum.OwnerDraw

                    Else
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(My.Resources.MSG_ErrorToLoadDB + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Within this form, only Cancel writes the checkbox settings back to the XML file.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Call SaveScreenXMLInformation()
        Me.Close()
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter (character code 13) moves on with Tab when the text is a valid date and clears the
        ' field otherwise.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(Me.c1DateEdit1.Text) Then
                Windows.Forms.SendKeys.Send("{Tab}")
            Else
                Me.c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(Me.C1DateEdit2.Text) Then
                Windows.Forms.SendKeys.Send("{Tab}")
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Format index 0 prints checks and may renumber them first; indexes 1 and 2 print pay stub
    ''' formats three and one; any other index prints nothing.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' These three checkbox values are passed by position; for checks, CheckBox5 lands in
        ' PrintPaymentCheck's blnPrintPTO parameter and CheckBox6 in blnPrintPieceworkCheck.
        Dim blnPieceworkCheck As Boolean = Me.CheckBox5.Checked
        Dim blnMD_Piecework_Check As Boolean = Me.CheckBox6.Checked
        Dim blnSuppressSSNOnChecksAndPayStubs As Boolean = Me.CheckBox4.Checked

        Dim iCheckNumber As Integer
        Select Case ComboBox4.SelectedIndex
            Case 0
                ' Renumbering needs CheckBox2 checked and a positive Val of TextBox2; text such as
                ' "abc" gives 0 and skips it. With 1001 and three visible rows, the rows get 1001,
                ' 1002 and 1003, both in column 4 and through UpdateCheckNumber, while hidden rows
                ' keep their numbers.
                If Me.CheckBox2.Checked And (Val(Me.TextBox2.Text) > 0) Then
                    iCheckNumber = Val(Me.TextBox2.Text)
                    ' Starts at 1 because row 0 is the header row.
                    For i As Integer = 1 To C1FlexGrid1.Rows.Count - 1
                        If C1FlexGrid1.Rows(i).Visible Then
                            C1FlexGrid1(i, 4) = iCheckNumber
                            Call UpdateCheckNumber(C1FlexGrid1(i, 1), iCheckNumber)
                            iCheckNumber = iCheckNumber + 1
                        End If
                    Next i
                End If
                Call PrintPaymentCheck(blnPieceworkCheck, blnMD_Piecework_Check, blnSuppressSSNOnChecksAndPayStubs)
            Case 1
                Call NewPrintPayStubFormatThree(C1PdfDocument1, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, blnPieceworkCheck, strFontInfo, blnMD_Piecework_Check, blnSuppressSSNOnChecksAndPayStubs)
            Case 2
                Call NewPrintPayStubFormatOne(C1PdfDocument1, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, blnPieceworkCheck, strFontInfo, blnMD_Piecework_Check, blnSuppressSSNOnChecksAndPayStubs)
        End Select
    End Sub

    ''' <summary>
    ''' Reads the selected bank's name, routing number, last check number and checks-per-page
    ''' setting, and uses that setting to choose a layout. 0 gives PrintPaymentCheck1; 1 and 2 give
    ''' NewPrintPrePrintedCheck, differing only in the True/False argument; 3 to 5 give the MICR
    ''' check with name and routing number. Any other value prints nothing.
    ''' </summary>
    Private Sub PrintPaymentCheck(ByVal blnPrintPTO As Boolean, ByVal blnPrintPieceworkCheck As Boolean, ByVal blnSuppressSSN As Boolean)
        Dim CheckingAccountName As String = String.Empty
        Dim RoutingNumber As String = String.Empty
        Dim AccountNumber As String = String.Empty
        Dim strCheckMemo As String = String.Empty
        strCheckMemo = TextBox1.Text & ""
        Dim blnSuppressCompanyNameOnCheck As Boolean = Me.CheckBox7.Checked
        Dim strBankID As String = ComboBox2.SelectedValue

        Dim lngLastCheckNo As Long = 0
        Dim iChecksPerPage As Integer = 0
        GetCheckingAccountImformation(strBankID, CheckingAccountName, RoutingNumber, AccountNumber, lngLastCheckNo, iChecksPerPage)
        Select Case iChecksPerPage
            Case 0
                Call PrintPaymentCheck1(C1PdfDocument1, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text,
                                        lngLastCheckNo, blnPrintPTO, blnSuppressCompanyNameOnCheck, strCheckMemo, strFontInfo, blnPrintPieceworkCheck, blnSuppressSSN)
            Case 1
                Call NewPrintPrePrintedCheck(C1PdfDocument1, iChecksPerPage, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text,
                                              lngLastCheckNo, blnPrintPTO, blnSuppressCompanyNameOnCheck, strCheckMemo, strFontInfo, True, blnPrintPieceworkCheck, blnSuppressSSN)
            Case 2
                Call NewPrintPrePrintedCheck(C1PdfDocument1, iChecksPerPage, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text,
                                              lngLastCheckNo, blnPrintPTO, blnSuppressCompanyNameOnCheck, strCheckMemo, strFontInfo, False, blnPrintPieceworkCheck, blnSuppressSSN)
            Case 3, 4, 5
                Call PrintPayrollMicrCheck(C1PdfDocument1, iChecksPerPage, Me.C1FlexGrid1, Me.c1DateEdit1.Text, Me.C1DateEdit2.Text, CheckingAccountName, RoutingNumber,
                    lngLastCheckNo, blnPrintPTO, blnSuppressCompanyNameOnCheck, strCheckMemo, strFontInfo, blnPrintPieceworkCheck, blnSuppressSSN)
        End Select
    End Sub

    ''' <summary>
    ''' After the calendar closes, the same rule applies: Tab on a valid date, clear otherwise.
    ''' </summary>
    Private Sub c1DateEdit1_DropDownClosed(ByVal sender As Object, ByVal e As C1.Win.C1Input.DropDownClosedEventArgs) Handles c1DateEdit1.DropDownClosed
        If IsDate(Me.c1DateEdit1.Text) Then
            Windows.Forms.SendKeys.Send("{Tab}")
        Else
            Me.c1DateEdit1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' For each Page element in the company XML file, sets CheckBox1 and CheckBox3–8 from the text
    ''' "True", so the last Page wins. A missing element yields Nothing, which leaves the box
    ''' unchecked and the font at Arial.
    ''' </summary>
    Private Sub GetScreenXMLInformation()
        If File.Exists(g_strDatabasePath & g_strMyCompanyID & ".xml") Then

            Dim Area_1 = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & ".xml")
            Dim q1 = From v In Area_1.Descendants(XName.Get("Page"))
            For Each e As XElement In q1

                CheckBox8.Checked = IIf(e.Elements(XName.Get("CheckBox8Checkbox")).Value = "True", True, False)

                CheckBox1.Checked = IIf(e.Elements(XName.Get("CheckBox1Checkbox")).Value = "True", True, False)

                CheckBox3.Checked = IIf(e.Elements(XName.Get("CheckBox3Checkbox")).Value = "True", True, False)
                CheckBox4.Checked = IIf(e.Elements(XName.Get("CheckBox4Checkbox")).Value = "True", True, False)
                CheckBox5.Checked = IIf(e.Elements(XName.Get("CheckBox5Checkbox")).Value = "True", True, False)
                CheckBox6.Checked = IIf(e.Elements(XName.Get("CheckBox6Checkbox")).Value = "True", True, False)
                CheckBox7.Checked = IIf(e.Elements(XName.Get("CheckBox7Checkbox")).Value = "True", True, False)
                strFontInfo = If(IsNothing(e.Elements(XName.Get("PrintFont")).Value), My.Resources.MSG_Arial, e.Elements(XName.Get("PrintFont")).Value.ToString)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes eight checkbox states into every Page element, creating any that are missing; nothing
    ''' happens when the file does not exist, and the font is not saved.
    ''' </summary>
    Private Sub SaveScreenXMLInformation()
        If Not File.Exists(g_strDatabasePath & g_strMyCompanyID & ".xml") Then Exit Sub
        Dim Area_1 = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & ".xml")
        Dim q1 = From v In Area_1.Descendants(XName.Get("Page"))
        For Each e As XElement In q1
            e.SetElementValue(XName.Get("CheckBox8Checkbox"), IIf(CheckBox8.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox2Checkbox"), IIf(CheckBox2.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox1Checkbox"), IIf(CheckBox1.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox3Checkbox"), IIf(CheckBox3.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox4Checkbox"), IIf(CheckBox4.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox5Checkbox"), IIf(CheckBox5.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox6Checkbox"), IIf(CheckBox6.Checked = True, "True", "False"))
            e.SetElementValue(XName.Get("CheckBox7Checkbox"), IIf(CheckBox7.Checked = True, "True", "False"))
        Next
        Area_1.Save(g_strDatabasePath & g_strMyCompanyID & ".xml")
    End Sub

    Private Sub PR_PrintChecks_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter on the form is swallowed and turned into Tab so it moves between fields.
        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Only reveals ComboBox1; nothing else in this form reads it.
        Me.ComboBox1.Visible = True
    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As System.EventArgs) Handles c1DateEdit1.Leave

        ' Leaving the start date validates it alone and refreshes the grid only when it passes.
        If NewValidationPayrollDate(c1DateEdit1) = True Then
            Call RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As System.EventArgs) Handles C1DateEdit2.Leave

        ' Leaving the end date validates both dates together before refreshing.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) = True Then
            Call RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub ComboBox2_DropDownClosed(sender As Object, e As System.EventArgs) Handles ComboBox2.DropDownClosed
        ' Closing the account list validates both dates before refreshing, even if the selection
        ' did not change.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) = True Then
            Call RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Toggling the payout checkbox changes the query filter, so the grid is refreshed after
        ' date validation.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) = True Then
            Call RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' A department change refreshes the grid without date validation, because the department
        ' is part of the query filter.
        Call RetrieveCheckInfomation()
    End Sub

End Class
