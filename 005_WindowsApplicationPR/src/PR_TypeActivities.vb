' Provides a dialog form that creates or edits one payroll item, either a pay type or a pre-tax
' deduction, chosen by m_MyTypeCode, while m_MyTypeID decides between adding (Nothing) and
' updating the row with that Id. On load the form shows the controls for the chosen kind, fills
' the pre-tax combo boxes with defaults and, when editing, copies the stored row into the
' checkboxes and text boxes. The OK button dispatches to one of four save methods. Each copies the
' checkboxes back into boolean columns and also packs them into a digit string whose
' BinaryToDecimal result is stored in a single flag column. Both fields must be set by the caller
' before the form loads, since Load reads them to pick the controls and the data.
Imports System.Windows.Forms
Imports System.Data.SqlServerCe
Imports System.Linq
Imports System.Data.Linq.SqlClient

Class PR_TypeActivities
    ''' <summary>
    ''' Nothing means OK inserts a new row; any other value is the Id of the row to load and update.
    ''' For pay types Load also converts it with CDbl, so it must then hold numeric text.
    ''' </summary>
    Public m_MyTypeID As String = Nothing
    ''' <summary>
    ''' Selects pay type or pre-tax handling in Load and ActOk_Click; any other value loads no data,
    ''' and OK then does nothing.
    ''' </summary>
    Public m_MyTypeCode As AME_PR_Types
    ''' <summary>
    ''' Inserts a new pay type in two separate submits: the description row goes first, then the
    ''' PR_PayType row points to it through IdDescription. The form closes only if both submits
    ''' succeed; any exception is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub AddNewPayType()
        ''''''''''''''''''''''''''''''''''''''
        'steps
        ' 1. save a information record to PR_Descriptions
        ' 2. save a record based on descriptionID to PR_PayType
        ''''''''''''''''''''''''''''''''''''''
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)


            Dim infRecord As New PR_Descriptions
            With infRecord
                ' CodeID is 1 for descriptions written here and 5 for those written by
                ' AddNewPreTaxType.
                .CodeID = 1
            End With
            infRecord.Description = txtName.Text & ""
            db.PR_Descriptions.InsertOnSubmit(infRecord)
            ' Submitting here, before the pay type is built, is what lets infRecord.Id below carry
            ' the stored description's key. Because the inserts are separate submits, an exception
            ' in the second one leaves this description row already stored.
            db.SubmitChanges()

            Dim flagstr As String = String.Empty

            Dim NewPayTypeRecord As New PR_PayType
            With NewPayTypeRecord
                .IdDescription = infRecord.Id
                .AccrueVacation = IIf(CheckBox1.Checked = True, True, False)
                .FWT = IIf(CheckBox2.Checked = True, True, False)
                .FICA = IIf(CheckBox3.Checked = True, True, False)
                .MED = IIf(CheckBox4.Checked = True, True, False)
                .EFICA = IIf(CheckBox5.Checked = True, True, False)
                .EMED = IIf(CheckBox6.Checked = True, True, False)
                .FUTA = IIf(CheckBox7.Checked = True, True, False)
                .SWT = IIf(CheckBox8.Checked = True, True, False)
                .SDI = IIf(CheckBox9.Checked = True, True, False)
                .SUI = IIf(CheckBox10.Checked = True, True, False)
                .Local = IIf(CheckBox11.Checked = True, True, False)
                .OLocal = IIf(CheckBox12.Checked = True, True, False)
                .WC = IIf(CheckBox13.Checked = True, True, False)
                .FML = IIf(CheckBox14.Checked = True, True, False)
                ' AllowChange is set only when a row is created; the update methods leave the
                ' stored value as it is.
                .AllowChange = True

            End With
            ' Builds one digit per checkbox, leftmost first, in the fixed order FWT, FICA, FUTA,
            ' MED, SWT, SUI, SDI, Local, OLocal, EFICA, EMED, WC, AccrueVacation, FML, which is
            ' not the checkbox numbering. IIf gives 1 or 0, the assignment turns it into text, and
            ' later lines append. With only FWT and FML checked the string is 10000000000001, 14
            ' digits long.
            flagstr = IIf(CheckBox2.Checked = True, 1, 0)
            flagstr = IIf(CheckBox3.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox7.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox4.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox8.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox10.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox9.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox11.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox12.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox5.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox6.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox13.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox1.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox14.Checked = True, flagstr & 1, flagstr & 0)
            ' BinaryToDecimal receives the whole digit string and CInt stores its result.
            ' UpdatePayType builds the same string in the same order, so new and edited rows with
            ' the same checkboxes get the same PayTypeFlagInfo.
            NewPayTypeRecord.PayTypeFlagInfo = CInt(BinaryToDecimal(flagstr))
            ' CreateDate is stamped only on insert; the update methods stamp ChangedDate instead.
            NewPayTypeRecord.CreateDate = Now
            db.PR_PayType.InsertOnSubmit(NewPayTypeRecord)
            db.SubmitChanges()

            ' Reached only after the second SubmitChanges returns; an exception skips the close.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same two-step insert as AddNewPayType, but for PR_PreTaxDeduction, adding the tax
    ''' type, method, limit and W2 fields to the flags.
    ''' </summary>
    Private Sub AddNewPreTaxType()
        ''''''''''''''''''''''''''''''''''''''
        'steps
        ' 1. save a information record to PR_Descriptions
        ' 2. save a record based on descriptionID to PR_PreTaxDeduction
        ''''''''''''''''''''''''''''''''''''''
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim infRecord As New PR_Descriptions
            With infRecord
                .CodeID = 5
            End With
            infRecord.Description = txtName.Text & ""
            db.PR_Descriptions.InsertOnSubmit(infRecord)
            db.SubmitChanges()

            Dim flagstr As String = String.Empty

            Dim NewPayTypeRecord As New PR_PreTaxDeduction
            With NewPayTypeRecord
                .IdDescription = infRecord.Id
                .FWT = IIf(CheckBox2.Checked = True, True, False)
                .FICA = IIf(CheckBox3.Checked = True, True, False)
                .MED = IIf(CheckBox4.Checked = True, True, False)
                .EFICA = IIf(CheckBox5.Checked = True, True, False)
                .EMED = IIf(CheckBox6.Checked = True, True, False)
                .FUTA = IIf(CheckBox7.Checked = True, True, False)
                .SWT = IIf(CheckBox8.Checked = True, True, False)
                .SDI = IIf(CheckBox9.Checked = True, True, False)
                .SUI = IIf(CheckBox10.Checked = True, True, False)
                .Local = IIf(CheckBox11.Checked = True, True, False)
                .OLocal = IIf(CheckBox12.Checked = True, True, False)
                .WC = IIf(CheckBox13.Checked = True, True, False)
                .FML = IIf(CheckBox14.Checked = True, True, False)
                ' Commas are stripped because the Leave handler formats the amount with group
                ' separators. Val then reads the leading number, so "1,234.50" becomes 1234.5 and
                ' an empty box becomes 0.
                .Limit = Val(Replace(TextBox1.Text, ",", ""))
                .AllowChange = True
            End With
            With NewPayTypeRecord
                ' The stored codes are list positions, so their meaning depends on the order in
                ' which GetListPreTaxType and GetListPreTaxHandlingMethod fill the lists. With no
                ' selection, SelectedIndex is -1 and -1 is stored.
                .TaxType = CShort(ComboBox1.SelectedIndex)
                .TaxMethod = CShort(ComboBox2.SelectedIndex)
                ' W2Field2 doubles as a marker: PreTaxTypeRetrieveInfomation compares it with
                ' these exact strings to choose the radio button and where W2Field1 goes back.
                ' With neither button checked, both fields are blank.
                If RadioButton1.Checked = True Then
                    .W2Field1 = ComboBox3.Text
                    .W2Field2 = "Fed Deg W2 Box"
                ElseIf RadioButton2.Checked = True Then
                    .W2Field1 = TextBox2.Text & ""
                    .W2Field2 = "Customer Defined"
                Else
                    .W2Field1 = ""
                    .W2Field2 = ""
                End If

            End With
            ' Uses the pay type digit order minus AccrueVacation, so FML is the 13th and last
            ' digit here rather than the 14th. With only FWT and FML checked the string is
            ' 1000000000001.
            flagstr = IIf(CheckBox2.Checked = True, 1, 0)
            flagstr = IIf(CheckBox3.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox7.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox4.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox8.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox10.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox9.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox11.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox12.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox5.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox6.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox13.Checked = True, flagstr & 1, flagstr & 0)
            flagstr = IIf(CheckBox14.Checked = True, flagstr & 1, flagstr & 0)
            NewPayTypeRecord.PreTaxFlagInfo = CInt(BinaryToDecimal(flagstr))
            NewPayTypeRecord.CreateDate = Now
            db.PR_PreTaxDeduction.InsertOnSubmit(NewPayTypeRecord)
            db.SubmitChanges()
            Me.Close()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Errors here are shown in a message box, like the add methods.
    ''' </summary>
    Private Sub UpdatePayType()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim Selected_ID As String = m_MyTypeID

            Dim flagstr As String = String.Empty

            ' First throws if no row matches, and the Catch then shows it and leaves the form open with
            ' nothing saved. So the IsNot Nothing check never sees Nothing.
            Dim UpdateData = (From bg In db.PR_PayType
                              Where bg.Id.Equals(Selected_ID)).First()


            If UpdateData IsNot Nothing Then
                ' Changing the description through the PR_Descriptions association lets the single
                ' SubmitChanges below write both the name and the flags. When Load has disabled
                ' txtName, this writes back the loaded name unchanged.
                UpdateData.PR_Descriptions.Description = txtName.Text & ""

                UpdateData.AccrueVacation = IIf(CheckBox1.Checked = True, True, False)
                UpdateData.FWT = IIf(CheckBox2.Checked = True, True, False)
                UpdateData.FICA = IIf(CheckBox3.Checked = True, True, False)
                UpdateData.MED = IIf(CheckBox4.Checked = True, True, False)
                UpdateData.EFICA = IIf(CheckBox5.Checked = True, True, False)
                UpdateData.EMED = IIf(CheckBox6.Checked = True, True, False)
                UpdateData.FUTA = IIf(CheckBox7.Checked = True, True, False)
                UpdateData.SWT = IIf(CheckBox8.Checked = True, True, False)
                UpdateData.SDI = IIf(CheckBox9.Checked = True, True, False)
                UpdateData.SUI = IIf(CheckBox10.Checked = True, True, False)
                UpdateData.Local = IIf(CheckBox11.Checked = True, True, False)
                UpdateData.OLocal = IIf(CheckBox12.Checked = True, True, False)
                UpdateData.WC = IIf(CheckBox13.Checked = True, True, False)
                UpdateData.FML = IIf(CheckBox14.Checked = True, True, False)

                ' Must keep the order used in AddNewPayType so PayTypeFlagInfo is built the same
                ' way for new and edited rows.
                flagstr = IIf(CheckBox2.Checked = True, 1, 0)
                flagstr = IIf(CheckBox3.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox7.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox4.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox8.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox10.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox9.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox11.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox12.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox5.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox6.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox13.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox1.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox14.Checked = True, flagstr & 1, flagstr & 0)
                UpdateData.PayTypeFlagInfo = CInt(BinaryToDecimal(flagstr))
                ' Only ChangedDate is stamped; CreateDate keeps its insert value.
                UpdateData.ChangedDate = Now
                db.SubmitChanges()
                Me.Close()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Edits an existing pre-tax deduction the way UpdatePayType edits a pay type: one lookup by
    ''' m_MyTypeID, changes applied to the tracked row and its description, one SubmitChanges, then
    ''' close. Errors go to a message box and the form stays open.
    ''' </summary>
    Private Sub UpdatePreTaxType()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim Selected_ID As String = m_MyTypeID

            Dim flagstr As String = String.Empty

            Dim UpdateData = (From lc In db.PR_PreTaxDeduction
                             Where lc.Id.Equals(Selected_ID)).First()

            If UpdateData IsNot Nothing Then
                UpdateData.PR_Descriptions.Description = txtName.Text & ""
                UpdateData.FWT = IIf(CheckBox2.Checked = True, True, False)
                UpdateData.FICA = IIf(CheckBox3.Checked = True, True, False)
                UpdateData.MED = IIf(CheckBox4.Checked = True, True, False)
                UpdateData.EFICA = IIf(CheckBox5.Checked = True, True, False)
                UpdateData.EMED = IIf(CheckBox6.Checked = True, True, False)
                UpdateData.FUTA = IIf(CheckBox7.Checked = True, True, False)
                UpdateData.SWT = IIf(CheckBox8.Checked = True, True, False)
                UpdateData.SDI = IIf(CheckBox9.Checked = True, True, False)
                UpdateData.SUI = IIf(CheckBox10.Checked = True, True, False)
                UpdateData.Local = IIf(CheckBox11.Checked = True, True, False)
                UpdateData.OLocal = IIf(CheckBox12.Checked = True, True, False)
                UpdateData.WC = IIf(CheckBox13.Checked = True, True, False)
                UpdateData.FML = IIf(CheckBox14.Checked = True, True, False)

                With UpdateData
                    .TaxType = CShort(ComboBox1.SelectedIndex)
                    .TaxMethod = CShort(ComboBox2.SelectedIndex)
                    If RadioButton1.Checked = True Then
                        .W2Field1 = ComboBox3.Text
                        .W2Field2 = "Fed Deg W2 Box"
                    ElseIf RadioButton2.Checked = True Then
                        .W2Field1 = TextBox2.Text & ""
                        .W2Field2 = "Customer Defined"
                    Else
                        .W2Field1 = ""
                        .W2Field2 = ""
                    End If
                    ' Commas are stripped again, since TextBox1 holds either the n2-formatted text
                    ' left by the Leave handler or the raw value copied in when loading.
                    .Limit = Val(Replace(TextBox1.Text, ",", ""))
                End With
                flagstr = IIf(CheckBox2.Checked = True, 1, 0)
                flagstr = IIf(CheckBox3.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox7.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox4.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox8.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox10.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox9.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox11.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox12.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox5.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox6.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox13.Checked = True, flagstr & 1, flagstr & 0)
                flagstr = IIf(CheckBox14.Checked = True, flagstr & 1, flagstr & 0)
                UpdateData.PreTaxFlagInfo = CInt(BinaryToDecimal(flagstr))
                UpdateData.ChangedDate = Now
                db.SubmitChanges()
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

    ''' <summary>
    ''' Routes OK by kind and by whether an Id was given. Each save method closes the form itself on
    ''' success, so after a failed save the user can correct the fields and press OK again.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click

        Select Case m_MyTypeCode
            Case AME_PR_Types.g_PAY_TYPE
                If m_MyTypeID IsNot Nothing Then
                    UpdatePayType()
                Else
                    AddNewPayType()
                End If

            Case AME_PR_Types.g_PRE_DEDUCTION
                If m_MyTypeID IsNot Nothing Then
                    UpdatePreTaxType()
                Else
                    AddNewPreTaxType()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Closes without writing anything, since only the OK path calls the save methods.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the stored pay type into the controls. The empty Catch means any failure, including
    ''' First finding no row, leaves the controls at their previous values without a message.
    ''' </summary>
    Private Sub PayTypeRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim Selected_ID As String = m_MyTypeID
            Dim activeRecord = (From dc In db.PR_PayType
                     Where dc.Id.Equals(Selected_ID)).First()
            If activeRecord IsNot Nothing Then
                txtID.Text = activeRecord.Id
                txtName.Text = activeRecord.PR_Descriptions.Description
                CheckBox1.Checked = activeRecord.AccrueVacation
                CheckBox2.Checked = activeRecord.FWT
                CheckBox3.Checked = activeRecord.FICA
                CheckBox4.Checked = activeRecord.MED
                CheckBox5.Checked = activeRecord.EFICA
                CheckBox6.Checked = activeRecord.EMED
                CheckBox7.Checked = activeRecord.FUTA
                CheckBox8.Checked = activeRecord.SWT
                CheckBox9.Checked = activeRecord.SDI
                CheckBox10.Checked = activeRecord.SUI
                CheckBox11.Checked = activeRecord.Local
                CheckBox12.Checked = activeRecord.OLocal
                CheckBox13.Checked = activeRecord.WC
                ' When FML is Nothing, CheckBox14 keeps its current state, and a later save writes
                ' that state as a True or False value.
                If IsNothing(activeRecord.FML) = False Then
                    CheckBox14.Checked = activeRecord.FML
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does for pre-tax rows what PayTypeRetrieveInfomation does for pay types, adding the combo
    ''' indexes, limit and W2 choice. It runs after Load has filled the lists and set default
    ''' indexes, so stored values replace those defaults.
    ''' </summary>
    Private Sub PreTaxTypeRetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim Selected_ID As String = m_MyTypeID
            Dim activeRecord = (From dc In db.PR_PreTaxDeduction
                     Where dc.Id.Equals(Selected_ID)).First()

            If activeRecord IsNot Nothing Then
                txtID.Text = activeRecord.Id
                txtName.Text = activeRecord.PR_Descriptions.Description
                CheckBox2.Checked = activeRecord.FWT
                CheckBox3.Checked = activeRecord.FICA
                CheckBox4.Checked = activeRecord.MED
                CheckBox5.Checked = activeRecord.EFICA
                CheckBox6.Checked = activeRecord.EMED
                CheckBox7.Checked = activeRecord.FUTA
                CheckBox8.Checked = activeRecord.SWT
                CheckBox9.Checked = activeRecord.SDI
                CheckBox10.Checked = activeRecord.SUI
                CheckBox11.Checked = activeRecord.Local
                CheckBox12.Checked = activeRecord.OLocal
                CheckBox13.Checked = activeRecord.WC
                If IsNothing(activeRecord.FML) = False Then
                    CheckBox14.Checked = activeRecord.FML
                End If

                ' The stored value must be a valid position in the list Load filled. An
                ' out-of-range value throws, the empty Catch swallows it, and the fields below
                ' stay unloaded.
                ComboBox1.SelectedIndex = activeRecord.TaxType
                ComboBox2.SelectedIndex = activeRecord.TaxMethod
                ' Shown as stored, without n2 formatting, until the user leaves TextBox1.
                TextBox1.Text = activeRecord.Limit

                ' Only the two marker strings written by the save methods select a radio button.
                ' Any other W2Field2, blank included, leaves the radio buttons and W2 inputs as
                ' Load set them.
                If activeRecord.W2Field2 = "Fed Deg W2 Box" Then
                    ComboBox3.Text = activeRecord.W2Field1
                    RadioButton1.Checked = True
                ElseIf activeRecord.W2Field2 = "Customer Defined" Then
                    TextBox2.Text = activeRecord.W2Field1
                    RadioButton2.Checked = True
                End If
            End If
            ComboBox2.SelectedIndex = activeRecord.TaxMethod
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets up the controls for the chosen kind before loading data. A new deduction starts with
    ''' the first tax type, the first W2 code and the third handling method; an edited one has these
    ''' replaced by its stored values.
    ''' </summary>
    Private Sub PayTypeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Select Case m_MyTypeCode
            Case AME_PR_Types.g_PAY_TYPE
                CheckBox1.Visible = True
                If m_MyTypeID IsNot Nothing Then

                    ' Pay types whose Id is numerically 12 or less keep their name read-only. CDbl
                    ' throws here, outside any Try, if the Id text is not numeric.
                    If CDbl(m_MyTypeID) <= 12 Then
                        txtName.Enabled = False
                    End If
                    PayTypeRetrieveInfomation()
                End If
            Case AME_PR_Types.g_PRE_DEDUCTION
                Panel2.Visible = True
                CheckBox1.Visible = False
                Call GetListPreTaxType(ComboBox1)
                ComboBox1.SelectedIndex = 0
                Call GetListPreTaxBox12Code(ComboBox3)
                ComboBox3.SelectedIndex = 0

                Call GetListPreTaxHandlingMethod(ComboBox2)
                ' Index 2 requires GetListPreTaxHandlingMethod to add at least three items;
                ' otherwise setting it throws.
                ComboBox2.SelectedIndex = 2
                If m_MyTypeID IsNot Nothing Then
                    PreTaxTypeRetrieveInfomation()

                End If
        End Select
    End Sub
    ''' <summary>
    ''' Allows only digits, control keys such as Backspace, and the period in the limit box. Commas
    ''' and minus signs are rejected, but several periods can still be typed, and the Leave handler
    ''' then clears the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsNumber(CChar(e.KeyChar)) = False And Char.IsControl(CChar(e.KeyChar)) = False And e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Rounds the limit to two decimals with group separators when focus leaves. Decimal.Round
    ''' rounds halves to even, so 1234.565 shows as 1,234.56. Text that CDec cannot convert, an
    ''' empty box included, leaves the box blank.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            Dim old_Value As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(old_Value, 2).ToString("n2")

        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

End Class
