' Covers three jobs of the payroll entry form: a leave contribution written into C1FlexGrid3, pay
' transaction rows in C1FlexGrid4 built from one row of C1FlexGrid1, and F5/F6/F7 movement between
' employees. The contribution is computed from rates for the year, then trimmed so it never pushes
' the total above the yearly cap. Each transaction row is filled and then handed straight to
' CalculatePayTypeEntries. Navigation shares row 0 of C1FlexGrid6, whose cells 1 and 2 hold the
' current employee ID, and sets the show and save flags before RetrieveEmployeeInfomation reloads
' the employee.
#Region "Imports"
Imports C1.Win.C1FlexGrid

#End Region

Partial Friend Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Variables"
    ''' <summary>
    ''' Copied into column 8 of every transaction row that RetrieveClientEntryInfomation adds.
    ''' </summary>
    Dim m_EmployeeWCRate As Single

#End Region

    ''' <summary>
    ''' Works out this pay's contribution for the rule that GetOR_IDForFML supplies, caps it against
    ''' the yearly total, and writes it into C1FlexGrid3 column 1 on the row whose column 0 holds
    ''' the rule ID.
    ''' </summary>
    Private Sub CalculatePaidLeaveOregon(ByVal dblFMLSubjectWages As Double, ByVal EmployeeID As Integer, ByVal strYear As String)
        Dim blnFlagCreateNewLine As Boolean
        Dim dblFMLContribution As Double
        Dim dblFMLTotalContribution As Double
        Dim dblFMLEmployerPaidAmount As Double
        Dim dblFMLEmployeePaidAmount As Double
        Dim intFMLCounter As Integer
        Dim intUCRowNumber As Integer
        Dim lngOBRulesID As Long

        intFMLCounter = 0
        blnFlagCreateNewLine = True

        Call GetOR_IDForFML(lngOBRulesID)
        ' A rule ID still zero after the lookup shows the not-set-up message and leaves the grid
        ' untouched.
        If lngOBRulesID = 0 Then
            Dim frmError As ErrorForm
            frmError = New ErrorForm
            frmError.g_strTextMSG = GetMessageText(MsgEnum.msgOregonFMLNotSetup)
            If frmError.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            End If
            Exit Sub
        End If

        ' Only later years read rates; earlier years set both amounts to zero, so the contribution
        ' computed below starts at zero.
        If Val(strYear) > 2022 Then
            dblFMLEmployerPaidAmount = FormatNumber(GetStateTaxesInfo(csEmployerPaid, strYear, 10), 2)
            dblFMLTotalContribution = FormatNumber(GetStateTaxesInfo(csTotalFMLRate, strYear, 9), 2) * dblFMLEmployerPaidAmount / 100
        Else
            dblFMLTotalContribution = 0
            dblFMLEmployerPaidAmount = 0
        End If

        ' Rounded to cents. For example, wages of 1000 at a rate of 0.4 give 4.00.
        dblFMLContribution = FormatNumber(dblFMLSubjectWages * dblFMLEmployerPaidAmount / 100, 2)

        ' The amount RetrieveDeductionAmount returns for this year, employee and rule, set against
        ' the cap below.
        dblFMLEmployeePaidAmount = RetrieveDeductionAmount(strYear, EmployeeID, lngOBRulesID, csEmployeePaid)

        ' Three cases: the full amount fits under the cap and is kept; only part fits and the
        ' remainder is used; or the cap is already reached and the result is zero. For example, a
        ' total of 10 with 8 returned and 4 computed gives 10 >= 12 false, then 10 > 8, so 2.00.
        If dblFMLTotalContribution >= dblFMLEmployeePaidAmount + dblFMLContribution Then
        ElseIf dblFMLTotalContribution > dblFMLEmployeePaidAmount Then
            dblFMLContribution = FormatNumber(dblFMLTotalContribution - dblFMLEmployeePaidAmount, 2)
        Else
            dblFMLContribution = 0
        End If

        ' A zero or negative result writes nothing, so a row written earlier for the rule keeps
        ' its old amount.
        If dblFMLContribution > 0 Then
            For intUCRowNumber = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1 Step 1
                ' The match is on the column 0 value equal to the rule ID. Every matching row is
                ' overwritten, and a new row is added only when none matched.
                If System.Convert.ToString(C1FlexGrid3.Item(intUCRowNumber, 0)) = System.Convert.ToString(lngOBRulesID) Then
                    blnFlagCreateNewLine = False
                    C1FlexGrid3.Item(intUCRowNumber, 1) = FormatNumber(dblFMLContribution, 2)
                End If
            Next intUCRowNumber

            ' The new row takes the rule ID as its key so later calls find and overwrite it.
            If blnFlagCreateNewLine Then
                C1FlexGrid3.Rows.Add()
                intFMLCounter = C1FlexGrid3.Rows.Count - 1
                C1FlexGrid3.Item(intFMLCounter, 0) = lngOBRulesID
                C1FlexGrid3.Item(intFMLCounter, 1) = FormatNumber(dblFMLContribution, 2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns one row of C1FlexGrid1 into up to four rows in C1FlexGrid4, in this order: regular
    ''' (type 1), sick (4), vacation (2) and holiday (3). Column 4 picks the hourly or salary pay
    ''' ID, column 5 is copied to column 2, and the hours text is converted into column 3 and
    ''' beyond.
    ''' </summary>
    Private Sub RetrieveClientEntryInfomation(ByVal intClientEntryEmployeeNumber As Integer)
        Dim intTransNumber As Integer = 0

        ' Regular pay is added when column 5 is positive or any of columns 6, 7 and 8 has text, so
        ' it can be added with a zero column 5. The other three kinds need a positive column 5 and
        ' text in their own column.
        If ((Val(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)) > 0) Or (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 6).ToString.Length > 0) Or (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 7).ToString.Length > 0) Or (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 8).ToString.Length > 0)) Then
            C1FlexGrid4.Rows.Add()
            intTransNumber = C1FlexGrid4.Rows.Count - 1
            C1FlexGrid4.Item(intTransNumber, 0) = 1
            ' IIf evaluates both IDs and converts column 4 to Boolean, so a true value selects the
            ' hourly ID.
            C1FlexGrid4.Item(intTransNumber, 1) = IIf(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 4), csEmployeeHourlyRateID, csEmployeeSalaryRateID)
            C1FlexGrid4.Item(intTransNumber, 2) = C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 6).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 3) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 6).ToString)
            End If
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 7).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 4) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 7).ToString)
            End If
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 8).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 5) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 8).ToString)
            End If
            C1FlexGrid4.Item(intTransNumber, 8) = m_EmployeeWCRate
            ' Called with the new row index right after that row is filled, so each row is
            ' calculated before the next one is added.
            CalculatePayTypeEntries(intTransNumber)
        End If

        If ((Val(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)) > 0) And (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 9).ToString.Length > 0)) Then
            C1FlexGrid4.Rows.Add()
            intTransNumber = C1FlexGrid4.Rows.Count - 1
            C1FlexGrid4.Item(intTransNumber, 0) = 4
            C1FlexGrid4.Item(intTransNumber, 1) = IIf(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 4), csEmployeeHourlySickPayID, csEmployeeSalarySickPayID)
            C1FlexGrid4.Item(intTransNumber, 2) = C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 9).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 3) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 9).ToString)
            End If
            C1FlexGrid4.Item(intTransNumber, 8) = m_EmployeeWCRate
            CalculatePayTypeEntries(intTransNumber)
        End If

        If ((Val(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)) > 0) And (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 10).ToString.Length > 0)) Then
            C1FlexGrid4.Rows.Add()
            intTransNumber = C1FlexGrid4.Rows.Count - 1
            C1FlexGrid4.Item(intTransNumber, 0) = 2
            C1FlexGrid4.Item(intTransNumber, 1) = IIf(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 4), csEmployeeHourlyVacationID, csEmployeeSalaryVacationID)
            C1FlexGrid4.Item(intTransNumber, 2) = C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 10).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 3) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 10).ToString)
            End If
            C1FlexGrid4.Item(intTransNumber, 8) = m_EmployeeWCRate
            CalculatePayTypeEntries(intTransNumber)
        End If

        If ((Val(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)) > 0) And (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 11).ToString.Length > 0)) Then
            C1FlexGrid4.Rows.Add()
            intTransNumber = C1FlexGrid4.Rows.Count - 1
            C1FlexGrid4.Item(intTransNumber, 0) = 3
            C1FlexGrid4.Item(intTransNumber, 1) = IIf(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 4), csEmployeeHourlyHolidayID, csEmployeeSalaryHolidayID)
            C1FlexGrid4.Item(intTransNumber, 2) = C1FlexGrid1.Item(intClientEntryEmployeeNumber, 5)
            If (C1FlexGrid1.Item(intClientEntryEmployeeNumber, 11).ToString.Length > 0) Then
                C1FlexGrid4.Item(intTransNumber, 3) = ConvertHoursFormatToRateForamat(C1FlexGrid1.Item(intClientEntryEmployeeNumber, 11).ToString)
            End If
            C1FlexGrid4.Item(intTransNumber, 8) = m_EmployeeWCRate
            CalculatePayTypeEntries(intTransNumber)
        End If
    End Sub

    ''' <summary>
    ''' F5 goes to the previous employee, F6 to the next, and F7 opens the current employee.
    ''' </summary>
    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            Case Keys.F5
                PrevEmployee()
            Case Keys.F6
                NextEmployee()
            Case Keys.F7
                OpenEmployee()
        End Select
    End Sub

    Private Sub OpenEmployee()
        Dim lngPayrollServerID As Long
        Try
            ' An empty cell gives zero, which skips the dialog.
            lngPayrollServerID = IIf(IsNothing(C1FlexGrid6.Item(0, 1)), 0, C1FlexGrid6.Item(0, 1))

            If lngPayrollServerID > 0 Then
                Dim frmEmployee As PR_Employee
                frmEmployee = New PR_Employee
                ' The employee form gets its ID from this global, so it must be set before
                ' ShowDialog.
                g_strEmployeeID = lngPayrollServerID
                ' Only OK reloads the entry screen, so edits made in the employee form appear
                ' here.
                If frmEmployee.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    blnFlagShowEmployeeInfo = True
                    RetrieveEmployeeInfomation(lngPayrollServerID, False)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub NextEmployee()
        ' With RadioButton2 the list position moves and the employee is reloaded; RadioButton4
        ' does nothing; otherwise the ID cell steps through the ID column's data map.
        If RadioButton2.Checked Then
            ' Positions run from 1 to Count. With Count 3 and the position at 3 the call does
            ' nothing.
            If employeesCollection.Count > 0 AndAlso intEmployeeNumber < employeesCollection.Count Then
                intEmployeeNumber += 1
                blnFlagSaveCheckInfo = True
                blnFlagShowEmployeeInfo = True
                C1FlexGrid6.Item(0, 1) = employeesCollection.Item(intEmployeeNumber)
                C1FlexGrid6.Item(0, 2) = employeesCollection.Item(intEmployeeNumber)
                RetrieveEmployeeInfomation(employeesCollection.Item(intEmployeeNumber), False)
                ' Cuts C1FlexGrid5 back to one row and clears its user data so the last employee's
                ' entries don't carry over.
                C1FlexGrid5.Rows.Count = 1
                C1FlexGrid5.Clear(ClearFlags.UserData)
            End If
        ElseIf RadioButton4.Checked Then
        Else
            ' Writes the key that follows the entry matching the current ID. If the current ID is
            ' the last key or isn't found, the cells stay as they are, and this branch doesn't
            ' call RetrieveEmployeeInfomation.
            Dim myCollection As System.Collections.IDictionary = C1FlexGrid6.Cols.Item(1).DataMap
            Dim bLastEmployee As Boolean = False
            For Each EmployeeID As Object In myCollection
                If bLastEmployee Then
                    C1FlexGrid6.Item(0, 1) = EmployeeID.Key
                    C1FlexGrid6.Item(0, 2) = EmployeeID.Key
                    Exit For
                End If
                If EmployeeID.Key = C1FlexGrid6.Item(0, 1) Then
                    bLastEmployee = True
                End If
            Next
        End If
    End Sub

    Private Sub PrevEmployee()
        If RadioButton2.Checked Then
            ' The lower bound 1 stops at the first employee. With the position at 1 nothing
            ' changes.
            If employeesCollection.Count > 0 AndAlso intEmployeeNumber > 1 Then
                intEmployeeNumber = intEmployeeNumber - 1
                blnFlagSaveCheckInfo = True
                blnFlagShowEmployeeInfo = True
                C1FlexGrid6.Item(0, 1) = employeesCollection.Item(intEmployeeNumber)
                C1FlexGrid6.Item(0, 2) = employeesCollection.Item(intEmployeeNumber)
                RetrieveEmployeeInfomation(employeesCollection.Item(intEmployeeNumber), False)
                C1FlexGrid5.Rows.Count = 1
                C1FlexGrid5.Clear(ClearFlags.UserData)
            End If
        ElseIf RadioButton4.Checked Then
        Else
            ' Remembers the Key of the entry before the one matching the current key and writes
            ' that into the cell. A match on the first entry writes the current cell value back
            ' unchanged.
            Dim employeeCollection As System.Collections.IDictionary = C1FlexGrid6.Cols.Item(1).DataMap
            Dim bPrevEmpFound As Boolean = False
            Dim sCurrentEmployeeID As Object = C1FlexGrid6.Item(0, 1)
            ' With no data map on the column, nothing changes.
            If Not IsNothing(employeeCollection) Then
                For Each EmployeeID As Object In employeeCollection
                    If EmployeeID.Key = C1FlexGrid6.Item(0, 1) Then
                        bPrevEmpFound = True
                    End If
                    If bPrevEmpFound Then
                        C1FlexGrid6.Item(0, 1) = sCurrentEmployeeID
                        C1FlexGrid6.Item(0, 2) = sCurrentEmployeeID
                        Exit For
                    End If
                    ' Stored after the match test, so on the next pass it holds the key just
                    ' before that entry.
                    sCurrentEmployeeID = EmployeeID.Key
                Next
            End If
        End If
    End Sub

End Class
