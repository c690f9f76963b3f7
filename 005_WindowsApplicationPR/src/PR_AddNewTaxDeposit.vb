' Records a payroll tax deposit as a check row in Main_CheckRegister plus one or more
' PR_TaxInformation lines whose PostID is that check's Id, and lets an existing deposit be edited.
' On load the form fills its lists. A new deposit then reads setup values from
' Register_Deposit_Setup.XML, while an existing one, chosen by m_taxdepositID, loads its check and
' lines back into the controls. OK validates and asks for confirmation, then either SaveCheck
' inserts a check or UpdateCheck rewrites it; both write lines through SaveTaxInformation and
' delete the check row when no line was saved. Tax types at index 1 and 2 take up to five amounts,
' each saved as its own line, while other types save a single line from TextBox2. The date editor
' and tax type list share m_DatePass so that setup amounts are filled in whenever the chosen date
' matches the setup date.
Imports System.Windows.Forms
Imports System.String
Imports System.Linq.Expressions
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Linq
Imports System.IO


''' <summary>
''' Each database method opens its own MyDatabaseContext, so every SubmitChanges commits on its own
''' and no transaction spans the check row and its tax lines.
''' </summary>
Friend Class PR_AddNewTaxDeposit

    '--Variables declaration
    Public m_taxdepositID As String = String.Empty
    ''' <summary>
    ''' Payee id used for new lines when C1Combo1 has no selected value; it is reset to 0 and then
    ''' filled from the first stored line when an existing deposit is loaded.
    ''' </summary>
    Dim m_PayeeID As Long = 0
    ''' <summary>
    ''' Nine slots (0 to 8) filled from the setup XML in a fixed order, with slot 0 holding the
    ''' setup date; slots stay Nothing when the file is absent or the form is editing an existing
    ''' deposit.
    ''' </summary>
    Dim arrDepositInformation(8) As String
    ''' <summary>
    ''' True while the chosen deposit date equals the setup date, so a later change of tax type
    ''' refills the amounts from the setup values.
    ''' </summary>
    Dim m_DatePass As Boolean = False

    Private Sub ActClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActClose.Click
        '***********************************************************************************
        'Purpose:   Exit form
        '
        'Inputs:     None
        'Returns:    None
        '************************************************************************************
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs validation, an optional duplicate check number test, and a Yes/No confirmation, then
    ''' saves or updates; the form closes with DialogResult.OK only when the save reports success,
    ''' so the caller can tell a saved deposit from a cancelled one.
    ''' </summary>
    Private Sub ActOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOK.Click
        '************************************************************************************
        'Purpose:   Validates the information entered and update the deposit
        '
        'Inputs:    None
        'Returns:   None
        '************************************************************************************

        If ValidateEntries() Then
            ' Checks for Duplicate check (Only if setting = Yes)
            If g_blnDefaultCheckForDuplicateCheckNumber_Setup = True And m_taxdepositID.Length = 0 Then
                ' The duplicate test runs only for a new deposit (empty m_taxdepositID) and only
                ' when the setup flag is on, so editing a deposit may keep its own number.
                If CheckForDuplicateCheckNumber(ComboBox4.SelectedValue, TextBox1.Text) = True Then
                    MessageBox.Show("This check number has already be used for this account.")
                    Exit Sub
                End If
            End If
            Dim frm As New ErrorForm
            Dim dr As System.Windows.Forms.DialogResult
            Dim intValidationFlag As Integer

            ' ErrorForm serves as the confirmation box; any answer other than Yes leaves the form
            ' open with nothing written.
            frm.g_blnFlagYes = True
            frm.g_strTextMSG = "Are you sure that the information is correct?"
            dr = frm.ShowDialog()
            If dr = System.Windows.Forms.DialogResult.Yes Then

                ' A non-empty id means the form was opened on an existing check, so that row is
                ' rewritten instead of a new one being inserted.
                If Not (IsNothing(m_taxdepositID)) AndAlso m_taxdepositID.Length <> 0 Then

                    intValidationFlag = UpdateCheck()
                    If intValidationFlag = True Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    intValidationFlag = SaveCheck()
                    If intValidationFlag = True Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, showing one AMEMessageBoxShow
    ''' message for the first missing or invalid field only.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        '****************************************************************************************
        'Purpose:   This function validate all input data
        '
        'Input:     None
        'Output:    Return true or false value
        '******************************************************************************************

        If String.IsNullOrEmpty(ComboBox2.Text) Then
            AMEMessageBoxShow(9, "Year")
            Return False
        End If
        If String.IsNullOrEmpty(ComboBox3.Text) Then
            AMEMessageBoxShow(10, "Quarter")
            Return False
        End If
        If String.IsNullOrEmpty(ComboBox4.Text) Then
            AMEMessageBoxShow(1, "Account #")
            Return False
        End If
        If Not IsDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(11, "Deposit Date")
            Return False
        End If
        If String.IsNullOrEmpty(C1Combo1.Text) Then
            AMEMessageBoxShow(12, "Payee Name")
            Return False
        End If
        ' A zero total is rejected, so at least one amount box must hold a non-zero value before
        ' anything is written.
        If ConvertCurrentToDouble(TextBox10.Text) = 0 Then
            AMEMessageBoxShow(33, "Total Deposit Amount")
            Return False
        End If
        If Not CheckExpiryDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(20, "Deposit Date")
            Return False
        End If

        ' A state is required only for tax type values 31 to 37, 40 and 41; for example, value 35
        ' with an empty state fails here, while value 38 or 30 passes without one.
        If String.IsNullOrEmpty(ComboBox5.Text) And ((ComboBox1.SelectedValue > 30 And ComboBox1.SelectedValue < 38) Or ComboBox1.SelectedValue = 40 Or ComboBox1.SelectedValue = 41) Then
            AMEMessageBoxShow(32, "State")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Overwrites the stored check fields, deletes all its tax lines and inserts them again from
    ''' the screen; the return value is True only if at least one line was saved.
    ''' </summary>
    Private Function UpdateCheck() As Boolean
        '****************************************************************************************
        'Purpose:   This function updates the check for deposit
        '
        'Input:     None
        'Output:    Return true or false value
        '******************************************************************************************
        Dim blnFlag As Boolean = False
        ' Converted before the Try so that the Finally block can still use it to remove the check.
        Dim lngTaxID As Long = CLng(m_taxdepositID)
        Dim lngSFLTaxID As Long

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim strTaxID As String = m_taxdepositID
            Dim q = From p In db.Main_CheckRegister Where p.Id.Equals(strTaxID)

            Dim results = q.First

            If Not results Is Nothing Then
                With results
                    .UserID = CShort(g_UserID)
                    ' Converting the date to a short date string and back drops any time part, so
                    ' only the calendar date is stored.
                    .CheckDate = CDate(CDate(C1DateEdit1.Value).ToShortDateString)
                    ' The amount is rounded to two decimals through FormatNumber; for example
                    ' 1234.567 becomes 1,234.57 and is stored as 1234.57.
                    .CheckTotalAmount = CDec(FormatNumber(ConvertCurrentToDouble(TextBox10.Text), 2))
                    ' Appending an empty string turns a Nothing text into an empty string before
                    ' it is stored.
                    .CheckNumber = TextBox1.Text & ""
                    .MemoCheck = C1Combo2.Text & ""
                    .ChangedDate = Now()
                    .IdCheckingAccount = ComboBox4.SelectedValue
                    db.SubmitChanges()
                End With

            End If

            'Delete Tax Information
            If DeleteTaxDetails(strTaxID) Then

                ' Index 1 and 2 are the combined types: each non-empty box with a positive value
                ' becomes its own line with a fixed description id, and TextBox9 uses the id
                ' returned by RetrieveStateFamilyLeaveTaxID.
                If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 2 Then

                    'Save Tax Information
                    lngSFLTaxID = RetrieveStateFamilyLeaveTaxID()
                    If TextBox2.Text.Length > 0 Then
                        ' Val returns 0 for "0.00" or for text that does not start with a number,
                        ' so such boxes produce no line.
                        If Val(TextBox2.Text) > 0 Then SaveTaxInformation(strTaxID, 31, TextBox2.Text, blnFlag, True)
                    End If

                    If TextBox3.Text.Length > 0 Then
                        If Val(TextBox3.Text) > 0 Then SaveTaxInformation(strTaxID, 32, TextBox3.Text, blnFlag, True)
                    End If
                    If TextBox4.Text.Length > 0 Then
                        If Val(TextBox4.Text) > 0 Then SaveTaxInformation(strTaxID, 33, TextBox4.Text, blnFlag, True)
                    End If
                    If TextBox8.Text.Length > 0 Then
                        If Val(TextBox8.Text) > 0 Then SaveTaxInformation(strTaxID, 34, TextBox8.Text, blnFlag, True)
                    End If
                    If TextBox9.Text.Length > 0 Then
                        If Val(TextBox9.Text) > 0 Then SaveTaxInformation(strTaxID, CInt(lngSFLTaxID), TextBox9.Text, blnFlag, True)
                    End If
                Else
                    ' The single-line path has no positive-amount test; validation already
                    ' requires a non-zero total, and the other boxes are cleared for these types,
                    ' so TextBox2 carries the amount.
                    SaveTaxInformation(strTaxID, ComboBox1.SelectedValue, TextBox2.Text, blnFlag, False)
                End If
            End If
            Return blnFlag

        Catch ex As Exception
            AMEMessageBoxShow(9, "check information")
            MsgBox("An error with updating deposit/pay occured. Please contact technical support. Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return False

        Finally
            ' This runs on both success and failure, so an update that saved no tax line ends with
            ' the check row itself deleted.
            If blnFlag = False Then
                DeleteTaxCheck(lngTaxID)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes every PR_TaxInformation row whose PostID matches the check id, then returns True;
    ''' any exception is swallowed and reported only as False.
    ''' </summary>
    Private Function DeleteTaxDetails(ByVal id As String)
        '*****************************************************************************************************************
        'Purpose:   This function deletes the tax details while modifying the check (it will save it after again)
        '
        'Inputs:    id
        'Outputs:   True or False
        '*****************************************************************************************************************

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The string id is converted to Double for the comparison, so a non-numeric id throws
            ' and yields False.
            Dim listQ = From p In db.PR_TaxInformation Where p.PostID = CDbl(id) Select p
            For Each result In listQ
                db.PR_TaxInformation.DeleteOnSubmit(result)
            Next

            db.SubmitChanges()
            DeleteTaxDetails = True

        Catch ex As Exception
            DeleteTaxDetails = False

        End Try

    End Function

    ''' <summary>
    ''' Deletes the Main_CheckRegister row with the given id; an id that matches no row deletes
    ''' nothing and still returns True.
    ''' </summary>
    Private Function DeleteTaxCheck(ByVal id As String)
        '*****************************************************************************************************************
        'Purpose:   This function deletes the check of the deposit
        '
        'Inputs:    id
        'Outputs:   True or False
        '*****************************************************************************************************************

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim listQ = From p In db.Main_CheckRegister Where p.Id = CDbl(id) Select p
            For Each result In listQ
                db.Main_CheckRegister.DeleteOnSubmit(result)
            Next

            db.SubmitChanges()
            DeleteTaxCheck = True

        Catch ex As Exception
            DeleteTaxCheck = False

        End Try

    End Function

    ''' <summary>
    ''' Inserts the check first so its generated Id exists, then writes the tax lines against that
    ''' Id, and finally raises the account's LastCheckNumber when needed.
    ''' </summary>
    Private Function SaveCheck() As Boolean
        '********************************************************************************************
        'Purpose:   This function save deposit/pay on Main_CheckRegister & PR_TaxInformation
        '
        'Input:     None
        'Output:    True if save successully
        '********************************************************************************************

        Dim lngID As Long = 0
        Dim lngSFLTaxID As Long
        Dim blnFlag As Boolean = False

        '-----------------------------------------------------------------New Add BEGIN
        Dim db As MyDatabaseContext
        Dim row As Main_CheckRegister
        Dim AccountRow As Main_CheckingAccounts
        '-----------------------------------------------------------------New Add END
        Try
            'declare new database object
            db = New MyDatabaseContext(g_strConnectionString)

            '****************************************************************
            'save record into the Main-CheckRegister table
            '****************************************************************
            row = New Main_CheckRegister
            With row
                ' New tax deposits are stored with this check type, entry method 4, not posted to
                ' GL and not void.
                .CheckType = CheckTypeEnum.TaxDeposit
                .PrEntryMethod = 4
                .GLPosted = False
                .UserID = CShort(g_UserID)
                .CheckDate = CDate(C1DateEdit1.Value).ToShortDateString
                .CheckTotalAmount = CDec(FormatNumber(ConvertCurrentToDouble(TextBox10.Text), 2))
                .CheckNumber = TextBox1.Text & ""
                .CreateDate = Now()
                .CheckVoid = False
                .MemoCheck = C1Combo2.Text & ""
                .IdCheckingAccount = ComboBox4.SelectedValue
                db.Main_CheckRegister.InsertOnSubmit(row)
            End With
            ' The check must be submitted before its lines are written, because row.Id is read
            ' right after SubmitChanges and used as each line's PostID.
            db.SubmitChanges()
            lngID = row.Id
            '****************************************************************
            'save record into the PR_TaxInformation table
            '****************************************************************
            If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 2 Then
                'Save Tax Information
                lngSFLTaxID = RetrieveStateFamilyLeaveTaxID()
                If TextBox2.Text.Length > 0 Then
                    If Val(TextBox2.Text) > 0 Then SaveTaxInformation(lngID, 31, TextBox2.Text, blnFlag, True)
                End If

                If TextBox3.Text.Length > 0 Then
                    If Val(TextBox3.Text) > 0 Then SaveTaxInformation(lngID, 32, TextBox3.Text, blnFlag, True)
                End If
                If TextBox4.Text.Length > 0 Then
                    If Val(TextBox4.Text) > 0 Then SaveTaxInformation(lngID, 33, TextBox4.Text, blnFlag, True)
                End If
                If TextBox8.Text.Length > 0 Then
                    If Val(TextBox8.Text) > 0 Then SaveTaxInformation(lngID, 34, TextBox8.Text, blnFlag, True)
                End If
                If TextBox9.Text.Length > 0 Then
                    If Val(TextBox9.Text) > 0 Then SaveTaxInformation(lngID, lngSFLTaxID, TextBox9.Text, blnFlag, True)
                End If
            Else
                ' For non-combined types a single line is written with the selected tax type value
                ' as its description id.
                SaveTaxInformation(lngID, ComboBox1.SelectedValue, TextBox2.Text, blnFlag, False)
            End If
            '-----------------------------------------------------------------New Add BEGIN
            If IsNumeric(TextBox1.Text) Then
                Dim qAccountTable = From p In db.Main_CheckingAccounts Where p.Id.Equals(ComboBox4.SelectedValue)

                AccountRow = qAccountTable.First

                If Not AccountRow Is Nothing Then
                    If Val(TextBox1.Text) > AccountRow.LastCheckNumber Then
                        AccountRow.LastCheckNumber = Val(TextBox1.Text)
                        db.SubmitChanges()
                    End If
                End If
            End If
            '-----------------------------------------------------------------New Add END
            Return True

        Catch ex As Exception
            MsgBox("Error in saving deposit/pay pay: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            Return False

        Finally
            ' When no tax line was saved, the check inserted above is deleted again, so a failure
            ' before the first line does not leave a check without lines.
            If blnFlag = False Then
                DeleteTaxCheck(lngID)
            End If

        End Try
    End Function

    ''' <summary>
    ''' Inserts one tax line in its own data context. blnFlag is ByRef and is only ever set to True
    ''' here, so one successful line keeps the check alive. Errors are shown and then passed on to
    ''' the caller.
    ''' </summary>
    Private Sub SaveTaxInformation(ByVal id As String, ByVal IdDescription As Integer, ByVal strAmount As String, ByRef blnFlag As Boolean, Optional ByVal blnFlagCombTax As Boolean = False)
        '**********************************************************************************************************************
        'Purpose:   This function saves the Tax Information for the check.  It opens a separate table (PR_TaxInformation)
        '           and saves it
        'Inputs:    id, order, strAmount, Flag, blnFlagCombTax
        'Outputs:   None
        '**********************************************************************************************************************
        Try
            Dim db As MyDatabaseContext
            Dim row As PR_TaxInformation

            ' Because each line uses a fresh context and commits at once, lines saved before a
            ' later one throws stay in the database.
            db = New MyDatabaseContext(g_strConnectionString)
            row = New PR_TaxInformation
            row.PostID = CLng(id)
            With row
                .TaxAmount = CDec(strAmount)
                ' Quarter and year are parsed from the combo texts with CShort, so non-numeric
                ' text throws and the error is handled by the Catch below.
                .Quarter = CShort(ComboBox3.Text)
                .Year = CShort(ComboBox2.Text)
                .CombinedStateElectronicDeposit = blnFlagCombTax
                .IdDescription = IdDescription
                ' When the payee combo has no selected value, the remembered m_PayeeID is stored
                ' instead, which is 0 for a new deposit.
                If IsNothing(C1Combo1.SelectedValue) Then
                    .IdPayee = m_PayeeID
                Else
                    .IdPayee = CType(C1Combo1.SelectedValue, Long?)
                End If
                If ComboBox5.Text.Length > 0 Then
                    .State = ComboBox5.Text
                End If
            End With
            db.PR_TaxInformation.InsertOnSubmit(row)
            db.SubmitChanges()
            blnFlag = True

        Catch ex As Exception
            MsgBox("Error in saving tax information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ' Rethrowing hands the error to the caller's Catch after the message; any earlier True
            ' value in blnFlag is kept.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' A single tax line not marked CombinedStateElectronicDeposit maps back to its own description
    ''' and fills TextBox2. Any other set of lines means a combined type: index 1 when the first
    ''' line is marked CombinedStateElectronicDeposit,
    ''' otherwise index 2. Amounts are routed by IdDescription, and any id other than 31 to 34 goes
    ''' to TextBox9. Year, quarter, state and payee come from the first line only.
    ''' </summary>
    Private Sub RetrieveTaxDepositInfomation()
        '*****************************************************************************************
        'Purpose: This method retrieves the tax information
        'Outputs: None
        'Error:   None
        '*******************************************************************************************

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try

            Dim intCount As Integer = 0
            Dim curTotal As Decimal = 0
            Dim intFound As Integer = 0

            ' Reset so that a payee from an earlier load does not carry over when the stored lines
            ' have no payee.
            m_PayeeID = 0

            'declare new database object
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim q = From a In db.Main_CheckRegister Where a.Id.Equals(m_taxdepositID) Select a
            Dim parent = q.First

            '1. popluate the tax information screen
            If Not parent Is Nothing Then
                With parent
                    ' Setting the date raises ValueChanged, but in edit mode the setup array was
                    ' never loaded, so that handler changes nothing here.
                    ComboBox4.SelectedValue = .IdCheckingAccount
                    TextBox1.Text = .CheckNumber
                    C1DateEdit1.Value = .CheckDate
                End With

                '2. popluate the leave type screen
                Dim tdc = From b In db.PR_TaxInformation Where b.PostID.Equals(m_taxdepositID)
                ' The list is held as Object, so every member access below is late-bound and
                ' resolved at run time.
                Dim lstOfChild As Object = tdc.ToList
                For i As Object = 0 To lstOfChild.Count - 1
                    If i = 0 Then
                        If lstOfChild.Count = 1 AndAlso Not lstOfChild(i).CombinedStateElectronicDeposit Then
                            ' The tax type is set before any amount is written, because
                            ' SelectedIndexChanged clears TextBox3, 4, 8 and 9 for non-combined
                            ' types and would otherwise wipe loaded values.
                            ComboBox1.SelectedValue = lstOfChild(i).IdDescription
                        Else
                            If lstOfChild(i).CombinedStateElectronicDeposit Then
                                ComboBox1.SelectedIndex = 1
                            Else
                                ComboBox1.SelectedIndex = 2
                            End If
                        End If
                        ComboBox2.Text = lstOfChild(i).Year
                        ComboBox3.Text = lstOfChild(i).Quarter
                        If Not lstOfChild(i).State Is Nothing Then ComboBox5.Text = lstOfChild(i).State
                        If Not lstOfChild(i).IdPayee Is Nothing Then
                            C1Combo1.SelectedText = lstOfChild(i).PR_TaxDepositPayeeInformation.PayeeName & ""
                            m_PayeeID = lstOfChild(i).IdPayee
                            TextBox5.Text = lstOfChild(i).PR_TaxDepositPayeeInformation.AddressLine1 & ""
                            TextBox6.Text = lstOfChild(i).PR_TaxDepositPayeeInformation.AddressLine2 & ""
                            TextBox7.Text = lstOfChild(i).PR_TaxDepositPayeeInformation.AddressLine3 & ""
                        End If
                    End If
                    If lstOfChild.Count = 1 AndAlso Not lstOfChild(i).CombinedStateElectronicDeposit Then
                        TextBox2.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                    Else
                        Select Case lstOfChild(i).IdDescription
                            Case 31
                                TextBox2.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                            Case 32
                                TextBox3.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                            Case 33
                                TextBox4.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                            Case 34
                                TextBox8.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                            Case Else
                                TextBox9.Text = FormatNumber(lstOfChild(i).TaxAmount, 2)
                        End Select
                    End If
                    ' The total is summed over every line, including those routed to TextBox9, so
                    ' it matches the stored amounts even when two lines share a box.
                    curTotal = curTotal + lstOfChild(i).TaxAmount

                Next i

                TextBox10.Text = FormatCurrency(curTotal, 2)
                C1Combo2.Text = parent.MemoCheck & ""
                ' A check already posted to GL is shown with OK disabled, so it cannot be saved
                ' again from this form.
                If parent.GLPosted Then ActOK.Enabled = False

                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            Call AMEMessageBoxShow(0, ex.Message.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' List filling must come before the selections below, and the deposit id must already be set
    ''' by the caller, because it decides between loading setup values and loading an existing
    ''' deposit.
    ''' </summary>
    Private Sub PR_AddNewTaxDeposit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '**************************************************************************************
        'Purpose: This method will fill the combolists' items
        '**************************************************************************************

        Me.VisualStyle = g_ProgramVisualStyle

        'Fill payee list
        Call GetTaxDepositPayeeInformationList(C1Combo1)

        'Fill memo list
        Call GetTaxDepositMemoInformation(C1Combo2)

        ' The current year is preselected only when the configured maximum is above it; otherwise
        ' the first list entry is used.
        GetYearList(ComboBox2)
        If g_YearNumericBoxMaximum > Today.Year Then
            ComboBox2.Text = Today.Year
        Else
            ComboBox2.SelectedIndex = 0
        End If

        GetQuarterList(ComboBox3)
        ' The quarter for today's date, minus one, is used as a zero-based index into the quarter
        ' list.
        ComboBox3.SelectedIndex = GetQuarterByDate(Today) - 1
        GetCustomerStatesList(ComboBox5)

        'Fill checkbook list
        Call GetCheckingAccountList(ComboBox4)
        If ComboBox4.Items.Count = 0 Then
            MessageBox.Show("There are no checking accounts available. Setup an account before attempting to create a check.")
            Me.Close()
        Else
            'Set the inital active/selected checkbook to the last used one
            ComboBox4.SelectedIndex = g_intDefaultCheckingAccount_Setup
        End If

        'Fill tax type list
        GetTaxDepositDescriptionsList(ComboBox1)
        If ComboBox1.Items.Count = 0 Then
            MessageBox.Show("There is no tax type available. Setup a tax type before attempting to create a tax deposit.")
            Me.Close()
        Else
            ' For an existing deposit this number is replaced by the stored check number when the
            ' deposit is loaded below.
            TextBox1.Text = GetNextCheckNumber(ComboBox4.SelectedValue)
        End If


        'set the sate combobox
        If IsNothing(m_taxdepositID) OrElse m_taxdepositID.Length = 0 Then

            ' A new deposit starts on index 3 when the tax type list holds at least four items.
            ' Setup values apply only once the date matches.
            If ComboBox1.Items.Count > 3 Then ComboBox1.SelectedIndex = 3

            ' Setup values are only read here; they are applied later, when the chosen deposit
            ' date equals the setup date.
            GetRegisterDepositInformation(arrDepositInformation)

        Else
            RetrieveTaxDepositInfomation()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter on an empty payee box sends the same Shift+Ctrl+Down keystroke that this form
    ''' sends after other fields are completed.
    ''' </summary>
    Private Sub C1Combo1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles C1Combo1.KeyDown
        '**********************************************************************************
        'Purpose:  REMOVE THE UPDATE BLOCK so it will not pluck the first item and set the
        '           text to it
        'Input:    None
        'Returns:  None
        '************************************************************************************
        Select Case e.KeyCode
            Case Keys.Enter
                If Me.C1Combo1.Text.Length = 0 Then
                    SendKeys.Send("(+^{DOWN})")
                End If
        End Select
    End Sub

    Private Sub C1Combo1_NotInList(ByVal sender As Object, ByVal e As C1.Win.C1List.NotInListEventArgs) Handles C1Combo1.NotInList
        '************************************************************************************
        'Purpose:    It enable user to add new payee name in the Payer list
        '************************************************************************************

    End Sub

    Private Sub C1Combo1_Close(ByVal sender As Object, ByVal e As EventArgs) Handles C1Combo1.Close
        '************************************************************************************
        'Purpose:   It automatically moves to next field after user selects the value
        '************************************************************************************
        SendKeys.Send("(+^{DOWN})")
    End Sub

    ''' <summary>
    ''' The address boxes are cleared first, so a name with no selected value leaves them empty
    ''' instead of showing the previous payee.
    ''' </summary>
    Private Sub C1Combo1_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C1Combo1.SelectedValueChanged
        '************************************************************************************
        'Purpose:    Update customer information after changing the value
        '************************************************************************************
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""

        If Me.C1Combo1.Text.Length = 0 Then Exit Sub

        If Not IsNothing(Me.C1Combo1.SelectedValue) Then CustomerRetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Looks up the selected payee by Id with tracking off, since the row is only read; any error
    ''' is swallowed and leaves the address boxes empty.
    ''' </summary>
    Private Sub CustomerRetrieveInfomation()
        'PURPOSE: This routine displays latest information in the TextBox controls

        Try

            Dim strCustomerName As String = C1Combo1.SelectedValue.ToString()

            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' The selected value is converted to a string and then to Double for the comparison,
            ' so a non-numeric value throws and is swallowed.
            Dim customer = (From cus In db.PR_TaxDepositPayeeInformation Where cus.Id = CDbl(strCustomerName)).First


            If Not IsNothing(customer) Then
                ' display the first customer's information
                With customer
                    TextBox5.Text = .AddressLine1 & ""
                    TextBox6.Text = .AddressLine2 & ""
                    TextBox7.Text = .AddressLine3 & ""
                End With
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds every non-empty amount box after rounding it to two decimals; for example "12.5" and
    ''' "3" give 15.50, which is shown as currency in TextBox10.
    ''' </summary>
    Private Sub RecalculateTotal()
        '************************************************************************************
        'Purpose:    Calculate total
        '************************************************************************************
        Dim curTotal As Decimal = 0

        If TextBox2.Text.Length > 0 Then curTotal = curTotal + FormatNumber(TextBox2.Text, 2)
        If TextBox3.Text.Length > 0 Then curTotal = curTotal + FormatNumber(TextBox3.Text, 2)
        If TextBox4.Text.Length > 0 Then curTotal = curTotal + FormatNumber(TextBox4.Text, 2)
        If TextBox8.Text.Length > 0 Then curTotal = curTotal + FormatNumber(TextBox8.Text, 2)
        If TextBox9.Text.Length > 0 Then curTotal = curTotal + FormatNumber(TextBox9.Text, 2)

        TextBox10.Text = FormatCurrency(curTotal, 2)
    End Sub

    ''' <summary>
    ''' Combined types at index 1 and 2 enable the four extra amount boxes; other types disable and
    ''' clear them, so the total and the save rely only on TextBox2.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        '************************************************************************************
        'Purpose:    UPDATED LABELS WHEN USER SELECTS A NEW TAX TYPE
        '************************************************************************************
        If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 2 Then
            Label8.Text = "Tax - Paid Amount:"
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            ' The labels use the same state rule as the ComboBox5 handler, so they stay consistent
            ' whichever control changes first.
            If IsSameState(ComboBox5.Text, "Virginia") Then
                Label9.Text = "License&Reg Tax - Withheld:"
                Label11.Text = "Bank Franchise Fee - Withheld:"
            Else
                Label9.Text = "Tax - Withheld:"
                Label11.Text = "Stamps - Withheld:"
            End If
        Else
            Label8.Text = "Tax - Paid Amount:"
            TextBox3.Enabled = False
            TextBox3.Text = ""
            TextBox4.Enabled = False
            TextBox4.Text = ""
            TextBox8.Enabled = False
            TextBox8.Text = ""
            TextBox9.Enabled = False
            TextBox9.Text = ""
        End If
        'REPOPULATE THE TEXTBOX VALUES WITH VALUES TRIED TO HOOK TO ONE IF STATEMENT, BUT IT DID CAUSE ERRORS 
        If m_DatePass Then UpdateScreenFromRegister()
        ' The total is recomputed after any refill from setup values, so it reflects the amounts
        ' actually on screen.
        RecalculateTotal()
    End Sub

    ''' <summary>
    ''' Normalizes an amount box when focus leaves it: "12.5" becomes "12.50" and non-numeric text
    ''' such as "abc" becomes "0.00", which keeps FormatNumber in RecalculateTotal from failing.
    ''' </summary>
    Private Sub TextBoxAmount_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox8.Validated, TextBox4.Validated, TextBox3.Validated, TextBox2.Validated, TextBox9.Validated
        '************************************************************************************
        'Purpose:    Calculate total while reducing the amount
        '************************************************************************************
        If IsNumeric(sender.Text) Then
            sender.Text = FormatNumber(sender.Text, 2)
        Else
            sender.Text = "0.00"
        End If
        RecalculateTotal()

    End Sub

    ''' <summary>
    ''' Enter moves on only when the box holds text, so an empty amount keeps focus.
    ''' </summary>
    Private Sub TextBoxAmount_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown, TextBox3.KeyDown, TextBox4.KeyDown, TextBox8.KeyDown, TextBox9.KeyDown
        '************************************************************************************
        'Purpose:    the control will move from one text to another while typing amount
        '************************************************************************************
        Select Case e.KeyCode
            Case Keys.Enter
                If sender.Text.Length <> 0 Then SendKeys.Send("(+^{DOWN})")
        End Select
    End Sub

    ''' <summary>
    ''' Reads the setup file for the current company; when it is absent the array keeps Nothing
    ''' entries and the date handler never matches.
    ''' </summary>
    Private Sub GetRegisterDepositInformation(ByRef arrDepositInformation As String())
        '************************************************************************************
        'Purpose:    Get related setup information for deposit from Register_Deposit_Setup.XML
        '************************************************************************************

        If File.Exists(g_strDatabasePath & g_strMyCompanyID & "\Register_Deposit_Setup.XML") Then

            Dim registerDeposits As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\Register_Deposit_Setup.XML")

            Dim registerDepositsQuery = From setup In registerDeposits.Descendants("SetupInfo") Select setup

            For Each aDepositSetup In registerDepositsQuery
                ' Each value is read through the query as a whole, so the first matching child
                ' element among all SetupInfo elements supplies it, and a missing element gives
                ' Nothing.
                arrDepositInformation(0) = registerDepositsQuery.Elements("Date").Value
                arrDepositInformation(1) = registerDepositsQuery.Elements("TaxPaidAmount").Value
                arrDepositInformation(2) = registerDepositsQuery.Elements("StateofEmployer").Value
                arrDepositInformation(3) = registerDepositsQuery.Elements("TaxWitheldAmount").Value
                arrDepositInformation(4) = registerDepositsQuery.Elements("DisbilityFLITaxAmount").Value
                arrDepositInformation(5) = registerDepositsQuery.Elements("IncomeTaxWithheld").Value
                arrDepositInformation(6) = registerDepositsQuery.Elements("CorporateIncomeTax").Value
                arrDepositInformation(7) = registerDepositsQuery.Elements("TaxWithheldAmount1").Value
                arrDepositInformation(8) = registerDepositsQuery.Elements("VoluntaryTaxWithheldAmount").Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Character 13 is Enter: a valid date moves focus on, while invalid text is cleared so the
    ''' field is left empty rather than wrong.
    ''' </summary>
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles C1DateEdit1.KeyPress
        '************************************************************************************
        'Purpose:    Validate the date is newly added
        '************************************************************************************
        'DETECT THE ENTER KEY IS PRESSED
        If Asc(e.KeyChar) = 13 Then

            If IsDate(Me.C1DateEdit1.Text) Then
                SendKeys.Send("(+^{DOWN})")
            ElseIf Not IsDate(Me.C1DateEdit1.Text) Then
                C1DateEdit1.Clear()
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Compares the chosen date with the setup date in slot 0; for example, if both are the same
    ''' day the setup amounts fill the boxes and m_DatePass turns True, while any other date sets it
    ''' False and leaves the boxes unchanged.
    ''' </summary>
    Private Sub C1DateEdit1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C1DateEdit1.ValueChanged
        '************************************************************************************
        'Purpose:    Update screen from register information
        '************************************************************************************
        'UPDATE THE SCREEN BECAUSE USER SELECTED ANOTHER DATE
        If Not IsNothing(arrDepositInformation(0)) AndAlso C1DateEdit1.Text.Length > 0 Then
            If IsDate(arrDepositInformation(0)) Then
                If arrDepositInformation(0).Length > 0 AndAlso CDate(C1DateEdit1.Text) = CDate(arrDepositInformation(0)) Then
                    m_DatePass = True
                    UpdateScreenFromRegister()
                    RecalculateTotal()
                Else
                    m_DatePass = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies setup slots into the boxes by tax type index: 1 and 2 take the state and slots 3 to
    ''' 6, 3 and 4 take slot 1, 12 takes the state and slot 7, 13 takes slot 4, 14 takes slot 3 and
    ''' 15 takes slot 5; any other index changes nothing.
    ''' </summary>
    Private Sub UpdateScreenFromRegister()

        Select Case ComboBox1.SelectedIndex
            Case 1, 2
                ComboBox5.Text = arrDepositInformation(2)
                TextBox2.Text = arrDepositInformation(3)
                TextBox3.Text = arrDepositInformation(4)
                TextBox4.Text = arrDepositInformation(5)
                TextBox8.Text = arrDepositInformation(6)
            Case 3, 4
                TextBox2.Text = arrDepositInformation(1)
            Case 12
                ComboBox5.Text = arrDepositInformation(2)
                TextBox2.Text = arrDepositInformation(7)
            Case 13
                TextBox2.Text = arrDepositInformation(4)
            Case 14
                TextBox2.Text = arrDepositInformation(3)
            Case 15
                TextBox2.Text = arrDepositInformation(5)
        End Select

    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles C1DateEdit1.Leave
        '************************************************************************************
        'Purpose: VALIDATION IS DONE AT THE FORM LEVEL BECUASE THIS WAY IS MORE SECURE AND BY
        '         CHECKING THE FLAG IT WILL ALLOW THIS FORM TO WORK PROPERLY WITHOUT ANY FIELD GETTING FOCUS
        '************************************************************************************

        If NewValidationPayrollDate(C1DateEdit1) Then

        End If

    End Sub

    ''' <summary>
    ''' Relabels the two extra amount boxes whenever the state changes, showing one pair of labels
    ''' for Virginia and the default pair for every other state.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        '*********************************************************************************************************************
        'Purpose: THIS OPTIMIZATION CHANGE WAS NEEDED BECUASE THAT REGISTER USES DIFFERENT SOURCE FIELDS FOR INCOME TAX WITHHELD
        'AND REGISTER USES CORPORATE INCOME TAX WITHHELD BECUASE THESE FIELDS ARE DIFFERENT AND CANNOT BE SHARED BETWEEN THESE SCREENS !
        '*********************************************************************************************************************
        If IsSameState(ComboBox5.Text, "Virginia") Then
            Label9.Text = "License&Reg Tax - Withheld:"
            Label11.Text = "Bank Franchise Fee - Withheld:"
        Else
            Label9.Text = "Tax - Withheld:"
            Label11.Text = "Stamps - Withheld:"
        End If

    End Sub


    ''' <summary>
    ''' Changing the account replaces the check number with that account's next number, overwriting
    ''' anything typed before.
    ''' </summary>
    Private Sub ComboBox4_DropDownClosed(sender As Object, e As EventArgs) Handles ComboBox4.DropDownClosed
        '*********************************************************************************************************************
        'Purpose: update next check number in textbox when user change account #
        '*********************************************************************************************************************

        TextBox1.Text = GetNextCheckNumber(ComboBox4.SelectedValue)
    End Sub

End Class
