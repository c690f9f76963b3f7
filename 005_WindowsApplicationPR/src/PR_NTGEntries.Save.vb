' Records one wage check entered on the form, along with its deduction and pay lines, and saves
' them all in one commit. The check record is built from the form's controls. A deduction record
' is queued for each deduction grid row that has both a description id and a nonzero amount. A pay
' record is queued for each pay grid row. Every child row is linked to the check both through
' PostID and through its Main_CheckRegister reference. Nothing is saved until Finally, and only if
' every record was built without an exception; otherwise a message appears and False is returned.
Imports WindowsApplication_PR.Module_TimeCard

Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Function SaveCheck() As Boolean
        Dim dbc As New MyDatabaseContext(g_strConnectionString)
        Dim rc As New Main_CheckRegister
        Dim int_id As Long
        Dim bln_pass As Boolean = False

        ' The id is reserved before any insert, so the check and all its child rows carry the same
        ' value before SubmitChanges runs.
        int_id = GetNextIdentityNumber("dbo.Main_CheckRegister")

        Try
            rc.CheckType = CheckTypeEnum.Wages
            rc.PrEntryMethod = PR_TypeEntries._NTG
            rc.GLPosted = False

            With rc
                .Id = int_id
                ' ToShortDateString drops the time portion, so only the calendar date reaches the
                ' check date.
                .CheckDate = CDate(c1DateEdit1.Value).ToShortDateString
                .CheckNumber = TextBox1.Text & ""
                .CheckTotalAmount = FormatNumber(ConvertCurrentToDouble(TextBox2.Text), 2)
                .CreateDate = Now
                .CheckVoid = 0
                .PrBeginPeriodDate = CDate(C1DateEdit2.Value).ToShortDateString
                .PrEndPeriodDate = CDate(C1DateEdit3.Value).ToShortDateString
                .PrWeeksWorked = CSng(ComboBox4.Text)
                .PrDirectDeposit = CheckBox1.Checked
                .IdCheckingAccount = ComboBox2.SelectedValue
                ' The employee id is read from row 0, column 1 of C1FlexGrid6.
                .IdEmployee = C1FlexGrid6.Item(0, 1)
                .UserID = g_UserID
            End With
            dbc.Main_CheckRegister.InsertOnSubmit(rc)

            'post deductions
            For i As Integer = C1FlexGrid5.Rows.Fixed To C1FlexGrid5.Rows.Count - 1
                ' Column 5 holds the deduction description id and column 6 its amount. A row with
                ' id 20 and amount 0, for example, is skipped and posts nothing.
                If Not C1FlexGrid5.Item(i, 5) Is Nothing Then
                    If C1FlexGrid5.Item(i, 6) <> 0 Then
                        Dim dr As New PR_DeductionInformation
                        dr.PostID = int_id
                        dr.Main_CheckRegister = rc
                        dr.Amount = FormatNumber(C1FlexGrid5.Item(i, 6), 2)
                        dr.IdDescription = CLng(C1FlexGrid5.Item(i, 5))
                        ' The description id decides where StateCode and any extra value come
                        ' from. For 21, TextBox3 is stored only when ComboBox6 reads AUTO-PPO or
                        ' PPO. For 22 and 23, a local id is taken from row 0 of C1FlexGrid7 or
                        ' C1FlexGrid8 when that cell has a value.
                        Select Case C1FlexGrid5.Item(i, 5)
                            Case 20
                                dr.StateCode = ComboBox9.Text.ToUpper
                            Case 21
                                dr.StateCode = ComboBox6.Text.ToUpper
                                Select Case dr.StateCode
                                    Case "AUTO-PPO", "PPO"
                                        dr.AddCode = TextBox3.Text & ""
                                End Select

                            Case 22
                                dr.StateCode = ComboBox9.Text.ToUpper
                                If Not C1FlexGrid7.Item(0, 0) Is Nothing Then
                                    dr.LocalID = CLng(C1FlexGrid7.Item(0, 0))
                                End If
                            Case 23
                                dr.StateCode = ComboBox9.Text.ToUpper
                                If Not C1FlexGrid8.Item(0, 0) Is Nothing Then
                                    dr.LocalID = CLng(C1FlexGrid8.Item(0, 0))
                                End If
                        End Select
                        dbc.PR_DeductionInformation.InsertOnSubmit(dr)
                    End If
                End If
            Next

            'post pay
            For i As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1
                ' Pay rows are not filtered like deductions. Each grid row becomes a record, and
                ' its hours start at zero until column 3 fills them.
                Dim ri As New PR_PayInformation
                ri.PostID = int_id
                ri.Main_CheckRegister = rc
                ri.TaxMethod = 0
                ri.PayType = 1
                With ri
                    .RegHours = 0
                    .OTHours = 0
                    .DTHours = 0
                    .IdDescription = CLng(C1FlexGrid4.Item(i, 0))
                    ' Val turns an empty or non-numeric column 18 into 0 instead of raising an
                    ' error.
                    .PTFlagInfo = CInt(Val(C1FlexGrid4.Item(i, 18)))

                    If Not IsNothing(C1FlexGrid4.Item(i, 2)) Then
                        .Rate = CSng(C1FlexGrid4.Item(i, 2))
                    End If

                    ' Regular hours and amount are set only when column 3 has text. The amount
                    ' comes from column 15 through Val, so non-numeric text is stored as 0.
                    If Not (C1FlexGrid4.Item(i, 3) Is Nothing) Then
                        If C1FlexGrid4.Item(i, 3).ToString.Length > 0 Then
                            .RegHours = ConvertRateHoursToMinutes(C1FlexGrid4.Item(i, 3).ToString)
                            .RegAmount = FormatNumber(Val(C1FlexGrid4.Item(i, 15)), 2)
                        End If
                    End If

                    If Not IsNothing(C1FlexGrid4.Item(i, 6)) Then .PCNumber = CSng(C1FlexGrid4.Item(i, 6))
                    If Not IsNothing(C1FlexGrid4.Item(i, 7)) Then .TotalAmount = FormatNumber(C1FlexGrid4.Item(i, 7), 2)
                    If Not IsNothing(C1FlexGrid4.Item(i, 8)) Then .WorkCompRate = CSng(C1FlexGrid4.Item(i, 8))
                    If Not IsNothing(C1FlexGrid4.Item(i, 9)) Then .DeptID = CLng(C1FlexGrid4.Item(i, 9))

                    .StateCode = ComboBox9.Text.ToUpper
                    .StateOtherCode = ComboBox6.Text.ToUpper
                    .SUICode = ComboBox7.Text.ToUpper

                    If Not C1FlexGrid7.Item(0, 0) Is Nothing Then .IdLocal = CLng(C1FlexGrid7.Item(0, 0))
                    If Not C1FlexGrid8.Item(0, 0) Is Nothing Then .IdOtherLocal = CLng(C1FlexGrid8.Item(0, 0))

                End With
                dbc.PR_PayInformation.InsertOnSubmit(ri)
            Next
            bln_pass = True

            ' Returning here still runs Finally, which is where the queued records are actually
            ' submitted.
            Return bln_pass
        Catch ex As Exception
            MsgBox("Error posting transaction information! " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, g_MSGText)
            Return bln_pass
        Finally
            ' bln_pass stays False after a caught exception, so none of the queued inserts reach
            ' the database.
            If bln_pass Then
                If IsNumeric(TextBox1.Text) Then
                    ' FirstOrDefault gives Nothing when no account matches. This block is outside
                    ' the Catch, so any error from SubmitChanges reaches the caller.
                    Dim na = (From x In dbc.Main_CheckingAccounts Where x.Id.Equals(ComboBox2.SelectedValue)).FirstOrDefault()
                    If Not na Is Nothing Then
                        Dim myDblCheckingNumber As Double = Val(TextBox1.Text)
                        ' The stored last check number only moves upward. If it is 1005, entering
                        ' 1003 leaves it at 1005, while entering 1010 raises it to 1010.
                        If na.LastCheckNumber < myDblCheckingNumber Then
                            na.LastCheckNumber = Val(TextBox1.Text)
                        End If
                    End If
                End If
                dbc.SubmitChanges()
                ' The next check number is read only after the commit, so it reflects the account
                ' update just saved.
                TextBox1.Text = GetNextCheckNumber(ComboBox2.SelectedValue)
            End If
        End Try

    End Function

End Class
