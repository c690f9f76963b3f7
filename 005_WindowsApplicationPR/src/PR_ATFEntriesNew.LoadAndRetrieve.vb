' Drives a payroll check entry form. On load it fills the account, method, pay-week, pay-period
' and state lists and prepares the pay-type and deduction grids. It then either starts a new check
' with today's dates and the next check number or, when g_EntriesID holds an ID, loads that saved
' check. Choosing a state in ComboBox9 rebuilds the standard deduction grid. blnFlagDeductionInfo
' is shared by the state handler and the retrieve methods so that a check's deductions are read
' from the database once.
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

Partial Friend Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Order matters here. The account list must be filled and selected before GetNextCheckNumber
    ''' reads ComboBox2.SelectedValue, and the lists and grids must be set up before a saved check's
    ''' values are written into them.
    ''' </summary>
    Private Sub PR_ATFEntriesNew_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Cập nhật số Checking Account vào ComboBox2
        GetCheckingAccountList(ComboBox2)
        ' With no checking account no check can be numbered, so the form shows the error and
        ' closes before anything else loads.
        If ComboBox2.Items.Count = 0 Then
            MessageBox.Show(bvq_Language.SystemErrorMessage("00132"))
            Me.Close()
            Exit Sub
        End If

        ' default Checking Account từ Setup module
        ComboBox2.SelectedIndex = g_intDefaultCheckingAccount_Setup


        ' Hiển thị thông tin checking account
        blnFlagShowAccountInfo = True

        'Update information for Combobox1 ATFEntries
        GetListATFEntryMethod(ComboBox1)
        ' Index 0 requires GetListATFEntryMethod to have added at least one item; setting
        ' SelectedIndex on an empty ComboBox throws.
        ComboBox1.SelectedIndex = 0

        'Update information for Combobox4 ATFEntries
        GetListPayWeeks(ComboBox4)
        ComboBox4.SelectedIndex = 0

        'Update information for Combobox8 ATFEntries
        GetListPayPeriod(ComboBox8)

        'Update list State (Locality code)
        GetCustomerStatesList(ComboBox9)
        GetCustomerStatesList(ComboBox6)
        GetCustomerStatesList(ComboBox7)

        Call CheckPayTypeTableSetup(PR_TypeEntries.None, C1FlexGrid1)
        Call CheckPreTaxTableSetup(C1FlexGrid3)
        Call CheckMiscDeductionTableSetup(C1FlexGrid4, False)
        Call CheckStdDeductionTableSetup(C1FlexGrid2)

        GetEmployeeInformation(C1FlexGrid6)
        NewCheck()

        ' An empty g_EntriesID means a new check; otherwise it holds the ID of the saved check
        ' being edited.
        If g_EntriesID.Length = 0 Then

            TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)

            m_LastCheckNumber = TextBox1.Text
            C1DateEdit1.Value = Date.Today
            C1DateEdit2.Value = Date.Today
            C1DateEdit3.Value = Date.Today
        Else
            ' When editing, the employee grid and entry method are locked so the loaded check
            ' stays with its employee and method.
            C1FlexGrid6.Enabled = False
            Me.ComboBox1.Enabled = False
            RetrieveCheckInfomation(g_EntriesID)
            RetrieveEmployeeInfomation()
            RecalculateTotalInfo()
        End If

        blnFlagCheckInfo = True


    End Sub

    ''' <summary>
    ''' For a saved check the stored deductions are read only on the first state change. After that
    ''' blnFlagDeductionInfo stays True, so later changes just rebuild the grid. A new check never
    ''' reads the database here.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        If g_EntriesID.Length > 0 Then
            UpdateDeductionTable()
            If blnFlagDeductionInfo = False Then
                blnFlagDeductionInfo = True
                RetrieveDeductionInfomation(g_EntriesID)
            End If
        Else
            UpdateDeductionTable()
        End If
    End Sub

    ''' <summary>
    ''' Resets C1FlexGrid2 to its header row. For a new check only, it adds one row per deduction
    ''' that applies to the chosen state, with a description ID in column 0 and a zero amount in
    ''' column 1. Rows are added in sequence, so each row index written equals the row count minus
    ''' one.
    ''' </summary>
    Private Sub UpdateDeductionTable()
        Dim strLocalityCode As String = String.Empty
        Dim lngIDDescription As Long
        Dim intStateID As Integer
        ' Set up deduction table based on Deduction Control information 
        C1FlexGrid2.Clear(ClearFlags.Content)
        ' A count of 1 keeps only the fixed header row; for a saved check nothing more is added in
        ' this method.
        C1FlexGrid2.Rows.Count = 1


        'Set up deduction table based on Each State Requirement
        If g_EntriesID.Length = 0 Then

            'FIT
            C1FlexGrid2.Rows.Add()
            ' IDs 15, 16 and 17 are written for the federal income tax, social security and
            ' Medicare rows that every new check gets.
            C1FlexGrid2(1, 0) = 15
            C1FlexGrid2(1, 1) = 0
            'SS
            C1FlexGrid2.Rows.Add()
            C1FlexGrid2(2, 0) = 16
            C1FlexGrid2(2, 1) = 0
            'MC
            C1FlexGrid2.Rows.Add()
            C1FlexGrid2(3, 0) = 17
            C1FlexGrid2(3, 1) = 0

            ' ComboBox9 holds names in the current language, so each case compares against a
            ' localized string looked up by key.
            Select Case ComboBox9.Text
                Case bvq_Language.LanguageSearch(strLanguage, "3")
                    'State tax
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(4, 0) = 22
                    C1FlexGrid2(4, 1) = 0
                    ' Local tax
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(5, 0) = 23
                    C1FlexGrid2(5, 1) = 0

                    ' Locality grids are set up once the local-tax row exists. The employee's
                    ' stored codes, when present, overwrite the first cell of each locality grid.
                    SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)
                    If Not m_EmployeeLocalCode Is Nothing Then C1FlexGrid7.Item(0, 0) = m_EmployeeLocalCode
                    If Not m_EmployeeLocalOtherCode Is Nothing Then C1FlexGrid8.Item(0, 0) = m_EmployeeLocalOtherCode

                Case bvq_Language.LanguageSearch(strLanguage, "4")
                    'SUI
                    lngIDDescription = 0
                    ' Không còn tracking EDD, dùng SUI
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(4, 0) = 20
                    C1FlexGrid2(4, 1) = 0

                    ' These three IDs are looked up from description text instead of being fixed
                    ' numbers.
                    lngIDDescription = RetrieveNJ_DescriptionID(bvq_Language.LanguageSearch(strLanguage, "6"))
                    ' State Worker Compensation
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(5, 0) = lngIDDescription
                    C1FlexGrid2(5, 1) = 0

                    lngIDDescription = RetrieveNJ_DescriptionID(bvq_Language.LanguageSearch(strLanguage, "7"))
                    ' Family Leave insurance (employee portion only)
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(6, 0) = lngIDDescription
                    C1FlexGrid2(6, 1) = 0

                    lngIDDescription = RetrieveNJ_DescriptionID(bvq_Language.LanguageSearch(strLanguage, "8"))
                    'PFL
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(7, 0) = lngIDDescription
                    C1FlexGrid2(7, 1) = 0
                Case Else
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(4, 0) = 20
                    C1FlexGrid2(4, 1) = 0
                    C1FlexGrid2.Rows.Add()
                    C1FlexGrid2(5, 0) = 21
                    C1FlexGrid2(5, 1) = 0

                    ' Example: a listed state matching key "32" gets eight data rows. Rows 1–3 are
                    ' federal, rows 4–5 hold IDs 20 and 21, row 6 is the transit tax ID, and rows
                    ' 7–8 are state and local tax. Any other listed state gets seven rows; an
                    ' unlisted one stops at five.
                    If listStateWithLocalTax.Exists(ComboBox9.Text) Then
                        If ComboBox9.Text = bvq_Language.LanguageSearch(strLanguage, "32") Then
                            intStateID = RetrieveStatewideTransitTaxID()
                            C1FlexGrid2.Rows.Add()
                            C1FlexGrid2(6, 0) = intStateID
                            C1FlexGrid2(6, 1) = 0
                            C1FlexGrid2.Rows.Add()
                            C1FlexGrid2(7, 0) = 22
                            C1FlexGrid2(7, 1) = 0
                            ' Local tax
                            C1FlexGrid2.Rows.Add()
                            C1FlexGrid2(8, 0) = 23
                            C1FlexGrid2(8, 1) = 0
                        Else
                            C1FlexGrid2.Rows.Add()
                            C1FlexGrid2(6, 0) = 22
                            C1FlexGrid2(6, 1) = 0
                            ' Local tax
                            C1FlexGrid2.Rows.Add()
                            C1FlexGrid2(7, 0) = 23
                            C1FlexGrid2(7, 1) = 0
                        End If


                        SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)
                        If Not m_EmployeeLocalCode Is Nothing Then C1FlexGrid7.Item(0, 0) = m_EmployeeLocalCode
                        If Not m_EmployeeLocalOtherCode Is Nothing Then C1FlexGrid8.Item(0, 0) = m_EmployeeLocalOtherCode
                    End If
            End Select
        End If

        ' Turning off AllowAddNew keeps users from adding deduction rows by hand; totals are
        ' recomputed after the rebuild.
        C1FlexGrid2.AllowAddNew = False
        RecalculateTotalInfo()
    End Sub


    ''' <summary>
    ''' Only the right button opens the menu; its first item adds a pay-type row and its second
    ''' deletes the current one.
    ''' </summary>
    Private Sub C1FlexGrid1_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Show Right Click Menu
            Dim m_menu As New ContextMenuStrip
            m_menu.Items.Add(bvq_Language.LanguageSearch(strLanguage, "1973")) ' Add Pay Type
            m_menu.Items.Add(bvq_Language.LanguageSearch(strLanguage, "1974")) 'Delete

            ' Disposing through BeginInvoke waits until the Closed event has finished, so the menu
            ' is not disposed while still raising events.
            AddHandler m_menu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf m_menu.Dispose))
            m_menu.Show(C1FlexGrid1, New Point(e.X, e.Y))
            ' Show returns at once, so these handlers are attached before the user can pick an
            ' item.
            AddHandler m_menu.Items(0).Click, AddressOf AddPayType_Click
            AddHandler m_menu.Items(1).Click, AddressOf DeletePayType_Click

        End If
    End Sub

    Private Sub DeletePayType_Click()

        ' Row 0 is the header, so a count above 1 means at least one data row exists; the grid's
        ' current row is the one removed.
        If C1FlexGrid1.Rows.Count > 1 Then
            C1FlexGrid1.Rows.Remove(C1FlexGrid1.Row)
        End If

    End Sub

    Private Sub AddPayType_Click()
        C1FlexGrid1.Rows.Add()
    End Sub

    ''' <summary>
    ''' Loads a saved check into the form. The direct-deposit flag is always set. For an existing
    ''' entry it also fills the number, dates, employee and pay types, plus deductions if
    ''' blnFlagDeductionInfo is already True.
    ''' </summary>
    Private Sub RetrieveCheckInfomation(ByVal CheckID As Long)
        ' Cập nhật thông tin cơ bản của Check như Ngày, Số Check, Số tiền
        Dim dtChk_Main As Main_CheckRegister

        Dim db As MyDatabaseContext

        Try
            db = New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            ' First throws when no check has this Id. The Catch then shows the error and blocks
            ' saving.
            dtChk_Main = db.Main_CheckRegister.Where(Function(x) x.Id = CheckID).Select(Function(y) y).First

            If dtChk_Main IsNot Nothing Then

                Me.CheckBox1.Checked = dtChk_Main.PrDirectDeposit
                If g_EntriesID.Length > 0 Then
                    Me.TextBox1.Text = dtChk_Main.CheckNumber & ""
                    Me.C1DateEdit1.Value = dtChk_Main.CheckDate
                    Me.C1DateEdit2.Value = dtChk_Main.PrBeginPeriodDate
                    Me.C1DateEdit3.Value = dtChk_Main.PrEndPeriodDate
                    ' The same employee ID goes into columns 1 and 2 of the employee grid's first
                    ' row.
                    Me.C1FlexGrid6.Item(0, 1) = dtChk_Main.IdEmployee
                    Me.C1FlexGrid6.Item(0, 2) = dtChk_Main.IdEmployee
                    RetrievePayTypeInfomation(g_EntriesID)
                    If blnFlagDeductionInfo Then
                        RetrieveDeductionInfomation(g_EntriesID)
                    End If

                    ' A check already posted to the general ledger cannot be saved again, so the
                    ' OK action is turned off.
                    If dtChk_Main.GLPosted = True Then

                        Me.ActOk.Enabled = False
                    End If
                End If

            End If
        Catch ex As Exception
            ' Any failure, including a missing check, turns off OK so a partly loaded form cannot
            ' be saved.
            Me.ActOk.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the pay types and deductions of the check given by CheckID into the form, leaving
    ''' number, dates and employee untouched.
    ''' </summary>
    Private Sub RetrievePrevCheckInfomation(ByVal CheckID As Long)
        ' Cập nhật thông tin cơ bản của Check như Ngày, Số Check, Số tiền
        Dim dtChk_Main As Main_CheckRegister

        Dim db As MyDatabaseContext

        Try
            db = New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            dtChk_Main = db.Main_CheckRegister.Where(Function(x) x.Id = CheckID).Select(Function(y) y).First

            If dtChk_Main IsNot Nothing Then

                Me.CheckBox1.Checked = dtChk_Main.PrDirectDeposit

                RetrievePayTypeInfomation(CheckID)
                ' Setting the flag here makes the next ComboBox9 change only rebuild the grid
                ' rather than read deductions again.
                blnFlagDeductionInfo = True
                RetrieveDeductionInfomation(CheckID)

            End If
        Catch ex As Exception
            ' Unlike RetrieveCheckInfomation, a failure here leaves OK enabled and only shows the
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Class
