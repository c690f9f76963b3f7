
' Handles two form events: editing column 0 of C1FlexGrid3 looks up the pre-tax deduction whose
' IdDescription matches the cell and fills column 2 from its default amount, while editing column
' 1 recalculates totals. Checking CheckBox1 labels TextBox1 as an EFT with a date, and unchecking
' it can restore the next check number.
Partial Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub C1FlexGrid3_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid3.AfterEdit
        Select Case e.Col
            Case 0
                Dim strCheckCode As String = String.Empty
                Using db As New MyDatabaseContext(Utility.g_strConnectionString)

                    strCheckCode = Me.C1FlexGrid3(sender.Row, 0)

                    Dim setup As Object = (From x In db.PR_PreTaxDeduction
                                           Where x.IdDescription = strCheckCode).FirstOrDefault()

                    ' When no deduction matches the entered description, column 2 keeps whatever
                    ' value it already had.
                    If setup IsNot Nothing Then
                        Me.C1FlexGrid3(sender.Row, 2) = setup.DefaultAmount + 1
                    End If

                End Using
            Case 1
                RecalculateTotalInfo()
        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            If Utility.g_blnDefaultDirectDepositCheckFormat_Setup Then
                ' An empty date field falls back to today's date, in the same MM/dd/yyyy format.
                If C1DateEdit1.TextLength > 0 Then
                    TextBox1.Text = "EFT " & CDate(C1DateEdit1.Value).ToString("MM/dd/yyyy")
                Else
                    TextBox1.Text = "EFT " & Today.ToString("MM/dd/yyyy")
                End If
            End If
            If Mid(Utility.g_strCustomerModules, 6, 1) = "1" Then CheckBox1.Enabled = True
        Else
            ' This only runs when account info is shown; otherwise unchecking leaves TextBox1
            ' holding its EFT text.
            If blnFlagShowAccountInfo Then TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
        End If
    End Sub

End Class
