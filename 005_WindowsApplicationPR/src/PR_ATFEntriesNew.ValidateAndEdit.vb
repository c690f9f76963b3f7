' Handles a check-entry form: it validates the entry, removes empty grid rows, keeps the employee
' cells in step, switches the net-check mode and recomputes totals. Edits in the pay-type,
' deduction and pre-tax grids and changes to ComboBox1 all end in RecalculateTotalInfo, which
' writes the pre-tax, deduction and net text boxes. ComboBox1.SelectedIndex selects the mode: 1
' computes FICA taxes, 2 lets the user type the net, and 3 loads a previous check through
' C1FlexGrid5. The flags blnFlagCheckInfo and blnFlagShowEmployeeInfo, the ID g_EntriesID and
' m_dblDefaultNet are shared with other members of the class.
Partial Friend Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region " WINDOWS CONTROLS "

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, so each call shows at most
    ''' one message, each with its own numeric code, and then returns False.
    ''' </summary>
    Private Function ValidateEntries() As Boolean


        If String.IsNullOrEmpty(ComboBox2.Text) Then
            AMEMessageBoxShow(1, "Please capture the Check Type.")
            Return False
        End If

        If String.IsNullOrEmpty(C1FlexGrid6.Item(0, 1)) Then
            AMEMessageBoxShow(2, "Please select an employee.")
            Return False
        End If
        If Not IsDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(4, "Please capture the Check Date.")
            Return False
        End If
        ' CheckExpiryDate must return True for the check date to pass; this runs only after the
        ' text is known to be a date.
        If Not CheckExpiryDate(C1DateEdit1.Text) Then
            AMEMessageBoxShow(20, "The check date has expired.")
            Return False
        End If
        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(5, "Please capture the Start Date.")
            Return False
        End If
        If Not IsDate(C1DateEdit3.Text) Then
            AMEMessageBoxShow(6, "Please capture the End Date.")
            Return False
        End If
        ' Row 0 is the header, so fewer than two rows means no pay type was entered.
        If C1FlexGrid1.Rows.Count < 2 Then
            AMEMessageBoxShow(22, "You must capture at least one Pay Type.")
            Return False
        End If
        ' Only a negative net is rejected; a zero net passes.
        If Val(ConvertCurrentToDouble(TextBox2.Text)) < 0 Then
            AMEMessageBoxShow(23, "Net Check is not a valid value.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Deletes incomplete rows, then recomputes totals. The index advances only when a row is kept,
    ''' because removing row i moves the next row into position i. Pay-type rows stay if column 0
    ''' has a value and column 9 is non-zero (negatives kept); deduction rows stay only when column
    ''' 1 is positive.
    ''' </summary>
    Private Sub CheckEntriesFirst()


        Dim i As Integer = C1FlexGrid1.Rows.Fixed
        Do Until i = C1FlexGrid1.Rows.Count
            If Not IsNothing(C1FlexGrid1.Item(i, 0)) And Not Val(C1FlexGrid1.Item(i, 9)) = 0 Then
                i = i + 1
            Else
                C1FlexGrid1.Rows.Remove(i)
            End If
        Loop
        i = C1FlexGrid2.Rows.Fixed
        Do Until i = C1FlexGrid2.Rows.Count
            If Not IsNothing(C1FlexGrid2.Item(i, 0)) And Val(C1FlexGrid2.Item(i, 1)) > 0 Then
                i = i + 1
            Else
                C1FlexGrid2.Rows.Remove(i)
            End If
        Loop
        Call RecalculateTotalInfo()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()


    End Sub

    ''' <summary>
    ''' Resets the four entry grids to their header row with adding disabled, zeroes the three total
    ''' boxes and moves focus to the employee grid.
    ''' </summary>
    Private Sub NewCheck()
        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid2.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid3.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid4.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        C1FlexGrid1.Rows.Count = 1
        C1FlexGrid2.Rows.Count = 1
        C1FlexGrid3.Rows.Count = 1
        C1FlexGrid4.Rows.Count = 1

        C1FlexGrid1.AllowAddNew = False
        C1FlexGrid2.AllowAddNew = False
        C1FlexGrid3.AllowAddNew = False
        C1FlexGrid4.AllowAddNew = False

        TextBox2.Text = "0.00"
        TextBox4.Text = "0.00"
        TextBox5.Text = "0.00"

        C1FlexGrid6.Focus()
    End Sub
    ''' <summary>
    ''' Runs only when g_EntriesID is empty. Row 0 columns 1 and 2 show the same employee; an edit
    ''' in column 1 is copied to column 2 and sets the flag, and an edit elsewhere copies column 2
    ''' back to column 1.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged


        If g_EntriesID.Length = 0 Then
            If Not IsNothing(C1FlexGrid6.Item(0, 1)) Then
                If e.Col = 1 Then
                    blnFlagShowEmployeeInfo = True
                    C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
                Else
                    C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
                End If

                ' The flag is not cleared in this method, so once set, later changes reload the
                ' employee information too.
                If blnFlagShowEmployeeInfo Then
                    Call RetrieveEmployeeInfomation()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the employee value between columns 1 and 2 when a dropdown closes, but never copies
    ''' an empty (Nothing) cell.
    ''' </summary>
    Private Sub C1FlexGrid6_ComboCloseUp(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.ComboCloseUp
        If e.Col = 1 Then
            If Not IsNothing(C1FlexGrid6.Item(0, 1)) Then
                C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
            End If
        Else
            If Not IsNothing(C1FlexGrid6.Item(0, 2)) Then
                C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
            End If
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


        Dim mapTemp As C1.Win.C1FlexGrid.MultiColumnDictionary
        Dim objTempObject As Object
        Dim lngEEID As Long
        ' Nothing happens until blnFlagCheckInfo is set. The deduction table is updated and the
        ' previous-check grid hidden and emptied before any mode is applied.
        If blnFlagCheckInfo Then
            UpdateDeductionTable()
            Call C1FlexGrid5.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
            C1FlexGrid5.Rows.Count = 1
            C1FlexGrid5.Visible = False
            ' Mode 2 is the only one that leaves the net box editable; every other mode makes it
            ' read-only.
            If ComboBox1.SelectedIndex = 2 Then
                'default net option

                TextBox2.Enabled = True
                TextBox2.ReadOnly = False
                TextBox2.Focus()
            Else
                If ComboBox1.SelectedIndex = 3 Then
                    'previous check option
                    If Not IsNothing(C1FlexGrid6.Item(0, 1)) Then
                        lngEEID = CLng(C1FlexGrid6.Item(0, 1))
                        ' The dictionary goes in as an Object and is read back from that variable,
                        ' so whatever object the call leaves there becomes the DataMap for column
                        ' 1.
                        mapTemp = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
                        objTempObject = mapTemp

                        GetListPrevChecksForATF(objTempObject, lngEEID)
                        mapTemp = objTempObject
                        C1FlexGrid5.Cols(1).DataMap = mapTemp
                    End If


                    C1FlexGrid5.Visible = True
                ElseIf (ComboBox1.SelectedIndex = 1) Then
                    If Not IsNothing(C1FlexGrid6.Item(0, 1)) Then
                        CalculateFICATaxes()

                    End If
                End If
                TextBox2.Enabled = False
                TextBox2.ReadOnly = True
            End If
            Call RecalculateTotalInfo()
        End If
    End Sub
    ''' <summary>
    ''' Rounds the typed net to two places with Decimal.Round's default to-even rule, so 12.345
    ''' becomes "12.34"; text that cannot convert empties the box.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave

        Try
            Dim DT As Decimal
            DT = CDec(sender.Text)
            sender.Text = Decimal.Round(DT, 2).ToString("########0.00")
        Catch ex As Exception
            sender.Text = ""

        End Try
    End Sub
#End Region

#Region "GRID CONTROLS"

    ''' <summary>
    ''' Builds a new menu on each right-click. Disposal is posted with BeginInvoke after Closed, so
    ''' the item Click handlers still run first.
    ''' </summary>
    Private Sub C1FlexGrid3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid3.MouseDown

        Dim objContextMenu As ContextMenuStrip
        If e.Button = Windows.Forms.MouseButtons.Right Then
            objContextMenu = New ContextMenuStrip()
            objContextMenu.Items.Add("Add Pre Tax Deducts")
            objContextMenu.Items.Add("Delete Pre Tax Deducts")

            AddHandler objContextMenu.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf objContextMenu.Dispose))
            objContextMenu.Show(C1FlexGrid3, New Point(e.X, e.Y))

            AddHandler objContextMenu.Items(0).Click, AddressOf AddPreTax_Click
            AddHandler objContextMenu.Items(1).Click, AddressOf DeletePreTax_Click
        End If

    End Sub
    Private Sub DeletePreTax_Click()
        ' Removes the current row only when a data row exists below the header.
        If C1FlexGrid3.Rows.Count > 1 Then C1FlexGrid3.Rows.Remove(C1FlexGrid3.Row)
    End Sub

    Private Sub AddPreTax_Click()
        C1FlexGrid3.Rows.Add()

    End Sub

    Private Sub C1FlexGrid1_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.AfterEdit


        Dim dblTmp As Decimal
        Dim strTemp As String
        Dim strArr() As String

        ' Columns 0 and 2–4 drive the row's amount; columns 5–7 hold times or hours.
        Select Case e.Col
            Case 9
                e.Cancel = True
            Case 0, 2, 3, 4
                Call CalculatePayTypeEntries(CInt(e.Row))
                If ComboBox1.SelectedIndex = 1 Then
                    CalculateFICATaxes()
                End If
                Call RecalculateTotalInfo()

            Case 5, 6, 7

                dblTmp = 0
                strTemp = Convert.ToString(C1FlexGrid1.Item(e.Row, e.Col)).Trim & ""
                If strTemp.Length > 0 Then
                    ' An "h:mm" entry becomes decimal hours: "7:30" gives 30/60 + 7 = 7.5, shown
                    ' as "7.50".
                    If strTemp.Contains(":") Then
                        strArr = strTemp.Split(":")
                        dblTmp = CDec(Val(strArr(1)) / 60 + Val(strArr(0)))
                    Else
                        If IsNumeric(strTemp) Then dblTmp = FormatNumber(strTemp, 2)
                    End If

                    ' A zero or non-numeric entry empties the cell instead of storing 0.00.
                    If dblTmp = 0 Then
                        C1FlexGrid1.Item(e.Row, e.Col) = ""
                    Else
                        C1FlexGrid1.Item(e.Row, e.Col) = FormatNumber(dblTmp, 2)
                    End If
                End If
        End Select


    End Sub

    Private Sub C1FlexGrid2_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.AfterEdit


        ' Only the amount column (1) changes totals.
        Select Case e.Col
            Case 1
                Call RecalculateTotalInfo()
        End Select
    End Sub

    Private Sub C1FlexGrid5_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid5.AfterEdit
        Dim strTmp As String
        Dim strArray() As String
        ' The selected entry's display text is read from the column's DataMap and split on "|",
        ' with the first clip separator removed.
        strTmp = C1FlexGrid5.Cols(e.Col).DataMap.Item(C1FlexGrid5.Item(e.Row, e.Col)).ToString.Replace(C1FlexGrid5.ClipSeparators(0), "")
        strArray = strTmp.Split("|")
        Dim lngEEID As Long
        lngEEID = CLng(C1FlexGrid5.Item(e.Row, 1))
        ' The form is cleared before the selected check is loaded, so nothing from the current
        ' entry is left in the grids.
        NewCheck()
        Call RetrievePrevCheckInfomation(lngEEID)
        Call RecalculateTotalInfo()
    End Sub


    ''' <summary>
    ''' Loops start at row 1, past the single header row. Every pay-type amount (column 9) adds to
    ''' pre-tax, and types 5, 7 and 9 also count toward deductions. Pre-tax grid type 1 adds to
    ''' pre-tax, type 2 adds to both sums, and type 3 subtracts from pre-tax.
    ''' </summary>
    Private Sub RecalculateTotalInfo()
        Dim i As Integer
        Dim dblTotal As Decimal
        Dim dblTotalPreTax As Decimal
        dblTotalPreTax = 0
        dblTotal = 0
        For i = 1 To CInt(C1FlexGrid1.Rows.Count - 1)
            dblTotalPreTax = dblTotalPreTax + C1FlexGrid1.Item(i, 9)
            If C1FlexGrid1.Item(i, 0) = 5 Or C1FlexGrid1.Item(i, 0) = 7 Or C1FlexGrid1.Item(i, 0) = 9 Then
                dblTotal = dblTotal + C1FlexGrid1.Item(i, 9)
            End If

        Next
        For i = 1 To CInt(C1FlexGrid2.Rows.Count - 1)
            dblTotal = dblTotal + C1FlexGrid2.Item(i, 1)

        Next

        For i = 1 To CInt(C1FlexGrid3.Rows.Count - 1)
            Select Case C1FlexGrid3.Item(i, 2)
                Case 1
                    dblTotalPreTax = dblTotalPreTax + C1FlexGrid3.Item(i, 1)
                Case 2
                    dblTotalPreTax = dblTotalPreTax + C1FlexGrid3.Item(i, 1)
                    dblTotal = dblTotal + C1FlexGrid3.Item(i, 1)
                Case 3
                    dblTotalPreTax = dblTotalPreTax - C1FlexGrid3.Item(i, 1)

            End Select
        Next
        For i = 1 To CInt(C1FlexGrid4.Rows.Count - 1)
            dblTotal = dblTotal + C1FlexGrid4.Item(i, 1)

        Next
        TextBox4.Text = FormatCurrency(dblTotalPreTax, 2)
        ' In mode 2 the net is fixed and deduction row 1 absorbs the gap: pre-tax 1000, net 700
        ' and deductions 250 add 50 to that row and show -300. This needs a deduction row 1 to
        ' exist.
        If ComboBox1.SelectedIndex = 2 Then
            m_dblDefaultNet = ConvertCurrentToDouble(TextBox2.Text)
            TextBox5.Text = FormatCurrency((-1 * (dblTotalPreTax - m_dblDefaultNet)), 2)
            C1FlexGrid2.Item(1, 1) = C1FlexGrid2.Item(1, 1) + ((dblTotalPreTax - m_dblDefaultNet) - dblTotal)

        Else
            TextBox5.Text = FormatCurrency(-1 * dblTotal, 2)
            TextBox2.Text = FormatCurrency(dblTotalPreTax - dblTotal, 2)

        End If
    End Sub
#End Region

End Class
