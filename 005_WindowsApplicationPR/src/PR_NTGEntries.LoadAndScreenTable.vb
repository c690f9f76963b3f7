' Prepares a check entry form on load and builds a summary grid, C1FlexGrid5, from the pay-type
' grid (C1FlexGrid4), the pre-tax grid (C1FlexGrid2), the misc deduction grid (C1FlexGrid3) and
' the nine tax amounts in htAmount. Pay and pre-tax entries go into summary columns 0 and 3, while
' misc and tax entries go into columns 5 and 6. RecalculateTotalInfo then appends one styled row
' holding the sums of columns 3 and 6. The fill methods only overwrite existing rows or append new
' ones, so the summary grid must be cleared first, as ActOk_Click does before its checks,
' confirmations and SaveCheck.
Imports Microsoft.Win32
Imports C1.Win.C1FlexGrid
Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_NTGEntries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        ' Reset all nine tax slots, indexes 0 to 8, which AddTaxInformationOnScreenTable reads
        ' later.
        For iCtr As Integer = 0 To 8
            htAmount(iCtr) = 0
        Next

        'add items to checking name list
        GetCheckingAccountList(ComboBox2)
        GetListEmploeeType(ComboBox1, False)
        ' Without at least one checking account there is no account to take a check number from,
        ' so the form closes before any grid is set up.
        If ComboBox2.Items.Count = 0 Then
            MessageBox.Show(rm.GetString("Msg347")) 'no bank account entered 
            Me.Close()
            Exit Sub
        End If


        ' The default account index from setup is applied directly, and the next check number for
        ' that account fills the check number box.
        ComboBox2.SelectedIndex = g_intDefaultCheckingAccount_Setup
        TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)

        'control .text change on textbox1, need to restore last check number
        m_LastCheckNumber = TextBox1.Text

        blnFlagShowAccountInfo = True

        'check fields for add state
        GetListPayWeeks(ComboBox4)
        GetListPayPeriod(ComboBox5)
        ComboBox5.SelectedIndex = 0
        GetListEmploeeMaritalStatus(ComboBox3)  'number of exceptions
        GetListEmploeeMaritalStatus(ComboBox16)
        GetCustomerStatesList(ComboBox9)    'job state
        GetCustomerStatesList(ComboBox6)
        GetCustomerStatesList(ComboBox7)    'emp state

        'setup t1x grid screen
        CheckPayTypeTableSetup(PR_TypeEntries._NTG, C1FlexGrid4)
        CheckInformationTableSetup(C1FlexGrid5)
        GetEmployeeInformation(C1FlexGrid6)

        'fill in the date with todays date
        c1DateEdit1.Value = Date.Today   'check date
        C1DateEdit2.Value = Date.Today   'w/e date
        C1DateEdit3.Value = Date.Today   'w/e date

        'setup 2 misc table
        CheckPreTaxTableSetup(C1FlexGrid2)
        CheckMiscDeductionTableSetup(C1FlexGrid3, True)

    End Sub

    Private Sub DeleteMiscType_Click()
        ' The removal only runs while the grid has more than one row, so the first row always
        ' stays.
        If C1FlexGrid3.Rows.Count > 1 Then C1FlexGrid3.Rows.Remove(C1FlexGrid3.Row)
    End Sub

    Private Sub AddMiscType_Click()
        C1FlexGrid3.Rows.Add()
    End Sub
    Private Sub DeletePreTaxType_Click()
        If C1FlexGrid2.Rows.Count > 1 Then C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
    End Sub

    Private Sub AddPreTaxType_Click()
        C1FlexGrid2.Rows.Add()
    End Sub

    Private Sub AddMiscInformationOnScreenTable()
        Dim iRow As Integer = 1
        ' Start writing misc entries at the row index that CheckGetIndexForDescription returns for
        ' this grid, rather than at the first data row.
        Dim iRowIndex As Integer = CheckGetIndexForDescription(C1FlexGrid5, False)
        Dim flgValue As Boolean = False

        ' Only rows with a positive amount in column 1 are copied; column 0 supplies the
        ' description.
        For iCtr As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
            If C1FlexGrid3(iCtr, 1) > 0 Then
                'add descriptions and dollar amount to the on screen table
                flgValue = IIf(iRowIndex < C1FlexGrid5.Rows.Count, True, False)

                ' Existing summary rows are reused first, and rows are appended only once the
                ' index passes the end. For example, with 3 summary rows, a start index of 2 and
                ' two misc amounts, the first goes into row 2 and the second into a new row 3.
                If flgValue Then
                    C1FlexGrid5(iRowIndex, 5) = C1FlexGrid3(iCtr, 0)
                    C1FlexGrid5(iRowIndex, 6) = C1FlexGrid3(iCtr, 1)
                Else
                    C1FlexGrid5.Rows.Add()
                    iRow = C1FlexGrid5.Rows.Count - 1
                    C1FlexGrid5(iRow, 5) = C1FlexGrid3(iCtr, 0)
                    C1FlexGrid5(iRow, 6) = C1FlexGrid3(iCtr, 1)
                End If

                ' The index advances only for rows that were copied, so skipped zero rows leave no
                ' gaps.
                iRowIndex += 1
            End If
        Next
    End Sub

    Private Sub AddTaxInformationOnScreenTable()
        Dim iRow As Integer = 0
        Dim iDescriptionID As Integer

        ' Each positive tax slot always gets a newly appended row; tax rows never reuse existing
        ' rows.
        For iCtr As Integer = 0 To 8
            If htAmount(iCtr) > 0 Then
                C1FlexGrid5.Rows.Add()
                iRow = C1FlexGrid5.Rows.Count - 1

                ' Column 5 gets a description ID chosen by slot. Slots 0 to 2 map to 15 to 17,
                ' slot 3 to 20, slots 4 and 5 to 21, slot 6 to 22, slot 7 to 23 and slot 8 to
                ' m_StateOR_STT_ID.
                Select Case iCtr
                    Case 0, 1, 2
                        C1FlexGrid5(iRow, 5) = 15 + iCtr
                    Case 3
                        C1FlexGrid5(iRow, 5) = 20
                    Case 4
                        C1FlexGrid5(iRow, 5) = 21
                    Case 5
                        ' Slot 5 uses the ID looked up by RetrieveNJ_DescriptionID only when the
                        ' employee state text, uppercased, equals the Msg225 string.
                        If ComboBox7.Text.ToUpper = rm.GetString("Msg225") Then 'OTHER selected on the emp state 
                            'we need NJ WIHTHOLDING here (for now)
                            iDescriptionID = RetrieveNJ_DescriptionID(rm.GetString("Msg443"))
                            C1FlexGrid5(iRow, 5) = iDescriptionID
                        Else
                            C1FlexGrid5(iRow, 5) = 21
                        End If
                    Case 6
                        C1FlexGrid5(iRow, 5) = 22
                    Case 7
                        C1FlexGrid5(iRow, 5) = 23
                    Case 8
                        C1FlexGrid5(iRow, 5) = m_StateOR_STT_ID
                        C1FlexGrid5(iRow, 6) = "Oregon State Tax"
                End Select

                ' Column 6 receives the amount formatted to two decimals, which may include group
                ' separators that RecalculateTotalInfo later strips.
                C1FlexGrid5(iRow, 6) = FormatNumber(htAmount(iCtr), 2)
            End If
        Next
    End Sub

    Private Sub AddPreTaxDedInformationOnScreenTable()
        Dim iRow As Integer = 1
        ' Pre-tax entries start at the index CheckGetIndexForDescription returns when called with
        ' True.
        Dim iRowIndex As Integer = CheckGetIndexForDescription(C1FlexGrid5, True)
        Dim dblGross As Decimal = 0
        Dim dblAdjust As Decimal = 0
        Dim flgValue As Boolean = False

        For iCtr As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
            If C1FlexGrid2(iCtr, 1) > 0 Then
                flgValue = IIf(iRowIndex < C1FlexGrid5.Rows.Count, True, False)

                If flgValue Then
                    'add descriptions and dollar amount to the on screen table
                    C1FlexGrid5(iRowIndex, 0) = C1FlexGrid2(iCtr, 0)    'description

                    ' Column 2 of the pre-tax grid selects the handling. Type 0 copies the amount
                    ' into column 3, and type 1 does the same and also appends a second row
                    ' carrying the description and amount in columns 5 and 6. Type 2 negates the
                    ' amount, so 50 becomes -50. Any other type writes only the description.
                    Select Case C1FlexGrid2(iCtr, 2)
                        Case 0  'pretax
                            C1FlexGrid5(iRowIndex, 3) = C1FlexGrid2(iCtr, 1)
                        Case 1  'bench
                            C1FlexGrid5(iRowIndex, 3) = C1FlexGrid2(iCtr, 1)
                            C1FlexGrid5.Rows.Add()
                            iRow = C1FlexGrid5.Rows.Count - 1

                            'misc
                            C1FlexGrid5(iRow, 5) = C1FlexGrid2(iCtr, 0)
                            C1FlexGrid5(iRow, 6) = C1FlexGrid2(iCtr, 1)
                        Case 2  'adjust
                            C1FlexGrid5(iRowIndex, 3) = (-1 * C1FlexGrid2(iCtr, 1))
                    End Select
                Else
                    ' When no summary row is left at the index, the same three cases are applied
                    ' to a newly appended row.
                    C1FlexGrid5.Rows.Add()
                    iRow = C1FlexGrid5.Rows.Count - 1
                    C1FlexGrid5(iRow, 0) = C1FlexGrid2(iCtr, 0)

                    Select Case C1FlexGrid2(iCtr, 2)
                        Case 0  'pretax
                            C1FlexGrid5(iRow, 3) = C1FlexGrid2(iCtr, 1)
                        Case 1  'bench
                            C1FlexGrid5(iRow, 3) = C1FlexGrid2(iCtr, 1)
                            C1FlexGrid5.Rows.Add()
                            iRow = C1FlexGrid5.Rows.Count - 1

                            'misc
                            C1FlexGrid5(iRow, 5) = C1FlexGrid2(iCtr, 0)
                            C1FlexGrid5(iRow, 6) = C1FlexGrid2(iCtr, 1)
                        Case 2  'adjust
                            C1FlexGrid5(iRow, 3) = (-1 * C1FlexGrid2(iCtr, 1))     'fix the pre-tax value
                    End Select
                End If

                iRowIndex += 1
            End If
        Next

    End Sub

    Private Sub AddPayInformationOnScreenTable()
        Dim iRow As Integer = 1
        ' The index starts at 1 and advances for every pay row, including zero rows, so pay
        ' entries stay aligned with their row position in C1FlexGrid4.
        Dim iRowIndex As Integer = 1
        Dim dblGross As Decimal = 0
        Dim flg As Boolean = False

        For iCtr As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
            flg = IIf(iRowIndex < C1FlexGrid5.Rows.Count, True, False)

            ' Only positive amounts from column 7 are copied, as description in column 0 and
            ' amount in column 3.
            If C1FlexGrid4(iCtr, 7) > 0 Then
                If flg Then
                    'add description and dollar amount to the on screen table
                    C1FlexGrid5(iRowIndex, 0) = C1FlexGrid4(iCtr, 0)
                    C1FlexGrid5(iRowIndex, 3) = C1FlexGrid4(iCtr, 7)
                Else
                    C1FlexGrid5.Rows.Add()
                    iRow = C1FlexGrid5.Rows.Count - 1
                    C1FlexGrid5(iRow, 0) = C1FlexGrid4(iCtr, 0)
                    C1FlexGrid5(iRow, 3) = C1FlexGrid4(iCtr, 7)
                End If
            End If

            iRowIndex += 1
        Next

    End Sub

    Private Sub RecalculateTotalInfo()
        Dim myStyle As CellStyle
        Dim dblTotal As Decimal = 0
        Dim dblGross As Decimal = 0
        Dim clrBack As Color
        Dim iCtr As Integer

        ' The loop covers every row, including the first, and both sums use Val, which yields 0
        ' for empty or non-numeric cells.
        For iCtr = 0 To C1FlexGrid5.Rows.Count - 1
            'calculate the total
            dblTotal += Val(C1FlexGrid5(iCtr, 3))
            ' Group separators are removed before Val, because Val stops at the first separator.
            ' For example, Val("1,234.50") gives 1, while "1234.50" gives 1234.5.
            dblGross += Val(Replace(Convert.ToString(C1FlexGrid5(iCtr, 6)), Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, ""))
        Next

        'Setup the total row's own style (not the grid's Highlight, which selected cells use)
        myStyle = C1FlexGrid5.Styles.Add("TotalRow")
        myStyle.Font = New Font(C1FlexGrid5.Font, FontStyle.Bold)
        myStyle.ForeColor = Color.Blue
        myStyle.BackColor = Color.LightGray

        ' The total row is appended last, so it must be added only after all fill methods have
        ' run.
        C1FlexGrid5.Rows.Add()
        iCtr = C1FlexGrid5.Rows.Count - 1
        C1FlexGrid5(iCtr, 3) = dblTotal
        C1FlexGrid5(iCtr, 6) = dblGross
        C1FlexGrid5.Rows(iCtr).Style = myStyle
    End Sub

    Private Sub ActivitiesForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Pressing Enter is turned into Tab, so Enter moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim sQuestion As String = String.Empty

        Dim myError As ErrorForm
        Dim iButtonPressed As DialogResult
        Dim flgRes As Boolean

        Dim dtValue As Date
        Dim blnContinue As Boolean = False

        flgRes = False

        'clear screen table
        C1FlexGrid5.Rows.Count = 1
        ' The row count is cut to the header row and user data is cleared, so the
        ' Add*OnScreenTable methods start from an empty summary.
        C1FlexGrid5.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

        ' Each check exits without saving. The order is validation, then the duplicate check
        ' number test (only when enabled in setup), then CreateCheck, then the same-date test, the
        ' memo test and the final confirmation.
        If Not ValidateEntries() Then Exit Sub

        If g_blnDefaultCheckForDuplicateCheckNumber_Setup Then
            If CheckForDuplicateCheckNumber(ComboBox2.SelectedValue, TextBox1.Text) = True Then
                MessageBox.Show(rm.GetString("Msg204")) 'check # has already been used for acc
                Exit Sub
            End If
        End If

        If CreateCheck() Then
            dtValue = c1DateEdit1.Value

            'we need to check if an employee has already a check for a W/E date
            If EmployeeHasCheckForThisDate(dtValue.ToShortDateString, C1FlexGrid6(0, 1)) Then
                'do you still want to continue
                myError = New ErrorForm
                ' The employee ID for the same-date test comes from cell (0,1) of the employee
                ' grid. Only a Yes in this dialog lets saving continue.
                myError.g_blnFlagYes = True
                myError.g_strTextMSG = rm.GetString("Msg231") 'this employee has a check for the w/e date, do you want to continue
                flgRes = (myError.ShowDialog = DialogResult.Yes)

                If flgRes Then
                    blnContinue = True
                Else
                    blnContinue = False
                    Exit Sub
                End If
            Else
                blnContinue = True
            End If

            If blnContinue Then
                'check if memo text start w/ IMPORT 
                If InStr(TextBox2.Text, rm.GetString("Msg384")) = 1 Then 'IMPORT
                    'err msg
                    AMEMessageBoxShow(23, rm.GetString("Msg385")) 'to save this data to a new employee, remove the word IMPORT from the memo
                    Exit Sub
                End If

                ' This is the final Yes/No confirmation; any answer other than Yes leaves without
                ' saving.
                sQuestion = rm.GetString("Msg394")
                iButtonPressed = MessageBox.Show(sQuestion, g_MSGText, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If iButtonPressed <> DialogResult.Yes Then
                    Exit Sub
                End If

                ' The form is reset for a new check only when SaveCheck reports success.
                If SaveCheck() = True Then
                    NewCheck()
                End If
            End If
        Else
            Exit Sub
        End If

    End Sub
End Class
