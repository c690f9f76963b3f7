' Validates a pay check entry and keeps its gross pay, deduction and net pay totals current while
' the user edits four grids. Edits to the pay grid (C1FlexGrid1) recompute that row's amount in
' column 7 through CalculatePayTypeEntries. Most edit paths then call RecalculateTotalInfo, which
' sums all grids into TextBox4, TextBox5 and TextBox2. Right-clicks on grids 2, 3 and 4 build a
' fresh menu through NewGridMenu, which keeps one menu alive in ctmLastMnu. ValidateEntries reads
' the net pay text that RecalculateTotalInfo writes, so totals must be current before it runs.
Imports C1.Win.C1FlexGrid
Partial Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a message and returns
    ''' False; True only when every check passes.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        If String.IsNullOrEmpty(ComboBox2.Text) Then
            AMEMessageBoxShow(0, "Please enter Year")
            Return False
        ElseIf String.IsNullOrEmpty(C1FlexGrid6(0, 1)) Then
            AMEMessageBoxShow(0, "Please Select Check Date")
            Return False
        ElseIf Not IsDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(0, "Invalid Check Date")
            Return False
        ElseIf Not CheckExpiryDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(0, "")
            Return False
        ElseIf Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(0, "Invalid Work start date")
            Return False
        ElseIf Not IsDate(C1DateEdit3.Text) Then
            AMEMessageBoxShow(0, "Invalid Work end date")
            Return False
        ElseIf C1FlexGrid1.Rows.Count < 2 Then
            AMEMessageBoxShow(0, "Please enter at least one pay information.")
            Return False
        ElseIf Val(ConvertCurrentToDouble(TextBox2.Text)) < 0 Then
            AMEMessageBoxShow(0, "Net Pay should not be less than 0.")
            Return False
        End If
        Return True
    End Function

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the most recent grid menu so the next right-click or closing the form can dispose it,
    ''' leaving at most one menu undisposed.
    ''' </summary>
    Private ctmLastMnu As ContextMenuStrip

    Private Sub PR_EditCheck_DisposeLastGridMenu(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If ctmLastMnu IsNot Nothing Then ctmLastMnu.Dispose()
    End Sub

    Private Function NewGridMenu() As ContextMenuStrip
        ' Disposes the previous menu before replacing it, so repeated right-clicks do not pile up
        ' menus.
        If ctmLastMnu IsNot Nothing Then ctmLastMnu.Dispose()
        ctmLastMnu = New ContextMenuStrip
        Return ctmLastMnu
    End Function

    Private Sub C1FlexGrid2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid2.MouseDown
        Dim ctmMnu As ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then  ' 右键点击
            ctmMnu = NewGridMenu() 'ContextMenuStrip
            ctmMnu.Items.Add("Delete row") 'ContextMenu
            ctmMnu.Items.Add("Insert row")

            ' Show does not block, so the handlers attached right after it are in place before the
            ' user can pick an item; index 0 and 1 follow the Add order above.
            ctmMnu.Show(C1FlexGrid2, New System.Drawing.Point(e.X, e.Y))
            AddHandler ctmMnu.Items(0).Click, AddressOf DeleteDeductionType_Click
            AddHandler ctmMnu.Items(1).Click, AddressOf AddDeductionType_Click
        End If
    End Sub

    Private Sub DeleteDeductionType_Click()
        ' The Count > 1 guard keeps the header row; the row removed is the grid's current row, not
        ' the row under the mouse.
        If C1FlexGrid2.Rows.Count > 1 Then
            C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
        End If
        ' Totals are recomputed because the removed amount counted as a deduction; inserting needs
        ' no recompute since the new row is empty.
        RecalculateTotalInfo()
    End Sub

    Private Sub AddDeductionType_Click()
        C1FlexGrid2.Rows.Add()
    End Sub

    Private Sub C1FlexGrid1_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.AfterEdit
        ' Edits are handled only while blnFlagCheckInfo is True.
        If blnFlagCheckInfo Then
            Select Case e.Col
                Case 7
                    e.Cancel = True   'original Currency field is readonly
                Case 0, 1, 2, 6
                    CalculatePayTypeEntries(e.Row)
                    RecalculateTotalInfo()
                ' Hour cells accept "h:mm" or a decimal, e.g. "7:30" gives 30/60 + 7 = 7.5, shown
                ' as "7.50"; an empty cell triggers no recalculation.
                Case 3, 4, 5
                    Dim intValue As Decimal = 0
                    Dim strTime As String = C1FlexGrid1(e.Row, e.Col).ToString.Trim & ""
                    If strTime.Length > 0 Then
                        Dim arrTime() As String
                        If strTime.Contains(":") Then
                            arrTime = strTime.Split(":"c)
                            intValue = Val(arrTime(1)) / 60 + Val(arrTime(0))
                        Else
                            intValue = FormatNumber(strTime, 2)
                        End If
                        ' A zero result leaves the cell blank, so CalculatePayTypeEntries sees it
                        ' as empty and skips that overtime term.
                        If intValue = 0 Then
                            C1FlexGrid1(e.Row, e.Col) = ""
                        Else
                            C1FlexGrid1(e.Row, e.Col) = FormatNumber(intValue, 2)
                        End If
                        CalculatePayTypeEntries(e.Row)
                        RecalculateTotalInfo()
                    End If
            End Select
        End If
    End Sub

    Private Sub C1FlexGrid2_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.AfterEdit
        If blnFlagCheckInfo Then
            Select Case e.Col
                Case 1
                    RecalculateTotalInfo()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Gross pay is the sum of pay amounts and grid 3 amounts; deductions add grids 2 and 4 plus
    ''' some pay and grid 3 rows. Example: one pay row of 1000, a grid 2 row of 100 and a grid 4 row
    ''' of 50 give gross 1000, TextBox5 -150 and net 850. Sums are kept as Single.
    ''' </summary>
    Private Sub RecalculateTotalInfo()
        Dim Total As Single = 0
        Dim Deduction As Single = 0
        Dim I As Integer
        For I = 1 To C1FlexGrid1.Rows.Count - 1   '没有包含第一行
            Total += C1FlexGrid1(I, 7)
            ' Rows whose column 0 code is 5, 7 or 9 count in both gross and deductions, so they
            ' raise gross pay but leave net pay unchanged.
            If C1FlexGrid1(I, 0) = 5 Or C1FlexGrid1(I, 0) = 7 Or C1FlexGrid1(I, 0) = 9 Then
                Deduction += C1FlexGrid1(I, 7)
            End If
        Next

        For I = 1 To C1FlexGrid2.Rows.Count - 1   '没有包含第一行
            Deduction += C1FlexGrid2.Item(I, 1)
        Next

        For I = 1 To C1FlexGrid3.Rows.Count - 1   '没有包含第一行
            ' Method code 2 rows are added to both sides and cancel out in net pay; other codes
            ' change gross and net alike, and code 3 amounts are kept negative by
            ' C1FlexGrid3_AfterEdit, so they lower both.
            Select Case C1FlexGrid3.Item(I, 2)
                Case 2
                    Total += C1FlexGrid3.Item(I, 1)
                    Deduction += C1FlexGrid3.Item(I, 1)
                Case Else
                    Total += C1FlexGrid3.Item(I, 1)
            End Select
        Next

        For I = 1 To C1FlexGrid4.Rows.Count - 1   '没有包含第一行
            Deduction += C1FlexGrid4.Item(I, 1)
        Next

        TextBox4.Text = FormatCurrency(Total, 2) 'Gross Pay
        ' Deductions are shown negated, so a deduction total of 150 appears as a negative currency
        ' value.
        TextBox5.Text = FormatCurrency(-1 * Deduction, 2) 'Taxation
        TextBox2.Text = FormatCurrency(Total - Deduction, 2)  'Net Pay

    End Sub

    ''' <summary>
    ''' The unit text in column 1 picks the formula and column 2 is the rate; the result goes to
    ''' column 7 as a string. Example for "时": rate 20.00 with 8.5 hours in column 6 gives 170. For
    ''' "份": 1.5 × 20 × 2 hours in column 4 gives 60.
    ''' </summary>
    Private Sub CalculatePayTypeEntries(ByVal intRow As Integer)
        Dim dblHourlyPay As Double = 0
        Dim intPayType As Integer = 0
        Dim intOTHour1 As Integer = 0
        Dim intOTHour2 As Double = 0
        Dim dblTotal1 As Double = 0
        Dim dblTotal2 As Double = 0
        Dim dblTotal3 As Double = 0
        Dim dblTotal As Double = 0
        ' An empty rate writes 0 to the amount and skips the formulas.
        If Len(C1FlexGrid1(intRow, 2)) = 0 Then
            C1FlexGrid1(intRow, 7) = dblTotal.ToString
            Exit Sub
        End If
        Select Case C1FlexGrid1(intRow, 1)
            Case "时"
                If Not Len(C1FlexGrid1(intRow, 2)) = 0 Then   'Hourly Wage
                    dblHourlyPay = FormatNumber(Double.Parse(C1FlexGrid1(intRow, 2)), 2)
                End If
                If Not Len(C1FlexGrid1(intRow, 6)) = 0 Then   'Working hours
                    intOTHour2 = FormatNumber(Double.Parse(C1FlexGrid1(intRow, 6)), 2)
                End If
                dblTotal = dblHourlyPay * intOTHour2

            Case "份"
                If Not Len(C1FlexGrid1(intRow, 2)) = 0 Then
                    dblHourlyPay = FormatNumber(Double.Parse(C1FlexGrid1(intRow, 2)), 2)  'Hourly Wage
                End If
                If Not Len(C1FlexGrid1(intRow, 3)) = 0 Then
                    ' Each overtime term is rounded to 2 decimals and stored in columns 15 to 17
                    ' alongside the total.
                    dblTotal1 = FormatNumber(dblHourlyPay * FormatNumber(C1FlexGrid1(intRow, 3), 2), 2)   'Overtime 100% hour
                    C1FlexGrid1(intRow, 15) = dblTotal1
                End If
                If Not Len(C1FlexGrid1(intRow, 4)) = 0 Then
                    dblTotal2 = FormatNumber(1.5 * dblHourlyPay * FormatNumber(C1FlexGrid1(intRow, 4), 2), 2)   'Overtime 150% hour
                    C1FlexGrid1(intRow, 16) = dblTotal2
                End If
                If Not Len(C1FlexGrid1(intRow, 5)) = 0 Then
                    dblTotal3 = FormatNumber(2 * dblHourlyPay * FormatNumber(C1FlexGrid1(intRow, 5), 2), 2)  'Overtime 200% hour
                    C1FlexGrid1(intRow, 17) = dblTotal3
                End If
                dblTotal = dblTotal1 + dblTotal2 + dblTotal3
            ' Any other unit treats column 2 as a flat amount.
            Case Else
                If Not Len(C1FlexGrid1(intRow, 2)) = 0 Then
                    dblHourlyPay = FormatNumber(Double.Parse(C1FlexGrid1(intRow, 2)), 2)
                End If
                dblTotal = dblHourlyPay
        End Select

        C1FlexGrid1(intRow, 7) = dblTotal.ToString
    End Sub

    Private Sub C1FlexGrid3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid3.MouseDown
        Dim ctmMnu As ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then  ' 右键点击
            ctmMnu = NewGridMenu()  'ContextMenuStrip
            ctmMnu.Items.Add("Delete row")  'ContextMenu
            ctmMnu.Items.Add("Insert row")

            ' Same menu pattern as grid 2, with handlers for grid 3.
            ctmMnu.Show(C1FlexGrid3, New System.Drawing.Point(e.X, e.Y))
            AddHandler ctmMnu.Items(0).Click, AddressOf DeletePreTaxType_Click
            AddHandler ctmMnu.Items(1).Click, AddressOf AddPreTaxType_Click
        End If
    End Sub

    Private Sub DeletePreTaxType_Click()
        ' Keeps the header row and removes the current row, then recomputes since grid 3 amounts
        ' feed both gross and deductions.
        If C1FlexGrid3.Rows.Count > 1 Then
            C1FlexGrid3.Rows.Remove(C1FlexGrid3.Row)
        End If
        RecalculateTotalInfo()
    End Sub

    Private Sub AddPreTaxType_Click()
        C1FlexGrid3.Rows.Add()
    End Sub

    Private Sub C1FlexGrid3_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid3.AfterEdit
        If blnFlagCheckInfo Then
            Select Case e.Col
                Case 0
                    ' The pre-tax method result plus one is stored in column 2 as the code that
                    ' RecalculateTotalInfo checks for 2 and this handler checks for 3.
                    C1FlexGrid3.Item(e.Row, 2) = GetPreTaxMethodType(Me.C1FlexGrid3.Item(e.Row, 0)) + 1
                    If Not IsNothing(C1FlexGrid3.Item(e.Row, 1)) Then
                        ' Code 3 amounts are forced negative and all others positive. Example: 50
                        ' entered under a code 3 type becomes -50 and lowers gross pay.
                        If (C1FlexGrid3.Item(e.Row, 2) = 3) And (C1FlexGrid3.Item(e.Row, 1) > 0) Then   'Additional pay
                            C1FlexGrid3.Item(e.Row, 1) = C1FlexGrid3.Item(e.Row, 1) * -1
                        Else
                            C1FlexGrid3.Item(e.Row, 1) = Math.Abs(C1FlexGrid3.Item(e.Row, 1))
                        End If
                        RecalculateTotalInfo()
                    End If
                Case 1
                    ' Re-applies the same sign rule when the amount itself is edited, then always
                    ' recomputes.
                    If Not IsNothing(C1FlexGrid3.Item(e.Row, 2)) Then
                        If (C1FlexGrid3.Item(e.Row, 2) = 3) And (C1FlexGrid3.Item(e.Row, 1) > 0) Then   'Additional pay
                            C1FlexGrid3.Item(e.Row, 1) = C1FlexGrid3.Item(e.Row, 1) * -1
                        Else
                            C1FlexGrid3.Item(e.Row, 1) = Math.Abs(C1FlexGrid3.Item(e.Row, 1))
                        End If
                    End If
                    RecalculateTotalInfo()
            End Select
        End If
    End Sub

    Private Sub C1FlexGrid4_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.AfterEdit
        If blnFlagCheckInfo Then
            Select Case e.Col
                ' Grid 4 amounts are all deductions, so an amount edit recomputes the totals.
                Case 1
                    RecalculateTotalInfo()
            End Select
        End If
    End Sub

    Private Sub C1FlexGrid4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid4.MouseDown
        Dim ctmMnu As ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then  ' 右键点击
            ctmMnu = NewGridMenu()   'ContextMenuStrip
            ctmMnu.Items.Add("Delete row")   'ContextMenu
            ctmMnu.Items.Add("Insert row")
            ' Same menu pattern as grids 2 and 3, with grid 4's own handlers.
            ctmMnu.Show(C1FlexGrid4, New System.Drawing.Point(e.X, e.Y))
            AddHandler ctmMnu.Items(0).Click, AddressOf DeleteBeforeTaxType_Click
            AddHandler ctmMnu.Items(1).Click, AddressOf AddBeforeTaxType_Click
        End If
    End Sub
End Class
