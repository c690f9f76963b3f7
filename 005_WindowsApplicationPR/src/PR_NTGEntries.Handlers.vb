' Event handlers and helpers for a payroll entry form. C1FlexGrid6 picks the employee: cells 1 and
' 2 of row 0 are kept equal, and each change reloads employee data and empties C1FlexGrid5.
' C1FlexGrid4 takes amounts or times in columns 3 to 5 and rewrites them as two-decimal numbers.
' CheckBox2 changes how those entries are read, so toggling it resets the grids and htAmount
' through NewCheck. C1FlexGrid2 and C1FlexGrid3 hold pre-tax and miscellaneous type rows, added or
' deleted from right-click menus; CheckPayTypeEntries later drops rows with no positive amount.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Partial Friend Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Removes every row of C1FlexGrid2 and C1FlexGrid3 whose column 1 value is not positive. Val
    ''' yields 0 for blank or non-numeric text, so those rows go too. The index only advances when a
    ''' row is kept, because removing a row shifts the next one into the same index. For example,
    ''' amounts 5, blank, 3 leave two rows.
    ''' </summary>
    Private Sub CheckPayTypeEntries()
        Dim intIndex As Integer = 1

        intIndex = C1FlexGrid2.Rows.Fixed
        Do While intIndex <> C1FlexGrid2.Rows.Count
            If Val(C1FlexGrid2.Item(intIndex, 1)) > 0 Then
                intIndex = intIndex + 1
            Else
                C1FlexGrid2.Rows.Remove(intIndex)
            End If
        Loop
        intIndex = C1FlexGrid3.Rows.Fixed
        Do While intIndex <> C1FlexGrid3.Rows.Count
            If Val(C1FlexGrid3.Item(intIndex, 1)) > 0 Then
                intIndex = intIndex + 1
            Else
                C1FlexGrid3.Rows.Remove(intIndex)
            End If
        Loop
    End Sub
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties all four entry grids and keeps only their fixed row. C1FlexGrid4 then gets one data
    ''' row numbered 1 in column 0. htAmount and TextBox2 are cleared as well.
    ''' </summary>
    Private Sub NewCheck()
        Dim lngMaxId As Integer = 0

        C1FlexGrid2.Clear(ClearFlags.Content)
        C1FlexGrid3.Clear(ClearFlags.Content)
        C1FlexGrid4.Clear(ClearFlags.Content)
        C1FlexGrid5.Clear(ClearFlags.Content)
        C1FlexGrid4.Rows.Count = 1
        C1FlexGrid4.Rows.Add()
        C1FlexGrid4.Item(1, 0) = 1
        C1FlexGrid2.Rows.Count = 1
        C1FlexGrid3.Rows.Count = 1
        htAmount.Clear()
        C1FlexGrid5.Rows.Count = 1
        C1FlexGrid5.Clear(ClearFlags.Content)
        TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Column 1 or 2 of row 0 is copied into the other, so both always show the same employee. Only
    ''' an edit of column 1 sets blnFlagShowEmployeeInfo. Employee data is then reloaded, and
    ''' C1FlexGrid5 is cut back to its header row.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(sender As Object, e As RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            blnFlagShowEmployeeInfo = True
            C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
        Else
            C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
        End If
        RetrieveEmployeeInfomation()
        C1FlexGrid5.Rows.Count = 1
        C1FlexGrid5.Clear(ClearFlags.Content)
    End Sub

    ''' <summary>
    ''' Keeps the two employee cells equal as soon as a combo list closes, before CellChanged does
    ''' its reload.
    ''' </summary>
    Private Sub C1FlexGrid6_ComboCloseUp(sender As Object, e As RowColEventArgs) Handles C1FlexGrid6.ComboCloseUp
        If e.Col = 1 Then
            C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
        Else
            C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Only columns 3 to 6 can be edited; editing any other column is cancelled.
    ''' </summary>
    Private Sub C1FlexGrid4_BeforeEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGrid4.BeforeEdit
        Select Case e.Col
            Case 3, 4, 5, 6
            Case Else
                e.Cancel = True
        End Select
        Exit Sub

    End Sub

    ''' <summary>
    ''' Rewrites columns 3 to 5 as two-decimal numbers. Column 6 is editable but stays as typed.
    ''' </summary>
    Private Sub C1FlexGrid4_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGrid4.AfterEdit
        Dim dbTemp As Decimal
        Dim strTemp As String

        Select Case e.Col
            Case 3, 4, 5
                dbTemp = 0.0
                strTemp = Convert.ToString(C1FlexGrid4.Item(e.Row, e.Col)).Trim & ""
                ' With CheckBox2 checked, input counts as hundredths: "850" becomes "8.50". Empty
                ' input becomes "0.00", which then blanks the cell.
                If CheckBox2.Checked Then
                    strTemp = Format(Val(strTemp) / 100, "0.00").ToString.Replace(".", ".")
                End If
                If strTemp.Length > 0 Then
                    ' An "h:mm" entry becomes decimal hours: "7:30" gives 30/60 + 7 = 7.50.
                    If strTemp.Contains(":") Then
                        Dim strArray As String() = strTemp.Split(":")
                        dbTemp = CDec(Val(strArray(1)) / 60 + Val(strArray(0)))
                    Else
                        ' When parsing fails, TryParse leaves dbTemp at 0, so bad text blanks the
                        ' cell. Rounding goes away from zero: 2.345 becomes 2.35.
                        If Decimal.TryParse(strTemp, Globalization.NumberStyles.Any, Nothing, dbTemp) Then dbTemp = Math.Round(dbTemp, 2, MidpointRounding.AwayFromZero)
                    End If
                    If dbTemp = 0 Then
                        C1FlexGrid4.Item(e.Row, e.Col) = ""
                    Else
                        C1FlexGrid4.Item(e.Row, e.Col) = FormatNumber(dbTemp, 2, , , )
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only states in listStateWithLocalTax load the locality grids. The employee's stored codes
    ''' then go back into cell (0,0) of each grid, if they are set.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        If listStateWithLocalTax(ComboBox9.Text) Then
            Call SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)
            If Not IsNothing(m_EmployeeLocalCode) Then
                C1FlexGrid7.Item(0, 0) = m_EmployeeLocalCode
            End If
            If Not IsNothing(m_EmployeeLocalOtherCode) Then
                C1FlexGrid8.Item(0, 0) = m_EmployeeLocalOtherCode
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entries already typed would be read under the other format, so the grids are reset.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Call NewCheck()
    End Sub
    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then
        End If
    End Sub
    ''' <summary>
    ''' Show does not block, so the Click handlers attached after it still fire. Dispose is queued
    ''' with BeginInvoke rather than called inside the menu's own Closed event.
    ''' </summary>
    Private Sub C1FlexGrid2_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim menu As New ContextMenuStrip()
            menu.Items.Add("Add Pre Tax Type")
            menu.Items.Add("Delete Pre Tax Type")
            menu.Show(C1FlexGrid2, New Point(e.X, e.Y))
            AddHandler menu.Items(0).Click, AddressOf AddPreTaxType_Click
            AddHandler menu.Items(1).Click, AddressOf DeletePreTaxType_Click
            AddHandler menu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf menu.Dispose))
        End If
    End Sub

    Private Sub C1FlexGrid3_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim menu As New ContextMenuStrip()
            menu.Items.Add("Add Misc. Type")
            menu.Items.Add("Delete Misc. Type")
            menu.Show(C1FlexGrid3, New Point(e.X, e.Y))
            AddHandler menu.Items(0).Click, AddressOf AddMiscType_Click
            AddHandler menu.Items(1).Click, AddressOf DeleteMiscType_Click
            AddHandler menu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf menu.Dispose))
        End If
    End Sub

    ''' <summary>
    ''' Choosing a description in column 0 copies the Frequency of the first PR_PreTaxDeduction with
    ''' a matching IdDescription into column 2. With no match, column 2 is left as it was.
    ''' </summary>
    Private Sub C1FlexGrid2_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGrid2.AfterEdit
        Select Case e.Col
            Case 0 ' Return setup information on selected description from Pre Tax Deduction setup
                Dim setupInformation As Object
                Dim strSetupDesc As String

                strSetupDesc = String.Empty
                Using MyDB = New MyDatabaseContext(g_strConnectionString)
                    strSetupDesc = CType(C1FlexGrid2.Item(sender.GetRowIndex(), 0), String)
                    setupInformation = (From pd As PR_PreTaxDeduction In MyDB.PR_PreTaxDeduction
                                        Where pd.IdDescription = strSetupDesc).FirstOrDefault
                    If Not setupInformation Is Nothing Then
                        C1FlexGrid2.Item(sender.GetRowIndex(), 2) = setupInformation.Frequency
                    End If
                End Using
        End Select

    End Sub

    ''' <summary>
    ''' Keeps ComboBox4 at the same position as ComboBox5, so the two lists must have matching
    ''' order.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ComboBox4.SelectedIndex = ComboBox5.SelectedIndex
    End Sub
    ''' <summary>
    ''' When checked and the setup default is on, the reference becomes "Direct Deposit # " plus the
    ''' payroll date, or today's date if none is entered, in yyyyMMdd form. The sixth character of
    ''' g_strCustomerModules being "1" enables the box. Unchecking restores the next check number
    ''' for the account in ComboBox2, but only when blnFlagShowAccountInfo is set.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            If g_blnDefaultDirectDepositCheckFormat_Setup Then
                If c1DateEdit1.TextLength > 0 Then
                    TextBox1.Text = "Direct Deposit # " & CDate(c1DateEdit1.Value).ToString("yyyyMMdd")
                Else
                    TextBox1.Text = "Direct Deposit # " & Today.ToString("yyyyMMdd")
                End If
            End If
            If Mid(g_strCustomerModules, 6, 1) = "1" Then
                CheckBox1.Enabled = True
            End If
        Else
            If blnFlagShowAccountInfo Then
                TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
            End If
        End If
    End Sub

End Class
