' Form for printing blank checks: the user picks a checking account, a date, a starting check
' number and a count, and these values are passed with the form's PDF document control to
' NewPrintBlankMicrCheck. On load, the account list and the next check number are filled in.
' Pressing Enter or closing the calendar moves focus on when the date is valid, and leaving the
' date box runs payroll date validation, which closes the form on failure.
Partial Friend Class PR_PrintBlankChecks

    Private Sub PR_PrintBlankChecks_Load(sender As Object, e As EventArgs) Handles Me.Load
        '====================================================================================
        'Purpose:   This event is executed when the form is initially loaded.
        '====================================================================================
        Me.VisualStyle = g_ProgramVisualStyle
        Call GetCheckingAccountList(Me.ComboBox2)
        ' The account must be selected before the next line, because the next check number is
        ' looked up from the selected account's value.
        Me.ComboBox2.SelectedIndex = g_intDefaultCheckingAccount_Setup

        txtCheckNumber.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
        ' With the duplicate check setting on, the generated number cannot be edited; otherwise
        ' the user may type a different starting number.
        If g_blnDefaultCheckForDuplicateCheckNumber_Setup Then
            txtCheckNumber.Enabled = False
        Else
            txtCheckNumber.Enabled = True
        End If

        c1DateEdit1.Value = Date.Today
        c1DateEdit1.Focus()
    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        '====================================================================================
        'Purpose:   This event is executed when CANCEL button is clicked (closes the form). 
        '           Regardless of all the changes that may have been made, no changes are 
        '           saved to the database.
        '====================================================================================
        Me.Close()
    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character 13 is Enter; a valid date advances focus, while invalid text is cleared so the
        ' user must enter it again.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                Me.c1DateEdit1.Clear()
            End If
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' The starting number is sent as text and the number of checks comes from the spin box.
    ''' </summary>
    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        '====================================================================================
        'Purpose:   This event is executed when PRINT BLANK CHECKS button is clicked
        '====================================================================================
        Call NewPrintBlankMicrCheck(Me.C1PdfDocument1, ComboBox2.SelectedValue, c1DateEdit1.Text, txtCheckNumber.Text, NumericUpDown1.Value)
    End Sub

    Private Sub c1DateEdit1_DropDownClosed(sender As Object, e As C1.Win.C1Input.DropDownClosedEventArgs) Handles c1DateEdit1.DropDownClosed
        If IsDate(c1DateEdit1.Text) Then
            SendKeys.Send("{TAB}")
        Else
            Me.c1DateEdit1.Clear()
        End If
    End Sub

    Private Sub PR_PrintBlankChecks_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key keeps Enter from reaching the focused control, so it acts only
            ' as Tab.
            e.SuppressKeyPress = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub C1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        ' A failed validation closes the form, so nothing entered is printed.
        If NewValidationPayrollDate(Me.c1DateEdit1) = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

End Class
