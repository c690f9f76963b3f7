' Drives a dialog that applies a new rate pair through one of two paths, chosen by the selected
' docking tab. Load fills the employee lookup columns of both one-row grids and the employer rate
' combo, and each grid keeps columns 1 and 2 mirrored so either lookup selects the same employee.
' On OK, the first tab validates both date fields, reads ComboBox2 and TextBox2, and calls
' SetPayrollEntriesNewWCRate for the date range. Any other tab reads ComboBox1 and TextBox1 and
' calls SetNewEmployeeWCRate with the CheckBox2 flag.
Imports C1.Win.C1FlexGrid

Friend Class PR_ChangeWCRate
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub PR_ChangeWCRate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Raise KeyDown event to implement Next Control Focus
        If e.KeyCode = Keys.Enter Then SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922796))
    End Sub
    Private Sub PR_ChangeWCRate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Two lists are built with opposite GetEmployeeList flags. The first is keyed on its
        ' column 0 and bound to grid column 1; the second is keyed on its column 1 and bound to
        ' grid column 2. Both grids share the same two dictionaries.
        Dim sEmpList As String = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922810)
        GetEmployeeList(sEmpList, True)
        Dim LookColumnEmp As New MultiColumnDictionary(sEmpList, 0, False)
        Me.C1FlexGrid1.Cols.Item(1).DataMap = LookColumnEmp
        Me.C1FlexGrid2.Cols.Item(1).DataMap = LookColumnEmp

        sEmpList = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922818)
        GetEmployeeList(sEmpList, False)
        Dim LookColumnEmp2 As New MultiColumnDictionary(sEmpList, 1, False)
        Me.C1FlexGrid1.Cols.Item(2).DataMap = LookColumnEmp2
        Me.C1FlexGrid2.Cols.Item(2).DataMap = LookColumnEmp2

        GetEmployersRates(ComboBox1)
        Me.c1DateEdit1.Value = Date.Today
        Me.C1DockingTab1.SlideShowPage(0)
    End Sub

    Private Sub C1FlexGrid1_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.CellChanged
        ' Only row 0 is mirrored, whatever e.Row is. Copying the raw cell value, rather than the
        ' displayed text, lets both lookup columns show the entry for the same key.
        If e.Col = 1 Then
            Me.C1FlexGrid1(0, 2) = Me.C1FlexGrid1(0, 1)
        Else
            Me.C1FlexGrid1(0, 1) = Me.C1FlexGrid1(0, 2)
        End If
    End Sub
    Private Sub C1FlexGrid2_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.CellChanged
        If e.Col = 1 Then
            Me.C1FlexGrid2(0, 2) = Me.C1FlexGrid2(0, 1)
        Else
            Me.C1FlexGrid2(0, 1) = Me.C1FlexGrid2(0, 2)
        End If
    End Sub

    Private Sub TextBoxEx_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.Enter, TextBox1.Enter
        sender.BackColor = Color.LightYellow
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress
        ' Accepts digits, control keys such as backspace, and the one extra character returned by
        ' the lookup call. Any other key is swallowed before it reaches the box.
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False AndAlso e.KeyChar <> eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922848) Then e.Handled = True
    End Sub
    Private Sub TextBoxEx_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.Leave, TextBox1.Leave
        Dim Amt As Decimal
        sender.BackColor = Color.White
        Try
            ' The late-bound conversion from text to Decimal throws on empty or non-numeric text,
            ' which blanks the box. For example, 12.345678 is rounded to 12.3457 before it is
            ' formatted.
            Amt = sender.Text
            sender.Text = Decimal.Round(Amt, 4).ToString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922900))
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Asc 13 is the Enter key. An unparsable date is cleared rather than kept.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(Me.c1DateEdit1.Text) Then
            Else
                Me.c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Function ValidateEntries() As Boolean
        If Not IsDate(Me.c1DateEdit1.Text) Then
            AMEMessageBoxShow(7, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922920))
            Return False
        End If
        If Not IsDate(Me.C1DateEdit2.Text) Then
            AMEMessageBoxShow(8, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(922928))
            Return False
        End If
        Return True
    End Function
    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(Me.C1DateEdit2.Text) Then
                ' A from date later than the to date pulls the to date up to match, so the range
                ' is never inverted. ComboBox2 is then refilled with the payroll rates.
                If IsDate(Me.c1DateEdit1.Text) AndAlso CDate(Me.c1DateEdit1.Text) > CDate(Me.C1DateEdit2.Text) Then
                    Me.C1DateEdit2.Text = Me.c1DateEdit1.Text
                End If
                GetEmployersPayrollRates(ComboBox2)
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If
    End Sub
    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click
        Dim Rate2 As Single = 0
        Dim Rate As Single = 0
        ' The first tab needs both dates to pass ValidateEntries. The other tab uses no dates.
        If C1DockingTab1.SelectedTab Is C1DockingTabPage1 Then
            If ValidateEntries() = False Then Exit Sub
            Dim dteFrom As Date
            Dim dteTo As Date
            dteFrom = Date.Parse(Me.c1DateEdit1.Text)
            dteTo = Date.Parse(Me.C1DateEdit2.Text)
            ' Val parses only the leading numeric part, so "5.5 x" gives 5.5 and non-numeric text
            ' gives 0.
            Rate = Val(Me.ComboBox2.Text)
            Rate2 = Val(Me.TextBox2.Text)
            ' When the employee lookup shows nothing, an empty string is passed in place of an
            ' employee.
            If IsNothing(Me.C1FlexGrid2.GetDataDisplay(0, 1)) = False Then
                SetPayrollEntriesNewWCRate(Rate, Rate2, dteFrom, dteTo, Me.C1FlexGrid2.GetDataDisplay(0, 1))
            Else
                SetPayrollEntriesNewWCRate(Rate, Rate2, dteFrom, dteTo, "")
            End If
        Else
            Rate = Val(Me.ComboBox1.Text)
            Rate2 = Val(Me.TextBox1.Text)
            If IsNothing(Me.C1FlexGrid1.GetDataDisplay(0, 1)) = False Then
                SetNewEmployeeWCRate(Rate, Rate2, Me.CheckBox2.Checked, Me.C1FlexGrid1.GetDataDisplay(0, 1))
            Else
                SetNewEmployeeWCRate(Rate, Rate2, Me.CheckBox2.Checked, "")
            End If

        End If
    End Sub
    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(Me.c1DateEdit1) Then Exit Sub

    End Sub
    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles C1DateEdit2.Leave
        ' The to-date check also receives the from-date edit, together with the True flag.
        If NewValidationPayrollDate(Me.c1DateEdit1, Me.C1DateEdit2, True) Then Exit Sub

    End Sub

End Class
