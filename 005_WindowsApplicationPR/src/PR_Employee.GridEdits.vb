' Normalizes values typed on the employee form and keeps dependent combo boxes consistent. An
' amount box is rounded to two decimals only for some deduction types chosen in ComboBox9. Grid 4
' turns an h:mm or decimal entry into decimal hours. Grids 5 and 6 both send column 1 edits
' through UpdateHoursTable, which pads the text to an h:mm shape and lets GettingValidHoursFormat
' decide whether it stays. Each handler writes its result back into the cell or box it read, and
' input it cannot use leaves that cell or box blank.
Partial Class PR_Employee
   Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Form Events"

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TextBox10.Leave
        Try
            ' The deduction type chosen in ComboBox9 decides the treatment; "FC ARREARS" and any
            ' unlisted type leave the text as typed.
            Select Case ComboBox9.Text
                Case "FC RENT", "Garnishment", "Other"
                    Dim doub As Decimal = sender.Text  'round master 
                    ' Decimal.Round rounds half to even, so 12.345 becomes 12.34 and is shown as
                    ' "12.34".
                    Dim doub2 As Decimal = (Decimal.Round(doub, 2))
                    sender.Text = doub2.ToString("F2")
                Case "FC ARREARS"

                    sender.Text = sender.Text
            End Select
        Catch ex As Exception
            ' A failed conversion, such as letters typed into the box, lands here and clears it.
            sender.Text = ""
        End Try
    End Sub
#End Region

#Region "C1FLEXGRID4"

    Private Sub C1FlexGrid4_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.AfterEdit
        'Format and validate the value [Format entry as 9,999.99 - Allow ":" for hours, "." for decimal hours]
        Select Case e.Col
            Case 4
                Dim dblColEditValue As Decimal = 0
                Dim strColEditValue As String
                strColEditValue = Me.C1FlexGrid4(e.Row, e.Col).ToString.Trim & ""
                If strColEditValue.Length > 0 Then
                    If strColEditValue.Contains(":") Then
                        Dim strArray() As String = strColEditValue.Split(":")
                        ' Minutes are divided by 60 and added to hours, so "7:30" gives 30/60 + 7
                        ' = 7.5. Val reads a missing or non-numeric part as 0, so "7:" gives 7,
                        ' and anything after a second colon is ignored.
                        dblColEditValue = Val(strArray(1)) / 60 + Val(strArray(0)) 'we obtain the decimal hours.
                    Else
                        Try
                            ' A plain decimal entry is rounded to two places through FormatNumber;
                            ' text it cannot parse falls to the catch and counts as zero.
                            dblColEditValue = CDec(FormatNumber(strColEditValue, 2))
                        Catch ex As Exception
                            dblColEditValue = 0
                        End Try
                    End If


                    ' A zero total, from "0", "0:00" or unparseable text, empties the cell instead
                    ' of showing 0.00.
                    If dblColEditValue = 0 Then
                        Me.C1FlexGrid4(e.Row, e.Col) = ""
                    Else

                        ' FormatNumber adds group separators for the current culture, so 1234.5 is
                        ' stored as "1,234.50".
                        Me.C1FlexGrid4(e.Row, e.Col) = FormatNumber(dblColEditValue, 2)
                    End If
                End If
        End Select
    End Sub
#End Region

    Private Sub C1DockingTab1_SelectedTabChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C1DockingTab1.SelectedTabChanged
        ' Sends a Tab keystroke so focus moves off the control that is active when the tab page
        ' changes.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TextBox21_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.Validated
        C1DockingTab1.SlideShowPage(1)

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Index 1 forces ComboBox5 to its first item and index 3 or 4 to its second, locking it;
        ' any other choice, including no selection, unlocks it but keeps its current item.
        Select Case ComboBox6.SelectedIndex
            Case 1
                Me.ComboBox5.SelectedIndex = 0
                Me.ComboBox5.Enabled = False
            Case 3, 4
                Me.ComboBox5.SelectedIndex = 1
                Me.ComboBox5.Enabled = False
            Case Else
                Me.ComboBox5.Enabled = True
        End Select
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Same coupling as ComboBox6, except that only index 3 forces item 1 here, so index 4
        ' leaves ComboBox8 unlocked.
        Select Case ComboBox7.SelectedIndex
            Case 1
                Me.ComboBox8.SelectedIndex = 0
                Me.ComboBox8.Enabled = False
            Case 3
                Me.ComboBox8.SelectedIndex = 1
                Me.ComboBox8.Enabled = False
            Case Else
                Me.ComboBox8.Enabled = True
        End Select
    End Sub

#Region "C1FLEXGRID5"

    Private Sub C1FlexGrid5_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid5.AfterEdit
        ' Row 0 is skipped, so only rows below it reach the hours check.
        If e.Row > 0 Then
            Select Case e.Col
                Case 1
                    UpdateHoursTable(Me.C1FlexGrid5, e.Row, e.Col)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shared by grids 5 and 6; fg is only read and written through its indexer.
    ''' </summary>
    Private Sub UpdateHoursTable(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intRow As Integer, ByVal intCol As Integer)

        'Get the string representation of the time - 12:30, 12.5, 12:3o
        Dim tmpHoursString As String = String.Empty
        If Not IsNothing(fg(intRow, intCol)) Then
            tmpHoursString = fg(intRow, intCol).ToString.Trim + ""
        End If

        'Called from any place, we initially pad String Values
        If tmpHoursString.Length > 0 Then
            'Check hours format - reinsert the ":" if there is a colon
            Dim POS As Integer = InStr(tmpHoursString, ":")
            ' InStr is 1-based and returns 0 when there is no colon. "12" and "12:" both become
            ' "12:00", "12:3" becomes "12:30", and "12:30" is left alone because its colon sits
            ' two characters from the end.
            If POS = 0 Then
                tmpHoursString = tmpHoursString + ":00"
            Else
                If POS = tmpHoursString.Length Then
                    tmpHoursString = tmpHoursString + "00"
                Else
                    If POS <> tmpHoursString.Length - 2 Then
                        tmpHoursString = tmpHoursString + "0"
                    End If
                End If
            End If
        End If


        'Validation and clean up of the cell value
        If Mid(tmpHoursString, 1, 1) = ":" Then
            ' A leading colon, as in ":30", is stripped to "30". That stripped form is validated
            ' and stored as "0:30" if GettingValidHoursFormat accepts it.
            tmpHoursString = Replace(tmpHoursString, ":", "")
            If GettingValidHoursFormat(tmpHoursString) Then
                fg(intRow, intCol) = "0:" + tmpHoursString
            Else
                fg(intRow, intCol) = ""
            End If
        Else
            ' Otherwise the padded text itself is validated, and a rejected value blanks the cell.
            If GettingValidHoursFormat(tmpHoursString) Then
                fg(intRow, intCol) = tmpHoursString
            Else
                fg(intRow, intCol) = ""
            End If
        End If


    End Sub

#End Region

#Region "C1FLEXGRID6"

    Private Sub C1FlexGrid6_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.AfterEdit
        If e.Row > 0 Then
            Select Case e.Col
                Case 1
                    ' Grid 6 follows the grid 5 rule: only column 1 of rows after row 0 is
                    ' normalized.
                    UpdateHoursTable(Me.C1FlexGrid6, e.Row, e.Col)
            End Select
        End If
    End Sub

#End Region

End Class
