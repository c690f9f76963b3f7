' Drives the state-dependent and split-percentage parts of the employee form through control event
' handlers. Picking a state in ComboBox9 hides and clears the optional inputs, shows only the ones
' that state uses, copies the state into ComboBox10 and ComboBox11, and loads risk-class or
' locality grids. ComboBox10 then shows its own extras for PA and NC. TextBox19 and TextBox22 hold
' a pair of percentages that must add to 100, guarded by CheckBox23 and CheckBox26. The remaining
' handlers rebuild the leave-type grids, keep the right-click menu on C1FlexGrid2, highlight
' focused fields, check the SSN and filter keystrokes.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Partial Friend Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The state handlers below rewrite this check box's caption, and ComboBox10 rewrites
    ''' CheckBox9's, so neither keeps its designer text once a state is picked.
    ''' </summary>
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox

    Private Sub C1FlexGrid2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles C1FlexGrid2.MouseDown
        If e.Button = MouseButtons.Right Then

            ' A new menu is built on each right-click and disposed when it closes. Show does not
            ' block, so the Click handlers attached after it are in place before the user can
            ' choose an item.
            Dim menu = New ContextMenuStrip
            menu.Items.Add("Select All")
            menu.Items.Add("Clear All")
            menu.Show(C1FlexGrid2, New Point(e.X, e.Y))

            Dim selectall = menu.Items(0)
            Dim clearall = menu.Items(1)
            AddHandler selectall.Click, AddressOf tspSelectAll_Click
            AddHandler clearall.Click, AddressOf tspClearAll_Click
            ' BeginInvoke delays Dispose until the Closed event has finished, so the menu is not
            ' destroyed while it is still raising its own event.
            AddHandler menu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf menu.Dispose))
        End If
    End Sub
    Private Sub AddMiscDed_Click()
        C1FlexGrid2.Rows.Add()
    End Sub
    Private Sub DeleteMiscDed_Click()
        ' Row 0 is the grid's fixed header, so a count above 1 means at least one data row exists
        ' to remove.
        If C1FlexGrid2.Rows.Count > 1 Then
            C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
        End If
    End Sub
    Private Sub TextBoxEx_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, MaskedTextBox2.Enter, MaskedTextBox3.Enter, MaskedTextBox1.Enter
        ' The sender is late-bound, so any control in the Handles list gets the highlight. Leave
        ' resets it to plain white, not to whatever color the control had before.
        sender.BackColor = Color.LightYellow
    End Sub
    Private Sub TextBoxEx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave, MaskedTextBox2.Leave, MaskedTextBox3.Leave, MaskedTextBox1.Leave
        sender.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Validated runs after focus has already passed validation and cannot cancel it, so these
    ''' checks only show a message and the bad value stays in the box.
    ''' </summary>
    Private Sub MaskedTextBox1_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBox1.Validated
        If MaskedTextBox1.MaskFull Then
            If g_blnDefaultCheckForDuplicateSSN_Setup Then
                ' The duplicate lookup runs only when the setup flag is on and no employee ID is
                ' loaded. When an ID is present, the SSN is not rechecked.
                If IsNothing(g_strEmployeeID) Then
                    If CheckForDuplicateSSN(MaskedTextBox1.Text) Then
                        MessageBox.Show("Duplicate SSN was detected, Please check your input again")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show("S.S. NO.field must contain all digits!!")
        End If

    End Sub


    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        ' Every optional control is hidden and emptied first, so controls from the previous state
        ' never carry over. Each Case then turns back on only what its state needs.
        Dim SQL_String As String = String.Empty
        Label43.Visible = False
        Label44.Visible = False
        TextBox10.Visible = False
        TextBox16.Visible = False
        ComboBox17.Visible = False
        ' Setting Text on these combo boxes selects a matching item, which can also run
        ' ComboBox10_SelectedIndexChanged below.
        ComboBox10.Text = ComboBox9.Text
        ComboBox11.Text = ComboBox9.Text
        TextBox10.Text = ""
        TextBox16.Text = ""
        ' The data source must be detached first, because Items cannot be changed while a
        ' DataSource is bound.
        ComboBox17.DataSource = Nothing
        ComboBox17.Items.Clear()
        Dim xTest = ComboBox9.Text
        Select Case xTest
            Case "LA"
                Label43.Visible = True
                Label43.Text = "OrleansTPD Location"
                Label44.Visible = True
                Label44.Text = "Other Location"
                TextBox10.Visible = True
                TextBox16.Visible = True
            Case "TN"
                Label43.Visible = True
                Label43.Text = "Optional Specific City"
                TextBox10.Visible = True
            Case "CT"
                Label43.Visible = True
                Label43.Text = "Health Insurance Rate table for CT"
                ComboBox17.Visible = True

                For Each x As Object In listRateTable_CT
                    ComboBox17.Items.Add(x)
                Next
                ' The first rate table becomes the default. The same pattern is repeated for MD
                ' and NJ with their own lists.
                ComboBox17.SelectedIndex = 0
            Case "PA"
                Label43.Visible = True
                Label43.Text = "Optional Specific City"
                TextBox10.Visible = True
            Case "AL"
                Label43.Visible = True
                Label43.Text = "Optional Specific City"
                TextBox10.Visible = True
            Case "MN"
                Label43.Visible = True
                Label43.Text = "Optional Specific City"
                TextBox10.Visible = True
            Case "MD"

                Label43.Visible = True
                Label43.Text = "Health Insurance Rate table for MD"
                ComboBox17.Visible = True

                For Each x As Object In listRateTable_MD
                    ComboBox17.Items.Add(x)
                Next
                ComboBox17.SelectedIndex = 0
            Case "NJ"
                Label43.Visible = True
                Label43.Text = "Health Insurance Rate table for NJ"
                ComboBox17.Visible = True

                For Each x As Object In listRateTable_NJ
                    ComboBox17.Items.Add(x)
                Next
                ComboBox17.SelectedIndex = 0
        End Select

        ' WA relabels option (11) and loads risk classes into C1FlexGrid7. Any other state
        ' relabels it and loads locality grids only when the local-tax list accepts the state
        ' name.
        If ComboBox9.Text = "WA" Then
            CheckBox11.Text = "(11) Hours Worked."
            SetRiskClassInformation(C1FlexGrid7)
        Else
            CheckBox11.Text = "(11) Additional Pay Rate:"
            If listStateWithLocalTax.StateName(ComboBox9.Text) Then
                SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)
            End If
        End If
    End Sub


    Private Sub TextBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The two boxes form a percentage pair. A "%" value in TextBox19 survives only when
            ' CheckBox26 is checked, and then TextBox22 becomes its complement. For example, "30%"
            ' gives TextBox22 "70%", because Val("30") is 30 and 100 - 30 = 70. Val reads only the
            ' leading number, so "abc%" yields "100%".
            If TextBox19.Text.Contains("%") Then
                Dim tempStr As Single = 0
                If CheckBox26.Checked Then
                    TextBox22.Text = CStr(100 - Val(Replace(TextBox19.Text, "%", ""))) + "%"
                Else
                    If CheckBox23.Checked Then
                        ' When only CheckBox23 is checked, the box is reset to a bare "%" and the
                        ' partner box is cleared.
                        TextBox19.Text = "%"
                        TextBox22.Text = ""
                    Else
                        TextBox19.Text = ""
                    End If
                End If
            Else
                ' A plain amount here cancels any percentage left in the partner box, so a
                ' percentage never stands alone in TextBox22.
                If TextBox22.Text.Contains("%") Then
                    TextBox22.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This mirrors TextBox19_KeyDown with the two boxes and the two check boxes swapped. The Leave
    ''' handlers repeat the same rules, so any change must be made in all four handlers.
    ''' </summary>
    Private Sub TextBox22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox22.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox22.Text.Contains("%") Then
                Dim tempStr As Single = 0
                If CheckBox23.Checked Then
                    TextBox19.Text = CStr(100 - Val(Replace(TextBox22.Text, "%", ""))) + "%"
                Else
                    If CheckBox26.Checked Then
                        TextBox22.Text = "%"
                        TextBox19.Text = ""
                    Else
                        TextBox22.Text = ""
                    End If
                End If
            Else
                If TextBox19.Text.Contains("%") Then
                    TextBox19.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub CheckBox23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        ' Unchecking a box while its text holds a percentage hands the bare "%" to the other box
        ' if that box is still checked. Otherwise both boxes are cleared.
        If Not CheckBox23.Checked And (TextBox19.Text.Contains("%")) Then
            If CheckBox26.Checked Then
                TextBox22.Text = "%"
                TextBox19.Text = ""
            Else
                TextBox19.Text = ""
                TextBox22.Text = ""
            End If
        End If
    End Sub
    Private Sub CheckBox26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        If Not CheckBox26.Checked And (TextBox22.Text.Contains("%")) Then
            If CheckBox23.Checked Then
                TextBox19.Text = "%"
                TextBox22.Text = ""
            Else
                TextBox19.Text = ""
                TextBox22.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' This applies the same rules as pressing Enter, so leaving the field without Enter still
    ''' keeps the pair consistent.
    ''' </summary>
    Private Sub TextBox19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.Leave
        If TextBox19.Text.Contains("%") Then
            Dim tempStr As Single = 0
            If CheckBox26.Checked Then
                TextBox22.Text = CStr(100 - Val(Replace(TextBox19.Text, "%", ""))) + "%"
            Else
                If CheckBox23.Checked Then
                    TextBox19.Text = "%"
                    TextBox22.Text = ""
                Else
                    TextBox19.Text = ""
                End If
            End If
        Else
            If TextBox22.Text.Contains("%") Then
                TextBox22.Text = ""
            End If
        End If
    End Sub
    Private Sub TextBox22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.Leave
        If TextBox22.Text.Contains("%") Then
            Dim tempStr As Single = 0
            If CheckBox23.Checked Then
                TextBox19.Text = CStr(100 - Val(Replace(TextBox22.Text, "%", ""))) + "%"
            Else
                If CheckBox26.Checked Then
                    TextBox22.Text = "%"
                    TextBox19.Text = ""
                Else
                    TextBox22.Text = ""
                End If
            End If
        Else
            If TextBox19.Text.Contains("%") Then
                TextBox19.Text = ""
            End If
        End If
    End Sub
    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        UpdateTableGridVacationAndSick(ComboBox19.SelectedIndex, C1FlexGrid5)
    End Sub
    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        UpdateTableGridVacationAndSick(ComboBox18.SelectedIndex, C1FlexGrid6)
    End Sub

    ''' <summary>
    ''' This rebuilds the grid from scratch. Clear wipes the old contents, and setting Rows.Count to
    ''' 1 keeps only the header row. Index 0 adds five leave types, 1 adds six, and 2 adds two. Any
    ''' other index, such as -1 when nothing is selected, leaves only the header. Leave names go in
    ''' column 0, and column 1 is the value column, so the grid needs at least two columns.
    ''' </summary>
    Private Sub UpdateTableGridVacationAndSick(ByVal intID As Integer, ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid)
        fg.Clear()
        fg.Rows.Count = 1
        Select Case intID
            Case 0
                For i = 1 To 5
                    fg.AddItem("")
                Next

                fg.Item(1, 0) = "Holiday"
                fg.Item(2, 0) = "Vacation Time"
                fg.Item(3, 0) = "Bereavement Time"
                fg.Item(4, 0) = "Military Leave"
                fg.Item(5, 0) = "Jury Duty"
            Case 1
                For i = 1 To 6
                    fg.AddItem("")
                Next
                fg.Item(1, 0) = "Holiday"
                fg.Item(2, 0) = "Paid Sick Leave"
                fg.Item(3, 0) = "Vacation"
                fg.Item(4, 0) = "Bereavement"
                fg.Item(5, 0) = "Military Leave"
                fg.Item(6, 0) = "Jury Duty"
            Case 2
                For i = 1 To 2
                    fg.AddItem("")
                Next
                fg.Item(1, 0) = "Sick"
                fg.Item(2, 0) = "Jury Duty"
        End Select
        fg.Cols(0).Caption = "PAY INFORMATION TYPE"
        fg.Cols(0).TextAlignFixed = TextAlignEnum.CenterCenter
        fg.Cols(1).Caption = "Value"
        fg.Cols(1).TextAlignFixed = TextAlignEnum.CenterCenter
        fg.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        fg.AutoSizeCols()
    End Sub

    Private Sub ComboBox17_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox17.KeyUp
        ' FindStringExact ignores case and returns -1 when the typed text matches no item, so
        ' anything but an exact rate-table name clears the selection.
        ComboBox17.SelectedIndex = ComboBox17.FindStringExact(ComboBox17.Text)
    End Sub
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        Dim SQL_String As String = String.Empty
        ' Defaults are restored before the Select, so PA's check box and NC's list disappear again
        ' when another state is chosen.
        Label53.Visible = False
        ComboBox12.Visible = False
        CheckBox27.Visible = False
        ComboBox12.DataSource = Nothing
        CheckBox9.Text = "(8) Has Exempt amount based on wages:"
        Select Case ComboBox10.Text
            Case "PA"
                CheckBox27.Visible = True
                CheckBox9.Text = "(8) PA School Tax.  Exemption Applied:"
            Case "NC"
                Label53.Visible = True
                Label53.Text = "NISSION List"
                ComboBox12.Visible = True

                GetSchoolDistrictList(ComboBox12)

        End Select
    End Sub
    ''' <summary>
    ''' Key filtering depends on the state in ComboBox9, not ComboBox10. LA, TN and WY allow digits,
    ''' control keys such as Backspace, and "-". IL allows only digits and control keys. Every other
    ''' state accepts any key. Char.IsNumber also accepts non-ASCII numeric characters.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox10.KeyPress
        Select Case ComboBox9.Text
            Case "LA", "TN", "WY"
                If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar = "-")) Then

                    e.Handled = True

                End If
            Case "IL"
                If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar)) Then

                    e.Handled = True

                End If

        End Select


    End Sub

End Class
