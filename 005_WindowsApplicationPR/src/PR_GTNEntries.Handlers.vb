' Event handlers for an entry form built on C1FlexGrid grids, centred on the pay grid C1FlexGrid4.
' Each row there works out an amount from its pay code, rate, units and hours, and that amount is
' rebuilt after every edit. Right-clicking the pay, misc and pre-tax grids opens a menu to add or
' delete rows, and only the newest menu is kept alive. Other handlers make Enter act as Tab and
' load an XML import whose file name can set the check date. The radio buttons switch between
' choosing an employee in C1FlexGrid6 and running the automated feed.
Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Defaults for this employee: the department goes into column 9 of new pay rows, and the local
    ''' codes go into cell (0,0) of C1FlexGrid7 and C1FlexGrid8. Each one is used only when it is
    ''' not Nothing.
    ''' </summary>
    Private m_EmployeeDepartmentId, m_EmployeeLocalCode, m_EmployeeLocalOtherCode As String
    ''' <summary>
    ''' While this is False, changing ComboBox2 does not fetch a check number.
    ''' </summary>
    Private blnFlagShowAccountInfo As Boolean
    ''' <summary>
    ''' The one context menu still alive. Each right-click replaces it, and closing the form
    ''' disposes it.
    ''' </summary>
    Private m_LastGridMenu As ContextMenuStrip

    ''' <summary>
    ''' Disposes the menu that was kept before and keeps the new one. Passing Nothing disposes the
    ''' current menu and leaves none.
    ''' </summary>
    Private Sub TrackGridMenu(ByVal m As ContextMenuStrip)
        If m_LastGridMenu IsNot Nothing Then m_LastGridMenu.Dispose()
        m_LastGridMenu = m
    End Sub

    Private Sub PR_GTNEntries_DisposeGridMenu(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        TrackGridMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Writes the amount for one pay row into column 7. Column 1 holds the pay code and column 2
    ''' the rate; a blank rate writes "0".
    ''' </summary>
    Private Sub CalculatePayTypeEntries(ByVal intRow As Integer)

        Dim dblRate As Double = 0.0
        Dim dblUnits As Double = 0.0
        Dim dblRegPay As Double = 0.0
        Dim dblTimeAndHalfPay As Double = 0.0
        Dim dblDoubleTimePay As Double = 0.0
        Dim dblNetPay As Double = 0.0

        If Len(C1FlexGrid4.Item(intRow, 2)) <> 0 Then 'Rate Column

            Select Case C1FlexGrid4.Item(intRow, 1) 'Pay Code Column  
                Case "REG"
                    If Len(C1FlexGrid4.Item(intRow, 2)) <> 0 Then
                        ' FormatNumber rounds the rate to two decimals before it is turned back
                        ' into a Double.
                        dblRate = FormatNumber(Double.Parse(C1FlexGrid4.Item(intRow, 2)), 2)
                    End If

                    If Len(C1FlexGrid4.Item(intRow, 6)) <> 0 Then
                        dblUnits = FormatNumber(Double.Parse(C1FlexGrid4.Item(intRow, 6)), 2)
                    End If

                    ' REG row: for rate 15 and units 8 in column 6, the amount is 120.
                    dblNetPay = dblRate * dblUnits   'Regular Pay Amount

                Case "TC"
                    If Len(C1FlexGrid4.Item(intRow, 2)) <> 0 Then
                        dblRate = FormatNumber(Double.Parse(C1FlexGrid4.Item(intRow, 2)), 2)
                        If Len(C1FlexGrid4.Item(intRow, 3)) <> 0 Then
                            ' TC row: hours in columns 3, 4 and 5 are paid at 1x, 1.5x and 2x the
                            ' rate. The parts are stored in columns 15, 16 and 17.
                            dblRegPay = FormatNumber(dblRate * C1FlexGrid4.Item(intRow, 3), 2)
                            C1FlexGrid4.Item(intRow, 15) = dblRegPay
                        End If
                        If Len(C1FlexGrid4.Item(intRow, 4)) <> 0 Then
                            dblTimeAndHalfPay = FormatNumber(1.5 * dblRate * C1FlexGrid4.Item(intRow, 4), 2)
                            C1FlexGrid4.Item(intRow, 16) = dblTimeAndHalfPay
                        End If
                        If Len(C1FlexGrid4.Item(intRow, 5)) <> 0 Then
                            dblDoubleTimePay = FormatNumber(2 * dblRate * C1FlexGrid4.Item(intRow, 5), 2)
                            C1FlexGrid4.Item(intRow, 17) = dblDoubleTimePay
                        End If
                    End If
                    ' For rate 20, 40 regular hours and 5 time-and-a-half hours, the parts are 800
                    ' + 150 + 0, so the amount is 950.
                    dblNetPay = dblRegPay + dblTimeAndHalfPay + dblDoubleTimePay   'TC Pay Amount
                ' For any other code the rate itself is the amount, and the units in column 6 are
                ' not used.
                Case Else
                    If Len(C1FlexGrid4.Item(intRow, 2)) <> 0 Then
                        dblRate = FormatNumber(Double.Parse(C1FlexGrid4.Item(intRow, 2)), 2)
                    End If
                    dblNetPay = dblRate
            End Select
        End If

        ' Always written, so an edit typed into column 7 is replaced by the computed value.
        C1FlexGrid4.Item(intRow, 7) = dblNetPay.ToString

    End Sub

    ''' <summary>
    ''' Edits to columns 0, 1, 2, 6 and 7 go straight to a recalculation. Hours in columns 3 to 5
    ''' are cleaned up first. Ending an edit in column 9 adds a new pay row.
    ''' </summary>
    Private Sub C1FlexGrid4_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.AfterEdit
        Select Case e.Col
            Case 7
                CalculatePayTypeEntries(e.Row)
            Case 0, 1, 2, 6
                CalculatePayTypeEntries(e.Row)
            Case 3, 4, 5
                Dim decTime2 As Decimal = 0
                Dim strField As String = Convert.ToString(C1FlexGrid4.Item(e.Row, e.Col)).Trim & ""
                ' With CheckBox2 checked, the entry is read as hundredths: a value that converts
                ' to 750 becomes "7.5000" hours.
                If CheckBox2.Checked Then
                    strField = Format(ConvertCurrentToDouble(strField) / 100, "0.0000").ToString
                End If
                If strField.Length > 0 Then
                    Dim tArr() As String
                    ' Hours:minutes input: "7:30" gives 30/60 + 7 = 7.5 and is shown as "7.50".
                    If strField.Contains(":") Then
                        tArr = strField.Split(":")
                        decTime2 = Val(tArr(1)) / 60 + Val(tArr(0))
                    Else
                        decTime2 = FormatNumber(strField, 2)

                    End If
                    ' A zero time is blanked, so "0" or "0:00" counts as no hours in
                    ' CalculatePayTypeEntries.
                    If decTime2 = 0 Then
                        C1FlexGrid4.Item(e.Row, e.Col) = ""
                    Else
                        C1FlexGrid4.Item(e.Row, e.Col) = FormatNumber(decTime2, 2)
                    End If
                End If
                CalculatePayTypeEntries(e.Row)
            Case 9
                AddPayType_Click()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a new menu on each right-click, and TrackGridMenu disposes the one before. The
    ''' handlers are attached after Show, which returns at once, so clicks still reach them. The
    ''' parameterless Subs are accepted through VB's relaxed delegate conversion.
    ''' </summary>
    Private Sub C1FlexGrid4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid4.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim m = New ContextMenuStrip
            TrackGridMenu(m)
            m.Items.Add("Delete Pay Type")
            m.Items.Add("Add Pay Type")
            m.Show(C1FlexGrid4, New Point(e.X, e.Y))
            AddHandler m.Items(0).Click, AddressOf Me.DeletePayType_Click
            AddHandler m.Items(1).Click, AddressOf Me.AddPayType_Click
        End If
    End Sub

    Private Sub DeletePayType_Click()
        ' Deletes the current row but only while more than one row exists, so row 0, which the
        ' loops here skip as a header, stays.
        If C1FlexGrid4.Rows.Count > 1 Then C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
    End Sub

    ''' <summary>
    ''' Adds a pay row filled from the employee's defaults. Column 8 gets m_EmployeeWCRate and
    ''' column 9 the department when one is known.
    ''' </summary>
    Private Sub AddPayType_Click()
        C1FlexGrid4.Rows.Add()

        Dim intRow As Integer = C1FlexGrid4.Rows.Count - 1

        C1FlexGrid4.Item(intRow, 8) = m_EmployeeWCRate

        If Not IsNothing(m_EmployeeDepartmentId) Then
            C1FlexGrid4.Item(intRow, 9) = m_EmployeeDepartmentId
        End If

        ' From the second data row on, the pay code is copied from row 1. The rate is copied too,
        ' but only when row 1's column 1 reads "False".
        If intRow > 1 Then
            C1FlexGrid4.Item(intRow, 1) = C1FlexGrid4.Item(1, 1)
            If C1FlexGrid4.Item(1, 1) = "False" Then
                C1FlexGrid4.Item(intRow, 2) = C1FlexGrid4.Item(1, 2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps columns 1 and 2 of row 0 the same: a choice in column 1 is copied to column 2, and any
    ''' other column is copied the other way. Column 1 is the employee key read by RadioButton1 and
    ''' CheckBox5.
    ''' </summary>
    Private Sub C1FlexGrid6_ComboCloseUp(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.ComboCloseUp
        If e.Col = 1 Then
            C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
        Else
            C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Same menu pattern as the pay grid, here for C1FlexGrid3.
    ''' </summary>
    Private Sub C1FlexGrid3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim m = New ContextMenuStrip
            TrackGridMenu(m)
            m.Items.Add("Delete Misc Type")
            m.Items.Add("Add Misc Type")
            m.Show(C1FlexGrid3, New Point(e.X, e.Y))
            AddHandler m.Items(0).Click, AddressOf Me.DeleteMiscType_Click
            AddHandler m.Items(1).Click, AddressOf Me.AddMiscType_Click
        End If
    End Sub

    Private Sub DeleteMiscType_Click()
        If C1FlexGrid3.Rows.Count > 1 Then C1FlexGrid3.Rows.Remove(C1FlexGrid3.Row)
    End Sub

    ''' <summary>
    ''' Adds a blank row with no defaults, unlike AddPayType_Click.
    ''' </summary>
    Private Sub AddMiscType_Click()
        C1FlexGrid3.Rows.Add()
    End Sub

    ''' <summary>
    ''' Same menu pattern, here for the pre-tax grid C1FlexGrid2.
    ''' </summary>
    Private Sub C1FlexGrid2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim m = New ContextMenuStrip
            TrackGridMenu(m)
            m.Items.Add("Delete Pre-Tax Type")
            m.Items.Add("Add Pre-Tax Type")
            m.Show(C1FlexGrid2, New Point(e.X, e.Y))
            AddHandler m.Items(0).Click, AddressOf Me.DeletePreTaxType_Click
            AddHandler m.Items(1).Click, AddressOf Me.AddPreTaxType_Click
        End If
    End Sub

    Private Sub DeletePreTaxType_Click()
        If C1FlexGrid2.Rows.Count > 1 Then C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
    End Sub

    Private Sub AddPreTaxType_Click()
        C1FlexGrid2.Rows.Add()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If blnFlagShowAccountInfo Then
            ' Puts the next check number for the chosen value into TextBox1.
            TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the form becomes a Tab that moves focus on. This is skipped while the pay grid has
    ''' focus, so Enter keeps its usual behaviour when editing cells.
    ''' </summary>
    Private Sub PR_GTNEntries_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then

            If C1FlexGrid4.Focused Then
                Exit Sub
            End If

            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when the text is a valid date; otherwise the box is cleared so a bad
    ''' date is not kept.
    ''' </summary>
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If (IsDate(C1DateEdit1.Text)) Then
                SendKeys.Send("{TAB}")
            Else
                C1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If (IsDate(C1DateEdit2.Text)) Then
                SendKeys.Send("{TAB}")
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit3.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If (IsDate(C1DateEdit3.Text)) Then
                SendKeys.Send("{TAB}")
            Else
                C1DateEdit3.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only for states in listStateWithLocalTax. It loads the locality choices into grids 7
    ''' and 8, then selects the employee's own codes when they are known.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        If listStateWithLocalTax.Contains(ComboBox9.Text) Then
            SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)

            If Not IsNothing(m_EmployeeLocalCode) Then
                C1FlexGrid7.Item(0, 0) = m_EmployeeLocalCode
            End If
            If Not IsNothing(m_EmployeeLocalOtherCode) Then
                C1FlexGrid8.Item(0, 0) = m_EmployeeLocalOtherCode
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds up hour columns 3 to 5 on every data row except rows whose column 0 is V, S or H. Val
    ''' counts blank cells as 0, so a row with 40 and 5 plus a V row with 8 gives 45.
    ''' </summary>
    Private Function CalculateTotalHours_wo_Sick_Vacation_Holiday() As Single
        CalculateTotalHours_wo_Sick_Vacation_Holiday = 0
        For i As Integer = 1 To C1FlexGrid4.Rows.Count - 1
            Select Case C1FlexGrid4.Item(i, 0)
                Case "V", "S", "H"
                Case Else
                    CalculateTotalHours_wo_Sick_Vacation_Holiday = CalculateTotalHours_wo_Sick_Vacation_Holiday + Val(C1FlexGrid4.Item(i, 3))
                    CalculateTotalHours_wo_Sick_Vacation_Holiday = CalculateTotalHours_wo_Sick_Vacation_Holiday + Val(C1FlexGrid4.Item(i, 4))
                    CalculateTotalHours_wo_Sick_Vacation_Holiday = CalculateTotalHours_wo_Sick_Vacation_Holiday + Val(C1FlexGrid4.Item(i, 5))
            End Select
        Next
    End Function

    ''' <summary>
    ''' Automated mode locks the employee picker grid and runs the feed. The sort order and
    ''' CheckBox3 handlers below run it again only while this mode is on.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            C1FlexGrid6.Enabled = False
            AutomatedEmployeeFeedOption_GTN()
        End If
    End Sub

    Private Sub cmbSortOrder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSortOrder.SelectedIndexChanged
        If RadioButton2.Checked Then
            AutomatedEmployeeFeedOption_GTN()
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If RadioButton2.Checked Then
            AutomatedEmployeeFeedOption_GTN()
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid and the file name before the dialog opens, so cancelling leaves an empty
    ''' import.
    ''' </summary>
    Private Sub ActSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActSelect.Click
        Dim myOpenFileDialog As New OpenFileDialog()
        myOpenFileDialog.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
        myOpenFileDialog.FilterIndex = 1

        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        C1FlexGrid1.Rows.Count = 0 ' Set number of rows in grid to zero if rows exist from previous import
        TextBox11.Text = String.Empty

        If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If System.IO.File.Exists(myOpenFileDialog.FileName) Then

                TextBox11.Text = myOpenFileDialog.SafeFileName

                C1FlexGrid1.ReadXml(myOpenFileDialog.FileName)

                Dim provider As IFormatProvider = Globalization.CultureInfo.InvariantCulture
                Dim ts As String = "yyyyMMdd"

                ' The first eight characters of the file name are read as yyyyMMdd and become the
                ' check date. A name not in that form leaves the check date as it is.
                Dim d As String = Mid(myOpenFileDialog.SafeFileName, 1, 8)
                Dim tsDate As DateTime
                If DateTime.TryParseExact(d, ts, provider, Globalization.DateTimeStyles.None, tsDate) Then

                    C1DateEdit1.Text = tsDate.ToShortDateString
                    ' A check date taken from the file name is locked against editing.
                    C1DateEdit1.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, so that case exits. When CheckBox5
    ''' is checked and an employee is chosen, a new check is started and that employee's settings
    ''' are loaded.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If Not RadioButton1.Checked Then Exit Sub
        C1FlexGrid6.Enabled = True
        If CheckBox5.Checked AndAlso Not String.IsNullOrEmpty(C1FlexGrid6.Item(0, 1)) Then
            NewCheck()
            RetrieveEmployeeSettings(C1FlexGrid6.Item(0, 1))
        End If

    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' Toggling CheckBox5 either way reloads the chosen employee, but only in manual mode.
        If RadioButton1.Checked AndAlso Not String.IsNullOrEmpty(C1FlexGrid6.Item(0, 1)) Then
            NewCheck()
            RetrieveEmployeeSettings(C1FlexGrid6.Item(0, 1))
        End If
    End Sub

End Class
