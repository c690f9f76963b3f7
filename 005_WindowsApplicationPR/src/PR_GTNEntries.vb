' Payroll check entry form that the load handler prepares, stopping if no checking account exists.
' Loading fills the lookup combo boxes and sets up the pay, pre-tax, deduction, information and
' employee grids. It picks the default checking account and shows that account's next check
' number. Row 0 of C1FlexGrid6 keeps columns 1 and 2 in step, and a change in column 1 loads that
' employee's details. NewCheck and the employee-change handler both reset C1FlexGrid5 and put "Y"
' in TextBox2.
Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid7 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents cmbSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Disabled unless the load handler finds "Y" at position 11 of g_strCustomerModules, which
    ''' also enables RadioButton4.
    ''' </summary>
    Friend WithEvents ActSelect As C1.Win.C1Input.C1Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the content of the four entry grids and trims each to row 0, so rows from the
    ''' previous check are dropped. TextBox2 gets the same "Y" reset the employee-change handler
    ''' applies.
    ''' </summary>
    Private Sub NewCheck()
        C1FlexGrid2.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid3.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid4.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid5.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)

        C1FlexGrid2.Rows.Count = 1
        C1FlexGrid3.Rows.Count = 1
        C1FlexGrid4.Rows.Count = 1
        C1FlexGrid5.Rows.Count = 1
        TextBox2.Text = "Y"
    End Sub

    Private Sub PR_Entries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = Utility.g_ProgramVisualStyle
        GetCheckingAccountList(ComboBox2)
        ' Mid is 1-based, so this reads the 11th character of the module string.
        If Mid(g_strCustomerModules, 11, 1) = "Y" Then
            Me.RadioButton4.Enabled = True
            Me.ActSelect.Enabled = True
        End If

        ' With no checking account there is no check number to assign, so the form closes before
        ' any grid or list is built.
        If ComboBox2.Items.Count = 0 Then
            MessageBox.Show("Enter at least one checking account before using PyaroolCheck Entry")
            Me.Close()
            Exit Sub
        End If
        ' The stored default index must be within the list just loaded, or setting SelectedIndex
        ' throws.
        ComboBox2.SelectedIndex = g_intDefaultCheckingAccount_Setup
        ' The check number depends on the selected account, so it is read only after the account
        ' is chosen.
        TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
        blnFlagShowAccountInfo = True

        '=====================================================================================================
        GetCustomerStatesList(ComboBox9)
        GetCustomerStatesList(ComboBox6)
        GetCustomerStatesList(ComboBox7)

        GetListEmploeeType(ComboBox1, False)

        GetListPayWeeks(ComboBox4)
        GetListPayPeriod(ComboBox5)

        GetListEmploeeMaritalStatus(ComboBox3)
        GetListEmploeeMaritalStatus(ComboBox16)

        CheckPayTypeTableSetup(PR_TypeEntries._GTN, C1FlexGrid4)
        CheckPreTaxTableSetup(C1FlexGrid2)
        CheckMiscDeductionTableSetup(C1FlexGrid3, True)
        CheckInformationTableSetup(C1FlexGrid5)
        GetEmployeeInformation(C1FlexGrid6)

        ' All three date pickers start on today's date.
        C1DateEdit1.Value = Date.Today
        C1DateEdit2.Value = Date.Today
        C1DateEdit3.Value = Date.Today

        GetListSortOrder(cmbSortOrder)
        ' Selecting index 0 assumes GetListSortOrder added at least one entry.
        cmbSortOrder.SelectedIndex = 0
    End Sub

    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        ' While blnFlagSaveCheckInfo is True, edits to the employee grid are ignored.
        If blnFlagSaveCheckInfo = False Then
            ' Only column 1 is treated as the employee key that loads details. A change in any
            ' other column copies column 2 back into column 1. This keeps both cells holding the
            ' same value.
            If e.Col = 1 Then
                blnFlagShowEmployeeInfo = True

                RetrieveEmployeeInfomation(Me.C1FlexGrid6.Item(0, 1), False)
                Me.C1FlexGrid6.Item(0, 2) = Me.C1FlexGrid6.Item(0, 1)
            Else
                Me.C1FlexGrid6.Item(0, 1) = Me.C1FlexGrid6.Item(0, 2)
            End If

            ' Switching employee discards C1FlexGrid5 rows past row 0 and sets TextBox2 back to
            ' "Y", as NewCheck does.
            C1FlexGrid5.Rows.Count = 1
            C1FlexGrid5.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
            TextBox2.Text = "Y"
        End If
    End Sub

End Class
