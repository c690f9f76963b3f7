' Edits one stored W-2 record, chosen by m_W2FormID, through a ribbon form of text boxes, check
' boxes and two grids. On load it sets the visual style and gives the first column of both grids
' one shared lookup map. When an ID is present it also shows the form picture and fills the
' controls through RetrieveInfomation. Ok runs UpdateInfo, which loads the record again, copies
' every control into it, saves it and closes. Amount boxes accept only digits, control keys and
' periods while typing, and are rounded to two decimals when focus leaves them.
Partial Class PR_W2View_26

    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Set by the caller before the form loads; UpdateInfo uses it as the Id of the row to update,
    ''' and when it is Nothing the load skips the picture and data retrieval.
    ''' </summary>
    Friend m_W2FormID As String

    Private Sub PR_W2View_26_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Filled by Create_TTOC_Collection and then shared as the DataMap of column 0 in both
        ' grids, so those cells store keys but show the mapped display values.
        Dim TTOC_Dic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 0, False)

        Create_TTOC_Collection(TTOC_Dic)

        Me.C1FlexGrid9.Cols(0).DataMap = TTOC_Dic
        Me.C1FlexGrid10.Cols(0).DataMap = TTOC_Dic

        ' Only a Nothing ID is excluded here; an empty string still loads the picture and
        ' retrieves data.
        If m_W2FormID Is Nothing = False Then
            'Show the Picture

            Me.C1PictureBox1.BackgroundImage = Image.FromFile(g_strPayrollImagePath & "W26Picture.jpg")

            'Populate Information about the W2s'
            RetrieveInfomation()
        End If
    End Sub

    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            ' FirstOrDefault yields Nothing when no row has this Id, and the If below then skips
            ' every assignment.
            Dim PR_W2 = (From a In db.PR_W2Information
      Where a.Id = m_W2FormID
      Select a).FirstOrDefault


            If PR_W2 Is Nothing = False Then
                PR_W2.FieldVoid = Me.chkVoid.Checked
                ' An empty box stores Nothing instead of zero; otherwise FormatNumber gives two
                ' decimals, so 1234.5 becomes 1234.50, with group separators under default
                ' regional settings.
                If Me.txtField1.Text.Length > 0 Then PR_W2.Field1 = FormatNumber(Me.txtField1.Text, 2) Else PR_W2.Field1 = Nothing
                If Me.txtField2.Text.Length > 0 Then PR_W2.Field2 = FormatNumber(Me.txtField2.Text, 2) Else PR_W2.Field2 = Nothing
                If Me.txtField3.Text.Length > 0 Then PR_W2.Field3 = FormatNumber(Me.txtField3.Text, 2) Else PR_W2.Field3 = Nothing
                If Me.txtField4.Text.Length > 0 Then PR_W2.Field4 = FormatNumber(Me.txtField4.Text, 2) Else PR_W2.Field4 = Nothing
                If Me.txtField5.Text.Length > 0 Then PR_W2.Field5 = FormatNumber(Me.txtField5.Text, 2) Else PR_W2.Field5 = Nothing
                If Me.txtField6.Text.Length > 0 Then PR_W2.Field6 = FormatNumber(Me.txtField6.Text, 2) Else PR_W2.Field6 = Nothing
                If Me.txtField7.Text.Length > 0 Then PR_W2.Field7 = FormatNumber(Me.txtField7.Text, 2) Else PR_W2.Field7 = Nothing
                If Me.txtField8.Text.Length > 0 Then PR_W2.Field8 = FormatNumber(Me.txtField8.Text, 2) Else PR_W2.Field8 = Nothing
                If Me.txtField10.Text.Length > 0 Then PR_W2.Field10 = FormatNumber(Me.txtField10.Text, 2) Else PR_W2.Field10 = Nothing
                If Me.txtField11.Text.Length > 0 Then PR_W2.Field11 = FormatNumber(Me.txtField11.Text, 2) Else PR_W2.Field11 = Nothing
                ' Appending "" turns a Nothing text into an empty string, so the code columns get
                ' an empty string rather than Nothing.
                PR_W2.Field12_1Code = Me.txtField12_1Code.Text & ""
                If Me.txtField12_1.Text.Length > 0 Then PR_W2.Field12_1 = FormatNumber(Me.txtField12_1.Text, 2) Else PR_W2.Field12_1 = Nothing
                PR_W2.Field12_2Code = Me.txtField12_2Code.Text & ""
                If Me.txtField12_2.Text.Length > 0 Then PR_W2.Field12_2 = FormatNumber(Me.txtField12_2.Text, 2) Else PR_W2.Field12_2 = Nothing
                PR_W2.Field12_3Code = Me.txtField12_3Code.Text & ""
                If Me.txtField12_3.Text.Length > 0 Then PR_W2.Field12_3 = FormatNumber(Me.txtField12_3.Text, 2) Else PR_W2.Field12_3 = Nothing
                PR_W2.Field12_4Code = Me.txtField12_4Code.Text & ""
                If Me.txtField12_4.Text.Length > 0 Then PR_W2.Field12_4 = FormatNumber(Me.txtField12_4.Text, 2) Else PR_W2.Field12_4 = Nothing
                ' The mapping does not follow control order: CheckBox2 feeds Field13_3 and
                ' CheckBox3 feeds Field13_2.
                PR_W2.Field13_1 = Me.CheckBox1.Checked
                PR_W2.Field13_3 = Me.CheckBox2.Checked
                PR_W2.Field13_2 = Me.CheckBox3.Checked
                PR_W2.Field14_1Code = Me.txtField14_1Code.Text & ""
                If Me.txtField14_1.Text.Length > 0 Then PR_W2.Field14_1 = FormatNumber(Me.txtField14_1.Text, 2) Else PR_W2.Field14_1 = Nothing
                PR_W2.Field14_2Code = Me.txtField14_2Code.Text & ""
                If Me.txtField14_2.Text.Length > 0 Then PR_W2.Field14_2 = FormatNumber(Me.txtField14_2.Text, 2) Else PR_W2.Field14_2 = Nothing
                PR_W2.Field14_3Code = Me.txtField14_3Code.Text & ""
                If Me.txtField14_3.Text.Length > 0 Then PR_W2.Field14_3 = FormatNumber(Me.txtField14_3.Text, 2) Else PR_W2.Field14_3 = Nothing
                ' Reads the raw cell value at row 0, column 0, which is the stored key and not the
                ' text the DataMap displays.
                PR_W2.Field14b_1Code = C1FlexGrid9(0, 0)
                PR_W2.Field14b_2Code = C1FlexGrid10(0, 0)
                PR_W2.Field15_1 = Me.txtField15_1.Text & ""
                PR_W2.Field15_2 = Me.txtField15_2.Text & ""
                If Me.txtField16_1.Text.Length > 0 Then PR_W2.Field16_1 = FormatNumber(Me.txtField16_1.Text, 2) Else PR_W2.Field16_1 = Nothing
                If Me.txtField16_2.Text.Length > 0 Then PR_W2.Field16_2 = FormatNumber(Me.txtField16_2.Text, 2) Else PR_W2.Field16_2 = Nothing
                If Me.txtField17_1.Text.Length > 0 Then PR_W2.Field17_1 = FormatNumber(Me.txtField17_1.Text, 2) Else PR_W2.Field17_1 = Nothing
                If Me.txtField17_2.Text.Length > 0 Then PR_W2.Field17_2 = FormatNumber(Me.txtField17_2.Text, 2) Else PR_W2.Field17_2 = Nothing
                If Me.txtField18_1.Text.Length > 0 Then PR_W2.Field18_1 = FormatNumber(Me.txtField18_1.Text, 2) Else PR_W2.Field18_1 = Nothing
                If Me.txtField18_2.Text.Length > 0 Then PR_W2.Field18_2 = FormatNumber(Me.txtField18_2.Text, 2) Else PR_W2.Field18_2 = Nothing
                If Me.txtField19_1.Text.Length > 0 Then PR_W2.Field19_1 = FormatNumber(Me.txtField19_1.Text, 2) Else PR_W2.Field19_1 = Nothing
                If Me.txtField19_2.Text.Length > 0 Then PR_W2.Field19_2 = FormatNumber(Me.txtField19_2.Text, 2) Else PR_W2.Field19_2 = Nothing
                PR_W2.Field20_1 = Me.txtField20_1.Text & ""
                PR_W2.Field20_2 = Me.txtField20_2.Text & ""
                ' ToShortDateString drops the time of day, so only the current local date is
                ' recorded.
                PR_W2.ChangedDate = Now.ToShortDateString
                ' None of the assignments above reach the database until this call.
                db.SubmitChanges()
            End If


            ' The form closes even when no record matched; an exception skips this line, so the
            ' form stays open after the message.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        UpdateInfo()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab, so Enter moves focus to the next control.
    ''' </summary>
    Private Sub PR_W2View_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Allows "X", backspace and any character Char.IsNumber accepts, and marks every other key as
    ''' handled so it never reaches the control.
    ''' </summary>
    Private Sub CheckBoxEntries(sender As Object, e As KeyPressEventArgs)
        If Not e.KeyChar = "X" And Not e.KeyChar = ControlChars.Back Then
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks keys one at a time, so repeated periods or pasted text can still get in; the Leave
    ''' handler below then rounds the value or clears the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtField8.KeyPress, txtField7.KeyPress, txtField6.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField3.KeyPress, txtField2.KeyPress, txtField19_2.KeyPress, txtField19_1.KeyPress, txtField18_2.KeyPress, txtField18_1.KeyPress, txtField17_2.KeyPress, txtField17_1.KeyPress, txtField16_2.KeyPress, txtField16_1.KeyPress, txtField14_3.KeyPress, txtField14_2.KeyPress, txtField14_1.KeyPress, txtField12_4.KeyPress, txtField12_3.KeyPress, txtField12_2.KeyPress, txtField12_1.KeyPress, txtField11.KeyPress, txtField10.KeyPress, txtField1.KeyPress
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) And Not e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtField8.Leave, txtField7.Leave, txtField6.Leave, txtField5.Leave, txtField4.Leave, txtField3.Leave, txtField2.Leave, txtField19_2.Leave, txtField19_1.Leave, txtField18_2.Leave, txtField18_1.Leave, txtField17_2.Leave, txtField17_1.Leave, txtField16_2.Leave, txtField16_1.Leave, txtField14_3.Leave, txtField14_2.Leave, txtField14_1.Leave, txtField12_4.Leave, txtField12_3.Leave, txtField12_2.Leave, txtField12_1.Leave, txtField11.Leave, txtField10.Leave, txtField1.Leave
        Try
            ' sender is typed Object, so Text is reached by late binding, and CDec throws on text
            ' such as "", "." or "1.2.3".
            Dim dblAmount As Decimal = CDec(sender.Text)
            ' Decimal.Round rounds a midpoint to even, so 12.345 becomes 12.34 and 12.355 becomes
            ' 12.36; "f" then writes it in fixed-point form.
            sender.Text = Decimal.Round(dblAmount, 2).ToString("f")
        Catch
            ' Any text that fails to parse is cleared, which UpdateInfo later saves as Nothing.
            sender.Text = ""

        End Try
    End Sub

End Class
