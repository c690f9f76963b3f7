' Runs payroll check entry in one of three ways, chosen in ActOk_Click: one check for each
' employee without a termination date, one check for each qualifying row of client entries in
' C1FlexGrid1, or a single manually entered check. Each path loads an employee into C1FlexGrid6,
' resets the error grid C1FlexGrid5 and the log in TextBox2, validates, calls CreateCheck and
' checks for an earlier check on the same date. It then calls SaveCheck, raises the counter in
' TextBox4 and shows the last saved employee in TextBox6. AutomatedEmployeeFeedOption_GTN instead
' fills employeesCollection with IDs and leaves stepping through them to NextEmployee.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System.Data.SqlServerCe
Imports System.Linq.Expressions
Imports C1.Win.C1Ribbon

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Set True at the start of each automated employee; the methods shown only set it and never
    ''' read it.
    ''' </summary>
    Private blnFlagShowEmployeeInfo As Boolean
    ''' <summary>
    ''' Raised before C1FlexGrid6 is cleared after a successful save, and lowered again once the
    ''' next check is set up. The methods shown only set it.
    ''' </summary>
    Private blnFlagSaveCheckInfo As Boolean
    ''' <summary>
    ''' Filled with employee IDs by AutomatedEmployeeFeedOption_GTN, which clears it first, so each
    ''' run starts from an empty list.
    ''' </summary>
    Private employeesCollection As Collection
    ''' <summary>
    ''' Reset to 0 whenever AutomatedEmployeeFeedOption_GTN rebuilds employeesCollection.
    ''' </summary>
    Private intEmployeeNumber As Integer
    ''' <summary>
    ''' Read by StandardPayrollOption_GTN: a value of 0 skips saving that employee's check.
    ''' </summary>
    Private m_dblTotalGrossAmount As Single

    Friend WithEvents C1DateEdit3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid5 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid

#Region "Validate Minimum Wage"
    ''' <summary>
    ''' Warns, without blocking, when gross pay falls below the minimum wage for the year in
    ''' C1DateEdit1 and the state in ComboBox9. Example: a rate of 10.00 for 40 hours against a
    ''' gross of 380 gives samtot = 400 - 380 = 20, which is above 0, so the message reports 20.00
    ''' owing. A gross of 400 or more gives 0 or less, and nothing is shown.
    ''' </summary>
    Private Sub ValidateMinimumWage(ByVal dblTotalRegHrs As Single, ByVal dblTotalGrossAmount As Single)
        Dim dblMinWage As Single = 0.0
        Dim samtot As Single = 0.0
        Dim strYear As String = CDate(C1DateEdit1.Value).Year.ToString

        ' States in listStateNoMinimumWageRequired skip the check entirely, and so do zero hours
        ' or zero gross.
        If Not listStateNoMinimumWageRequired.SmartContains(ComboBox9.Text) Then
            If dblTotalRegHrs <> 0 And dblTotalGrossAmount <> 0 Then
                ' Either the federal rate is used, or the state rate is tried first and the rate
                ' for the state text is used as a fallback when that returns 0.
                If g_blnDefaultUseFederalMinWage_Setup Then
                    dblMinWage = GetMinimumWage(strYear, "")
                Else
                    dblMinWage = GetStateMinimumWageInfo(strYear, ComboBox9.Text)
                    If dblMinWage = 0 Then dblMinWage = GetMinimumWage(strYear, ComboBox9.Text)
                End If
                samtot = dblMinWage * dblTotalRegHrs - dblTotalGrossAmount
                ' Rounding to two decimals first keeps a shortfall smaller than half a cent from
                ' raising the warning.
                If FormatNumber(samtot, 2, , , ) > 0 Then
                    Dim oform As New ErrorForm
                    oform.g_strTextMSG = "Please note that the Gross Amount entered is below " & FormatCurrency(dblMinWage, 2, , , ) & "/hour." & vbCrLf & vbCrLf & _
                                            "Difference owing to employee - " & FormatCurrency(samtot, 2, , , )
                    If oform.ShowDialog = Windows.Forms.DialogResult.OK Then

                    End If
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' RadioButton3 runs the whole active payroll. RadioButton4 runs the client entries only when
    ''' TextBox11 holds text. Anything else, including RadioButton4 with an empty TextBox11, falls
    ''' through to a single manual check.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Cursor.Current = Cursors.WaitCursor

        If RadioButton3.Checked Then
            StandardPayrollOption_GTN()
        ElseIf RadioButton4.Checked AndAlso TextBox11.Text.Length > 0 Then
            UseClientEntriesFileOption_GTN()
        Else
            CheckPayTypeEntries()
            ManualEntry_GTN()
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first missing or invalid field. The bank, employee, check date, rate
    ''' setup for that date's year and state, both other dates, and at least one row in C1FlexGrid4
    ''' beyond its first must all be present. IsDate runs before Date.Parse, so the parse only sees
    ''' text that already passed as a date.
    ''' </summary>
    Private Function ValidateAutomatedEntries() As Boolean
        If String.IsNullOrEmpty(ComboBox2.Text) Then Return False
        If String.IsNullOrEmpty(C1FlexGrid6.Item(0, 1)) Then Return False
        If String.IsNullOrEmpty(ComboBox5.Text) Then Return False
        If Not IsDate(C1DateEdit1.Text) Then Return False
        If Not CheckExpiryDate(C1DateEdit1.Text) Then Return False
        Dim dtmDate As Date = Date.Parse(C1DateEdit1.Value)
        If Not CheckRatesAndLimitSetup(dtmDate.Year, ComboBox9.Text) Then Return False

        If Not IsDate(C1DateEdit2.Text) Then Return False
        If Not IsDate(C1DateEdit3.Text) Then Return False
        ' A row count of 1 leaves only the first row of C1FlexGrid4, so there are no entries to
        ' pay.
        If C1FlexGrid4.Rows.Count = 1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Walks C1FlexGrid1 from row 1, skipping row 0. Each row whose column 5 value is above 0
    ''' becomes one check for the employee ID in column 1. Val turns non-numeric text into 0, so
    ''' such rows are skipped.
    ''' </summary>
    Private Sub UseClientEntriesFileOption_GTN()
        Try
            Dim blnEmployeeHasCheck As Boolean = False
            Dim rows As Integer
            Dim blnProcessOK As Boolean
            If C1FlexGrid1.Rows.Count > 1 Then
                For rows = 1 To C1FlexGrid1.Rows.Count - 1
                    If Val(C1FlexGrid1.Item(rows, 5)) > 0 Then
                        ' NewCheck runs before this row's employee is loaded, so values from the
                        ' previous row do not carry over.
                        NewCheck()

                        blnEmployeeHasCheck = False
                        blnFlagSaveCheckInfo = True
                        blnFlagShowEmployeeInfo = True

                        C1FlexGrid6.Item(0, 1) = C1FlexGrid1.Item(rows, 1)
                        C1FlexGrid6.Item(0, 2) = C1FlexGrid1.Item(rows, 1)

                        ' The employee is loaded first and then overlaid with this row's client
                        ' entries, so the entries come from the file rather than from the
                        ' employee's defaults.
                        RetrieveEmployeeInfomation(C1FlexGrid1.Item(rows, 1), True)

                        RetrieveClientEntryInfomation(rows)

                        C1FlexGrid5.Rows.Count = 1
                        C1FlexGrid5.Clear(ClearFlags.UserData)
                        TextBox2.Text = "Payroll Error Log:" & vbCrLf

                        If ValidateAutomatedEntries() = True Then
                            CheckPayTypeEntries()

                            If CreateCheck() Then
                                Dim dtmDateOfCheck As Date = CDate(C1DateEdit1.Value)
                                ' An employee who already has a check on this date is skipped
                                ' without a prompt, unlike in the standard and manual paths.
                                If EmployeeHasCheckForThisDate(dtmDateOfCheck.ToShortDateString, C1FlexGrid6.Item(0, 1)) Then
                                    blnEmployeeHasCheck = False
                                Else
                                    blnEmployeeHasCheck = True
                                End If
                                If blnEmployeeHasCheck Then
                                    ' Saving runs only when TextBox2 no longer begins with the
                                    ' header line written above.
                                    If InStr(Me.TextBox2.Text, "Payroll Error Log:" & vbCrLf) = 1 Then

                                    Else
                                        If SaveCheck() Then
                                            TextBox4.Text = Val(TextBox4.Text) + 1
                                            TextBox6.Text = C1FlexGrid6.GetDataDisplay(0, 1) & Space(20) & C1FlexGrid6.GetDataDisplay(0, 2)
                                            blnFlagSaveCheckInfo = True
                                            C1FlexGrid6.Clear(ClearFlags.Content)
                                            blnFlagSaveCheckInfo = False
                                            blnProcessOK = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ' An exception ends the loop, so the remaining rows are not processed, while checks
            ' saved so far stay saved.
            MsgBox("Process Incomplete" & vbCrLf & vbCrLf & _
                       ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block always moves C1DockingTab1 to page 1, even after an error.
            Me.C1DockingTab1.SlideShowPage(1)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the IDs of all employees with no termination date, ordered by last name, then builds
    ''' and saves one check per employee in turn. If an employee was already paid on the check date,
    ''' the user is asked before a second check is added.
    ''' </summary>
    Private Sub StandardPayrollOption_GTN()
        Try
            Dim blnEmployeeHasCheck As Boolean
            Dim blnProcessOK As Boolean

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Object tracking is turned off because the query only reads IDs, and ToList
            ' materializes them before the loop starts.
            db.ObjectTrackingEnabled = False

            ' Linq method-based syntax.
            Dim l = db.PR_EmployeeInfo _
            .Where(Function(n) n.DateOfTermination Is Nothing) _
            .OrderBy(Function(n) n.LName) _
            .Select(Function(n) New With {n.Id}).ToList

            For Each employeeInfo In l
                blnEmployeeHasCheck = False
                blnFlagSaveCheckInfo = True
                blnFlagShowEmployeeInfo = True
                ' The ID goes into both cells of row 0 of C1FlexGrid6, which later code reads back
                ' as the employee for the check.
                C1FlexGrid6.Item(0, 1) = employeeInfo.Id
                C1FlexGrid6.Item(0, 2) = employeeInfo.Id
                RetrieveEmployeeInfomation(employeeInfo.Id, False)
                'make sure all is clear
                C1FlexGrid5.Rows.Count = 1
                C1FlexGrid5.Clear(ClearFlags.UserData)
                TextBox2.Text = "Payroll Error Log:" & vbCrLf

                If ValidateAutomatedEntries() = True Then
                    CheckPayTypeEntries()
                    If CreateCheck() Then
                        Dim dtmDateOfCheck As Date = CDate(C1DateEdit1.Value)
                        If EmployeeHasCheckForThisDate(dtmDateOfCheck.ToShortDateString, C1FlexGrid6.Item(0, 1)) Then
                            Dim ofrm1 As New ErrorForm
                            ofrm1.g_blnFlagYes = True
                            ofrm1.g_strTextMSG = "This employee has already been paid for this date" & vbCrLf & vbCrLf & _
                            "Do you wish to add another check for the employee"
                            If ofrm1.ShowDialog() = DialogResult.Yes Then
                                blnEmployeeHasCheck = True
                            Else
                                blnEmployeeHasCheck = False
                            End If
                        Else
                            blnEmployeeHasCheck = True
                        End If
                        If blnEmployeeHasCheck Then
                            ' A zero total gross also skips the save, so employees with nothing to
                            ' pay produce no check.
                            If InStr(Me.TextBox2.Text, "Payroll Error Log:" & vbCrLf) = 1 Or m_dblTotalGrossAmount = 0 Then

                            Else
                                If SaveCheck() Then
                                    TextBox4.Text = Val(TextBox4.Text) + 1
                                    TextBox6.Text = C1FlexGrid6.GetDataDisplay(0, 1) & Space(20) & C1FlexGrid6.GetDataDisplay(0, 2)
                                    blnFlagSaveCheckInfo = True
                                    C1FlexGrid6.Clear(ClearFlags.Content)
                                    blnProcessOK = True
                                    ' NewCheck runs after the save here, whereas the client-entry
                                    ' path calls it before loading each row.
                                    NewCheck()
                                    blnFlagSaveCheckInfo = False
                                End If
                                C1FlexGrid6.Focus()
                            End If
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox("Process incomplete" & vbCrLf & vbCrLf & _
            ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            Me.C1DockingTab1.SlideShowPage(1)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of PRREG into employeesCollection as an employee ID, then switches
    ''' C1DockingTab1 to page 2 and starts with the first employee through NextEmployee.
    ''' </summary>
    Private Sub AutomatedEmployeeFeedOption_GTN()
        employeesCollection.Clear()
        intEmployeeNumber = 0

        Dim strSelect As String = String.Empty
        Dim strOrderBy As String = String.Empty
        Dim strWhere As String = String.Empty
        'decide based on user selections on which screen what fields and where conditions
        If cmbSortOrder.SelectedIndex = 0 Then
            strOrderBy = "ORDER BY LANME,FNAME"
        Else
            strOrderBy = "ORDER BY SSNO,LANME,FNAME"
        End If
        ' CheckBox3 only changes which columns are selected; the loop below reads the ID column
        ' either way.
        If CheckBox3.Checked Then
            strSelect = "SELECT ID, ID AS Emp#, LANME, FNAME, MINTT FROM PRREG" & " " & _
            strOrderBy & " "
        Else
            strSelect = "SELECT ID, ID AS Emp#, LANME + ',' + FNAME AS Names, " & _
            "LANME, FNAME, MINTT FROM PRREG" & " " & _
            strOrderBy & " "
        End If

        Using conn As New SqlCeConnection(g_strConnectionString)
            Using comm As SqlCeCommand = New SqlCeCommand(strSelect, conn)
                ' Open sits before the Try, so a failure to connect is not caught by the handler
                ' below.
                conn.Open()
                Try
                    Using rdr As SqlCeDataReader = comm.ExecuteReader
                        While rdr.Read
                            ' Only ID is kept, whichever SELECT was built (no key). An error
                            ' here is reported, and rows read so far remain.
                            employeesCollection.Add(rdr("ID"))
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox("Process incomplete" & vbCrLf & vbCrLf & _
                    ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                Finally
                    conn.Close()
                    Me.C1DockingTab1.SlideShowPage(2)
                    ' NextEmployee is called only when at least one ID was read, and this holds
                    ' even after a read error.
                    If Me.employeesCollection.Count > 0 Then
                        Me.NextEmployee()
                    End If
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Saves one manually entered check after ValidateEntries passes and, when the setup asks for
    ''' it, after ComboBox2's bank and the number in TextBox1 are checked for a duplicate. A
    ''' duplicate returns before CreateCheck is reached.
    ''' </summary>
    Private Sub ManualEntry_GTN()
        Dim blnEmployeeHasCheck As Boolean = False
        Dim ofrm As ErrorForm

        If ValidateEntries() Then
            'make sure there is no duplicate check #
            If g_blnDefaultCheckForDuplicateCheckNumber_Setup Then
                If CheckForDuplicateCheckNumber(ComboBox2.SelectedValue, TextBox1.Text) Then
                    MessageBox.Show("This Check # already exists for this Bank. Try Again")
                    Return
                End If
            End If

            If CreateCheck() Then
                Dim dtmDateOfCheck As Date = CDate(C1DateEdit1.Value)
                If EmployeeHasCheckForThisDate(dtmDateOfCheck.ToShortDateString, C1FlexGrid6.Item(0, 1)) Then
                    ofrm = New ErrorForm
                    ofrm.g_blnFlagYes = True
                    ofrm.g_strTextMSG = "This employee has already been paid for this date" & vbCrLf & vbCrLf & _
                    "Do you wish to add another check for the employee"
                    If ofrm.ShowDialog() = DialogResult.Yes Then
                        blnEmployeeHasCheck = True
                    Else
                        blnEmployeeHasCheck = False
                        ' When RadioButton2 is checked, declining a second check moves straight on
                        ' to the next employee.
                        If RadioButton2.Checked Then NextEmployee()
                    End If
                Else
                    blnEmployeeHasCheck = True
                End If
                If blnEmployeeHasCheck Then
                    ' While TextBox2 still begins with the header line, the check is not saved and
                    ' message 23 is shown instead.
                    If InStr(Me.TextBox2.Text, "Payroll Error Log:" & vbCrLf) = 1 Then
                        AMEMessageBoxShow(23, "This Employee check has not been created due to the errors shown on the screen. Click save AnyWayto save the check or make corrections and try again")
                    Else
                        ' With RadioButton1 and CheckBox4 both checked, the check is saved without
                        ' asking. Otherwise the user is asked to confirm below.
                        If RadioButton1.Checked AndAlso CheckBox4.Checked Then
                            If SaveCheck() Then
                                TextBox4.Text = Val(TextBox4.Text) + 1
                                TextBox6.Text = C1FlexGrid6.GetDataDisplay(0, 1) & Space(20) & C1FlexGrid6.GetDataDisplay(0, 2)
                                blnFlagSaveCheckInfo = True
                                C1FlexGrid6.Clear(ClearFlags.Content)
                                If RadioButton2.Checked Then
                                    NextEmployee()
                                Else
                                    NewCheck()
                                End If
                                blnFlagSaveCheckInfo = False
                            Else
                                ' When RadioButton2 is checked, a failed save still advances to
                                ' the next employee, so that employee's check is not retried.
                                If RadioButton2.Checked Then
                                    NextEmployee()
                                End If
                            End If
                            C1FlexGrid6.Focus()
                        Else
                            ofrm = New ErrorForm
                            ofrm.g_blnFlagYes = True
                            ofrm.g_strTextMSG = "Do you want to save the check?"
                            If ofrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                                If SaveCheck() Then
                                    TextBox4.Text = Val(TextBox4.Text) + 1
                                    TextBox6.Text = C1FlexGrid6.GetDataDisplay(0, 1) & Space(20) & C1FlexGrid6.GetDataDisplay(0, 2)
                                    blnFlagSaveCheckInfo = True
                                    C1FlexGrid6.Clear(ClearFlags.Content)
                                    If RadioButton2.Checked Then
                                        NextEmployee()
                                    Else
                                        NewCheck()
                                    End If
                                    blnFlagSaveCheckInfo = False
                                Else
                                    If RadioButton2.Checked Then
                                        NextEmployee()
                                    End If
                                End If
                                C1FlexGrid6.Focus()
                            Else
                                ' When the user declines to save, RadioButton2 mode still moves
                                ' on, and the current check is left on screen for the other modes.
                                If RadioButton2.Checked Then
                                    NextEmployee()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
