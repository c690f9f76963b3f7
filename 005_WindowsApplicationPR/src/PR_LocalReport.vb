''' <summary>
''' Builds a grid of local tax totals for each employee and locality in one state over a date range,
''' then hands that grid to a print dialog. Load fills the state list, restores the saved state,
''' turns the saved year and quarter into the quarter's first and last day, and fills the grid.
''' Pressing Enter in the end date, leaving either date field, or picking another state refills the
''' grid through NewRetrieveInfomation. That method reads through one untracked data context and
''' finds the distinct locality and employee pairs on non-void checks of the chosen state. It sums
''' wage and deduction amounts for each pair into its own row. The OK button passes the filled grid,
''' a report number and a parameter string built from the dates and a checkbox to the report dialog.
''' </summary>
Friend Class PR_LocalReport
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub PR_LocalReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call GetStateListWithLocalTax(cmbState)
        Dim strMonth As String
        Dim dtmDate As Date
        ' When no state was saved, the combo keeps whatever text GetStateListWithLocalTax left in
        ' it.
        If Not IsNothing(g_strState) Then
            cmbState.Text = g_strState
        End If
        'ths portion is convert quarter to beginning month
        Dim strQtr As String
        strMonth = g_Year
        strQtr = g_Quarter
        ' A quarter of zero or less stops here, so both date fields stay as they are and the grid
        ' is not filled.
        If strQtr <= 0 Then Exit Sub
        ' Quarter q starts at month 3q-2, so quarter 1 gives month 1 and quarter 3 gives month 7.
        ' A quarter above 4 gives a month above 12, and the DateTime constructor throws.
        dtmDate = New DateTime(Val(strMonth), (3 * Val(strQtr)) - 2, 1)
        ' The quarter's last month is two after its first, so quarter 3 gives month 9.
        Dim date_name As New DateTime(dtmDate.Year, dtmDate.Month + 2, 1)
        Dim dteLast, dtmClosePeriod As Date
        dtmClosePeriod = date_name
        ' Adding a month to the first day of the last month and stepping back one day gives that
        ' month's last day, whatever its length. For quarter 3, the first of month 10 minus one
        ' day is day 30 of month 9.
        dteLast = dtmClosePeriod.AddMonths(1).AddDays(-1)
        c1DateEdit1.Value = dtmDate
        C1DateEdit2.Value = dteLast
        ' The fill runs only after both fields hold dates, because NewRetrieveInfomation does
        ' nothing while either date text is empty.
        NewRetrieveInfomation()
    End Sub


    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter (character 13) moves on with a Tab only when the text is a valid date; otherwise
        ' the field is cleared rather than keeping a bad start date.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then System.Windows.Forms.SendKeys.Send("{TAB}") Else c1DateEdit1.Clear()
        End If
    End Sub
    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        ' The typed range is kept only when both dates are valid, the start is not after the end,
        ' and both fall in the same calendar year. In every other case the end date is reset to
        ' the start date, and each branch refills the grid.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                If Not IsDate(c1DateEdit1.Text) OrElse CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Value = c1DateEdit1.Value
                    ' After the reset, focus stays in the field with the caret moved to the end
                    ' and the last two characters selected, so the user can type over them.
                    System.Windows.Forms.SendKeys.Send("{END}+{LEFT 2}")
                    NewRetrieveInfomation()
                Else
                    ' A start in one year and an end in the next fails this test and the end is
                    ' reset to the start, so this key never keeps a range across two calendar
                    ' years.
                    If DatePart(DateInterval.Year, CDate(c1DateEdit1.Text)) = DatePart(DateInterval.Year, CDate(C1DateEdit2.Text)) Then
                        ' The queued Tab moves focus out of the field, which also raises
                        ' C1DateEdit2_Leave with its own validation and refill.
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                        NewRetrieveInfomation()
                    Else
                        C1DateEdit2.Value = c1DateEdit1.Value
                        NewRetrieveInfomation()
                    End If
                End If
            Else
                C1DateEdit2.Value = c1DateEdit1.Value
                NewRetrieveInfomation()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the state in the combo and the two typed dates. Empty or unparsable
    ''' date text returns before the grid is touched, so the previous rows stay on screen.
    ''' </summary>
    Private Sub NewRetrieveInfomation()
        Dim L_strState As String = cmbState.Text
        '//////////////////////////////////////////////////////////////////////////////////////
        '                          Use LINQ
        '//////////////////////////////////////////////////////////////////////////////////////
        If c1DateEdit1.Text.Length > 0 And C1DateEdit2.Text.Length > 0 Then
            Dim L_BegDate As Date : Dim L_EndDate As Date
            If Not Date.TryParse(c1DateEdit1.Text, L_BegDate) OrElse Not Date.TryParse(C1DateEdit2.Text, L_EndDate) Then Exit Sub

            ' Clearing the user data and cutting the grid to its header row makes each fill start
            ' empty. The code below relies on the row for the current pair always being the last
            ' one, at Rows.Count - 1.
            C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
            C1FlexGrid1.Rows.Count = 1
            Dim L_myDatabase As New MyDatabaseContext(g_strConnectionString) ' Windows Form Data Context
            ' With tracking off, the context only reads entities and keeps no change state for
            ' them.
            L_myDatabase.ObjectTrackingEnabled = False

            ' These are the checks of type 2 in the range that are not void, sorted by date and
            ' then Id. They are loaded once into memory and filtered per employee inside the loop.
            Dim L_LinQ_CheckRegister = (From p In L_myDatabase.Main_CheckRegister _
                                        Where (p.CheckDate >= L_BegDate) And (p.CheckDate <= L_EndDate) _
                                        AndAlso p.CheckType.Equals(2) AndAlso (p.CheckVoid = 0) _
                                        Order By p.CheckDate, p.Id).ToList()

            ' Pay lines whose parent check is a wage check in the range and not void, loaded once
            ' for per-check filtering.
            Dim L_LinQ_PayInfo = (From p In L_myDatabase.PR_PayInformation _
                                 Where (p.Main_CheckRegister.CheckDate >= L_BegDate) And (p.Main_CheckRegister.CheckDate <= L_EndDate) And (p.Main_CheckRegister.CheckType = CheckTypeEnum.Wages) And (p.Main_CheckRegister.CheckVoid = 0)).ToList()
            Dim L_LinQ_DeductInfo = (From p In L_myDatabase.PR_DeductionInformation _
                                    Where (p.Main_CheckRegister.CheckDate >= L_BegDate) And (p.Main_CheckRegister.CheckDate <= L_EndDate) And (p.Main_CheckRegister.CheckType = CheckTypeEnum.Wages) And (p.LocalID)).ToList()
            ' The whole address and employee tables are loaded, so each row's lookups run in
            ' memory instead of as separate database queries.
            Dim L_LinQ_addresslist = (From p In L_myDatabase.Main_AddressInfo).ToList()
            Dim L_LinQ_EMP = (From p In L_myDatabase.PR_EmployeeInfo).ToList()

            Dim L_LinQ_CheckRegister_List As New List(Of Main_CheckRegister)
            Dim L_PayInfo_List As New List(Of PR_PayInformation)
            Dim L_DeductInfo_List As New List(Of PR_DeductionInformation)
            Dim L_ADdress_List As New List(Of Main_AddressInfo)
            Dim L_Employee_List As New List(Of PR_EmployeeInfo)
            ' Pay type and pre-tax deduction records, looked up by IdDescription to read their
            ' FWT, Local and OLocal flags.
            Dim L_LinQ_BasicPayType = (From p In L_myDatabase.PR_PayType).ToList()
            Dim L_LinQ_BasicDecutionList = (From p In L_myDatabase.PR_PreTaxDeduction).ToList()
            Dim L_BasicPayTypeList As New List(Of PR_PayType)
            Dim L_BasicPreTaxDeductionList As New List(Of PR_PreTaxDeduction)

            '///////////////////////////////////////////////////////////////////////////////////
            Dim L_objManager As New WELSANOR.MainSecurityManager
            Dim L_SSN As String = String.Empty
            Dim L_iBasic As Decimal = 0
            Dim L_iBasicOther As Decimal = 0
            Dim L_iadjuestment As Decimal = 0
            Dim L_bintheRollQualified As Boolean = False
            Dim L_bIsSpecialEmp As Boolean = False

            Try
                Me.Cursor = Windows.Forms.Cursors.WaitCursor

                ' The query runs only when the loop enumerates it, inside this Try, so a database
                ' error ends in the message below. Distinct over locality, locality name and
                ' employee gives one grid row per employee per locality. An employee with
                ' deduction lines in two localities of the state therefore gets two rows.
                Dim linqLocalList = From appliesto In L_myDatabase.PR_DeductionInformation
                        Join bonus In L_myDatabase.Main_CheckRegister On
                            appliesto.PostID Equals bonus.Id
                        Where (bonus.CheckDate >= L_BegDate) And (bonus.CheckDate <= L_EndDate) AndAlso _
                           bonus.CheckType.Equals(2) AndAlso (bonus.CheckVoid = 0) AndAlso appliesto.StateCode = L_strState
                        Order By appliesto.LocalID
                        Select appliesto.LocalID, appliesto.PR_LocalityCode.LocalityName, EmployeeID = bonus.IdEmployee Distinct

                If Not linqLocalList Is Nothing Then


                    For Each l_objLocal In linqLocalList
                        ' Pairs whose deduction line has no locality are skipped.
                        If Not IsNothing(l_objLocal.LocalID) Then
                            Dim L_strEmployeeID As String = l_objLocal.EmployeeID.ToString


                            ' The employee must match exactly once. With no match or a duplicate,
                            ' Continue For skips the pair before a row is added, so the writes
                            ' after the check loop always land on this pair's own row.
                            L_Employee_List = (From p In L_LinQ_EMP Where p.Id = L_strEmployeeID).ToList
                            If L_Employee_List.Count <> 1 Then Continue For
                            If L_Employee_List.Count = 1 Then
                                ' A null SpecialEmpType is treated as not special.
                                If Not IsNothing(L_Employee_List(0).SpecialEmpType) Then L_bIsSpecialEmp = L_Employee_List(0).SpecialEmpType Else L_bIsSpecialEmp = False
                                ' The totals are declared outside the loop, so they are reset here
                                ' for each new row.
                                L_iBasic = 0 : L_iBasicOther = 0 : L_iadjuestment = 0
                                ' The stored SSN is decrypted through the security manager before
                                ' it is shown in column 3.
                                L_SSN = L_objManager.StringDecrypt(L_Employee_List(0).SSN.ToString, g_MSGText)

                                C1FlexGrid1.Rows.Add()
                                C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 1) = l_objLocal.EmployeeID
                                ' The name is shown as last name, first name and middle initial,
                                ' separated by two spaces.
                                C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 2) = L_Employee_List(0).LName.ToString & "  " & L_Employee_List(0).FName.ToString & "  " & L_Employee_List(0).MInitial.ToString
                                C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 3) = L_SSN
                                C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 4) = l_objLocal.LocalityName

                            End If
                            ' All of this employee's checks from the in-memory list feed the three
                            ' totals for the current locality.
                            L_LinQ_CheckRegister_List = (From p In L_LinQ_CheckRegister Where p.IdEmployee = l_objLocal.EmployeeID).ToList
                            For Each l_objcheckregister In L_LinQ_CheckRegister_List
                                Dim L_strCheckID As String = l_objcheckregister.Id.ToString

                                L_PayInfo_List = (From p In L_LinQ_PayInfo Where p.PostID = L_strCheckID).ToList
                                For Each L_objPayInfo In L_PayInfo_List
                                    ' A pay line counts for this locality when either its local or
                                    ' its other-local ID matches. Which one matched decides below
                                    ' whether the Local or the OLocal flags apply.
                                    If L_objPayInfo.IdLocal = l_objLocal.LocalID Or L_objPayInfo.IdOtherLocal = l_objLocal.LocalID Then
                                        Dim L_strDescriptionID As String = L_objPayInfo.IdDescription.ToString
                                        ' PayType True takes its flags from the pay type record;
                                        ' any other value treats the line as a pre-tax deduction
                                        ' and reads PR_PreTaxDeduction.
                                        If L_objPayInfo.PayType = True Then
                                            L_BasicPayTypeList = (From p In L_LinQ_BasicPayType Where p.IdDescription = L_strDescriptionID).ToList
                                            ' For a special employee only the employee's own FWT,
                                            ' Local and OLocal flags decide; the pay type flags
                                            ' are ignored.
                                            If L_bIsSpecialEmp = True Then
                                                If L_Employee_List(0).FWT = True Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasic += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                                If L_objPayInfo.IdLocal = l_objLocal.LocalID Then
                                                    If L_Employee_List(0).Local = True Then
                                                        If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                            L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                        End If
                                                    End If
                                                ElseIf L_Employee_List(0).OLocal = True Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                            Else
                                                ' A regular employee needs both the employee flag
                                                ' and the pay type flag. If no pay type has this
                                                ' IdDescription, indexing item 0 throws, and the
                                                ' Catch cuts the grid back to its header.
                                                If L_Employee_List(0).FWT = True AndAlso (L_BasicPayTypeList(0).FWT = True) Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasic += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                                ' A match on IdLocal is governed by the Local flags.
                                                ' Otherwise the match came through IdOtherLocal, and
                                                ' the OLocal flags decide.
                                                If L_objPayInfo.IdLocal = l_objLocal.LocalID Then
                                                    If L_Employee_List(0).Local = True AndAlso (L_BasicPayTypeList(0).Local = True) Then
                                                        If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                            L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                        End If
                                                    End If
                                                ElseIf L_Employee_List(0).OLocal = True AndAlso (L_BasicPayTypeList(0).OLocal = True) Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                            End If
                                            '//////////////////////////////////////////////////////////////////////////////////////////
                                        Else
                                            L_BasicPreTaxDeductionList = (From p In L_LinQ_BasicDecutionList Where p.IdDescription = L_strDescriptionID).ToList
                                            Dim l_ftaxmethod As Integer = 2
                                            ' TaxMethod 2 sets the flag to False, and any other
                                            ' method sets it to True.
                                            L_bintheRollQualified = IIf(L_BasicPreTaxDeductionList(0).TaxMethod = l_ftaxmethod, False, True)
                                            If L_bIsSpecialEmp = True Then
                                                If L_Employee_List(0).FWT = True Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasic += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                                If L_objPayInfo.IdLocal = l_objLocal.LocalID Then
                                                    If L_Employee_List(0).Local = True Then
                                                        If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                            L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                        End If
                                                    End If
                                                ElseIf L_Employee_List(0).OLocal = True Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                            Else
                                                ' For a regular employee, the deduction's FWT flag
                                                ' must equal the tax-method flag. With TaxMethod 2
                                                ' the amount is added when the deduction's FWT is
                                                ' False; with another method it is added when FWT is
                                                ' True. The Local and OLocal tests below follow the
                                                ' same rule.
                                                If L_Employee_List(0).FWT = True AndAlso (L_BasicPreTaxDeductionList(0).FWT = L_bintheRollQualified _
                                                                                          OrElse L_bIsSpecialEmp = True AndAlso L_bintheRollQualified = True) Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasic += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                                If L_objPayInfo.IdLocal = l_objLocal.LocalID Then
                                                    If L_Employee_List(0).Local = True AndAlso (L_BasicPreTaxDeductionList(0).Local = L_bintheRollQualified _
                                                                                                OrElse L_bIsSpecialEmp = True AndAlso L_bintheRollQualified = True) Then
                                                        If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                            L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                        End If
                                                    End If
                                                ElseIf L_Employee_List(0).OLocal = True AndAlso (L_BasicPreTaxDeductionList(0).OLocal = L_bintheRollQualified _
                                                                                                OrElse L_bIsSpecialEmp = True AndAlso L_bintheRollQualified = True) Then
                                                    If Not IsNothing(L_objPayInfo.TotalAmount) Then
                                                        L_iBasicOther += CDec(L_objPayInfo.TotalAmount)
                                                    End If
                                                End If
                                            End If
                                        End If


                                    End If
                                Next
                                ' Deduction lines of this check whose LocalID equals this locality
                                ' are summed into the adjustment total; null amounts are skipped.
                                L_DeductInfo_List = (From p In L_LinQ_DeductInfo Where p.PostID = L_strCheckID).ToList
                                For Each L_objDeduct In L_DeductInfo_List
                                    If L_objDeduct.LocalID = l_objLocal.LocalID Then
                                        If Not IsNothing(L_objDeduct.Amount) Then
                                            L_iadjuestment += CDec(L_objDeduct.Amount)
                                        End If
                                    End If
                                Next
                            Next
                            ' The totals are written once, after all of the employee's checks,
                            ' into columns 5, 6 and 7 of this pair's row.
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 5) = L_iBasic
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 6) = L_iBasicOther
                            C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 7) = L_iadjuestment
                            ' Column 8 is filled only when exactly one address matches IdAddress;
                            ' otherwise it stays blank.
                            Dim L_strAddressID As String = L_Employee_List(0).IdAddress.ToString
                            L_ADdress_List = (From p In L_LinQ_addresslist Where p.Id = L_strAddressID).ToList
                            If L_ADdress_List.Count = 1 Then
                                C1FlexGrid1(C1FlexGrid1.Rows.Count - 1, 8) = L_ADdress_List(0).Address1 & "  " & L_ADdress_List(0).City & "  " & L_ADdress_List(0).State & "  " & L_ADdress_List(0).Zip
                            End If

                        End If
                    Next
                End If

            Catch ex As Exception
                C1FlexGrid1.Rows.Count = 1
                MsgBox("There was an error retrieving the local tax information. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Finally
                ' Restores the cursor even when an error ends the fill; after an error the grid
                ' keeps only its header row.
                Me.Cursor = Windows.Forms.Cursors.Default
            End Try
        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim l_strSQLstatement As String = String.Empty
            Dim Local_ReportIndex As New PR_ReportC1PrintDocument
            Local_ReportIndex.fgTemp1 = C1FlexGrid1
            ' CheckBox1 picks report number 102, and report 79 is used otherwise.
            If CheckBox1.Checked = True Then
                g_ReportIndex = 102
            Else
                g_ReportIndex = 79
            End If
            ' The start text, the literal "And", the end text, "And" again and CheckBox2's state
            ' are joined with no spaces. The Boolean becomes the text True or False.
            l_strSQLstatement = c1DateEdit1.Text & "And" & C1DateEdit2.Text & "And" & CheckBox2.Checked
            g_strReportParameters = l_strSQLstatement
            ' The globals are set before the dialog opens. The dialog's result is not acted on,
            ' and the dialog is disposed after it closes.
            If Local_ReportIndex.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            Local_ReportIndex.Dispose()

        Catch ex As Exception
            MsgBox("There was an error printing the check. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        ' Leaving the start date refills the grid only when NewValidationPayrollDate returns True
        ' for that field.
        If NewValidationPayrollDate(c1DateEdit1) = True Then
            NewRetrieveInfomation()
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        ' The end date is validated together with the start date, and the grid is refilled only on
        ' True.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) = True Then
            NewRetrieveInfomation()
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
        ' Any change of state refills the grid, because the locality query filters on the combo's
        ' text.
        NewRetrieveInfomation()
    End Sub
End Class
