''' <summary>
''' Form that shows one W-2 record, chosen by m_W2FormID, and saves edits back to the database. On
''' load it applies the program's visual style. If an ID is set, it picks the form background by
''' g_Year and then calls RetrieveInfomation. The OK button runs UpdateInfo, which re-reads the row
''' by ID, copies every text box and check box into it, stamps ChangedDate, submits and closes the
''' form. The key and leave handlers limit the amount boxes to numeric input and reformat them to
''' two decimals, and Enter moves focus the way Tab does.
''' </summary>
Friend Class PR_W2View
    ''' <summary>
    ''' ID of the record to show and update. Set it before the form loads: when it is Nothing, Load
    ''' skips both the background choice and RetrieveInfomation. UpdateInfo also uses it to find the
    ''' row to write.
    ''' </summary>
    Friend m_W2FormID As String

    Private Sub PR_W2View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VisualStyle = g_ProgramVisualStyle
        If Not m_W2FormID Is Nothing Then
            ' Only 2017 and 2018 use the fw2_17 image. Every other year, earlier or later, falls
            ' to Case Else and uses fw2.
            Select Case g_Year
                Case 2017, 2018
                    SplitContainer1.Panel1.BackgroundImage = My.Resources.fw2_17
                Case Else
                    SplitContainer1.Panel1.BackgroundImage = My.Resources.fw2
            End Select
            ' Runs only after the background is set, and only when an ID was supplied.
            RetrieveInfomation()
        End If
    End Sub

    Private Sub UpdateInfo()
        Try
            ' A new context is made for each save. The row loaded below is tracked by this
            ' context, which is why SubmitChanges on the same context writes the property changes.
            Dim _DBDataContext As New MyDatabaseContext(g_strConnectionString)
            ' FirstOrDefault gives Nothing when no row matches the ID. In that case nothing is
            ' written, but the form still closes below.
            Dim _W2Information As PR_W2Information = (From _Table In _DBDataContext.PR_W2Information Where _Table.Id.Equals(m_W2FormID) Select _Table).FirstOrDefault

            If Not _W2Information Is Nothing Then
                _W2Information.FieldVoid = chkVoid.Checked
                ' An empty box stores Nothing. Otherwise FormatNumber formats the text to two
                ' decimals. Non-numeric text makes FormatNumber throw, which jumps to the Catch:
                ' nothing is saved for any field and the form stays open.
                If txtField1.Text.Length > 0 Then _W2Information.Field1 = FormatNumber(txtField1.Text, 2) Else _W2Information.Field1 = Nothing
                If txtField2.Text.Length > 0 Then _W2Information.Field2 = FormatNumber(txtField2.Text, 2) Else _W2Information.Field2 = Nothing
                If txtField3.Text.Length > 0 Then _W2Information.Field3 = FormatNumber(txtField3.Text, 2) Else _W2Information.Field3 = Nothing
                If txtField4.Text.Length > 0 Then _W2Information.Field4 = FormatNumber(txtField4.Text, 2) Else _W2Information.Field4 = Nothing
                If txtField5.Text.Length > 0 Then _W2Information.Field5 = FormatNumber(txtField5.Text, 2) Else _W2Information.Field5 = Nothing
                If txtField6.Text.Length > 0 Then _W2Information.Field6 = FormatNumber(txtField6.Text, 2) Else _W2Information.Field6 = Nothing
                If txtField7.Text.Length > 0 Then _W2Information.Field7 = FormatNumber(txtField7.Text, 2) Else _W2Information.Field7 = Nothing
                If txtField8.Text.Length > 0 Then _W2Information.Field8 = FormatNumber(txtField8.Text, 2) Else _W2Information.Field8 = Nothing
                If txtField10.Text.Length > 0 Then _W2Information.Field10 = FormatNumber(txtField10.Text, 2) Else _W2Information.Field10 = Nothing
                If txtField11.Text.Length > 0 Then _W2Information.Field11 = FormatNumber(txtField11.Text, 2) Else _W2Information.Field11 = Nothing
                ' Concatenating with "" yields an empty string rather than Nothing, so the code
                ' fields are written as text even when the box is blank.
                _W2Information.Field12_1Code = String.Concat(txtField12_1Code.Text, "")
                If txtField12_1.Text.Length > 0 Then _W2Information.Field12_1 = FormatNumber(txtField12_1.Text, 2) Else _W2Information.Field12_1 = Nothing
                _W2Information.Field12_2Code = String.Concat(txtField12_2Code.Text, "")
                If txtField12_2.Text.Length > 0 Then _W2Information.Field12_2 = FormatNumber(txtField12_2.Text, 2) Else _W2Information.Field12_2 = Nothing
                _W2Information.Field12_3Code = String.Concat(txtField12_3Code.Text, "")
                If txtField12_3.Text.Length > 0 Then _W2Information.Field12_3 = FormatNumber(txtField12_3.Text, 2) Else _W2Information.Field12_3 = Nothing
                _W2Information.Field12_4Code = String.Concat(txtField12_4Code.Text, "")
                If txtField12_4.Text.Length > 0 Then _W2Information.Field12_4 = FormatNumber(txtField12_4.Text, 2) Else _W2Information.Field12_4 = Nothing

                ' Check boxes are not mapped in number order: CheckBox2 feeds Field13_3 and
                ' CheckBox3 feeds Field13_2.
                _W2Information.Field13_1 = CheckBox1.Checked
                _W2Information.Field13_3 = CheckBox2.Checked
                _W2Information.Field13_2 = CheckBox3.Checked

                _W2Information.Field14_1Code = String.Concat(txtField14_1Code.Text, "")
                If txtField14_1.Text.Length > 0 Then _W2Information.Field14_1 = FormatNumber(txtField14_1.Text, 2) Else _W2Information.Field14_1 = Nothing
                _W2Information.Field14_2Code = String.Concat(txtField14_2Code.Text, "")
                If txtField14_2.Text.Length > 0 Then _W2Information.Field14_2 = FormatNumber(txtField14_2.Text, 2) Else _W2Information.Field14_2 = Nothing
                _W2Information.Field14_3Code = String.Concat(txtField14_3Code.Text, "")
                If txtField14_3.Text.Length > 0 Then _W2Information.Field14_3 = FormatNumber(txtField14_3.Text, 2) Else _W2Information.Field14_3 = Nothing
                _W2Information.Field14_4Code = String.Concat(txtField14_4Code.Text, "")
                If txtField14_4.Text.Length > 0 Then _W2Information.Field14_4 = FormatNumber(txtField14_4.Text, 2) Else _W2Information.Field14_4 = Nothing

                ' Boxes 15 and 20 are stored as plain text, not formatted as amounts.
                _W2Information.Field15_1 = String.Concat(txtField15_1.Text, "")
                _W2Information.Field15_2 = String.Concat(txtField15_2.Text, "")
                If txtField16_1.Text.Length > 0 Then _W2Information.Field16_1 = FormatNumber(txtField16_1.Text, 2) Else _W2Information.Field16_1 = Nothing
                If txtField16_2.Text.Length > 0 Then _W2Information.Field16_2 = FormatNumber(txtField16_2.Text, 2) Else _W2Information.Field16_2 = Nothing
                If txtField17_1.Text.Length > 0 Then _W2Information.Field17_1 = FormatNumber(txtField17_1.Text, 2) Else _W2Information.Field17_1 = Nothing
                If txtField17_2.Text.Length > 0 Then _W2Information.Field17_2 = FormatNumber(txtField17_2.Text, 2) Else _W2Information.Field17_2 = Nothing
                If txtField18_1.Text.Length > 0 Then _W2Information.Field18_1 = FormatNumber(txtField18_1.Text, 2) Else _W2Information.Field18_1 = Nothing
                If txtField18_2.Text.Length > 0 Then _W2Information.Field18_2 = FormatNumber(txtField18_2.Text, 2) Else _W2Information.Field18_2 = Nothing
                If txtField19_1.Text.Length > 0 Then _W2Information.Field19_1 = FormatNumber(txtField19_1.Text, 2) Else _W2Information.Field19_1 = Nothing
                If txtField19_2.Text.Length > 0 Then _W2Information.Field19_2 = FormatNumber(txtField19_2.Text, 2) Else _W2Information.Field19_2 = Nothing
                _W2Information.Field20_1 = String.Concat(txtField20_1.Text, "")
                _W2Information.Field20_2 = String.Concat(txtField20_2.Text, "")

                ' Stored as the current date in the machine's short date format, as a string.
                _W2Information.ChangedDate = Now.ToShortDateString

                _DBDataContext.SubmitChanges()

            End If

            ' Reached both after a save and when no row was found. Only an exception skips the
            ' close, so the user can correct the input and press OK again.
            Me.Close()
        Catch ex As Exception
            MsgBox("Exception occured: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


    ''' <summary>
    ''' Discards edits, since nothing is written to the database until UpdateInfo submits.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        UpdateInfo()
    End Sub

    Private Sub PR_W2View_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Turns Enter into Tab so the user moves to the next control in tab order instead of
        ' submitting.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Allows a minus sign, Backspace and anything Char.IsNumber accepts, and blocks every other
    ''' key, including the period. The shown code attaches it to no control through a Handles
    ''' clause.
    ''' </summary>
    Private Sub CheckBoxEntries(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Not ((e.KeyChar) = "-") And Not (e.KeyChar = ChrW(Keys.Back))) Then
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField7.KeyPress, txtField8.KeyPress, _
                                                                           txtField12_1.KeyPress, txtField12_2.KeyPress, txtField12_3.KeyPress, txtField12_4.KeyPress, _
                                                                           txtField14_1.KeyPress, txtField14_2.KeyPress, txtField14_3.KeyPress, txtField14_4.KeyPress, _
                                                                           txtField16_1.KeyPress, txtField16_2.KeyPress, txtField17_1.KeyPress, txtField17_2.KeyPress, _
                                                                           txtField18_1.KeyPress, txtField18_2.KeyPress, txtField19_1.KeyPress, txtField19_2.KeyPress, _
                                                                           txtField10.KeyPress, txtField11.KeyPress
        ' Allows digits, control characters (Backspace and clipboard shortcuts such as Ctrl+V) and
        ' periods. Several periods or pasted text can still get through, so the Leave handler
        ' below cleans up whatever reaches the box.
        If Not (Char.IsNumber(e.KeyChar) _
          OrElse Char.IsControl(e.KeyChar) _
          OrElse (e.KeyChar) = ("."c)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField7.Leave, txtField8.Leave, _
                                                                           txtField12_1.Leave, txtField12_2.Leave, txtField12_3.Leave, txtField12_4.Leave, _
                                                                           txtField14_1.Leave, txtField14_2.Leave, txtField14_3.Leave, txtField14_4.Leave, _
                                                                           txtField16_1.Leave, txtField16_2.Leave, txtField17_1.Leave, txtField17_2.Leave, _
                                                                           txtField18_1.Leave, txtField18_2.Leave, txtField19_1.Leave, txtField19_2.Leave, _
                                                                           txtField10.Leave, txtField11.Leave
        ' sender is typed Object, so Text is read and written late-bound, and the string is
        ' converted to Decimal implicitly.
        Dim _value As Decimal
        Try
            ' Empty or malformed text such as "1.2.3" fails this conversion, so the Catch clears
            ' the box. That way UpdateInfo sees an empty box and stores Nothing.
            _value = sender.Text
            ' Decimal.Round rounds halves to even. For example, 12.345 becomes 12.34 and 12.355
            ' becomes 12.36, and "f2" then writes "12.34" with no digit grouping.
            sender.Text = Decimal.Round(_value, 2).ToString("f2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

End Class
