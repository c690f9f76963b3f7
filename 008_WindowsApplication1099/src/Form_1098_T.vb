' Edits one 1098-T entry in the Main_1099 table through LINQ to SQL, for either a new record or an
' existing one. Load sets the form image and hides retired inputs for the tax year, fills the
' box-number list, then RetrieveInfomation shows the company and vendor details and, for an
' existing entry, the saved values. OK sends control to AddNewInfo or UpdateInfo according to the
' global g_blnAddNewInformation, and each closes the form only after SubmitChanges succeeds. The
' year, vendor, entry id and connection string all come from globals that must be set before the
' form opens, and amount boxes are filtered while typing and rounded when focus leaves.
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq.Mapping
Imports System.Xml.Serialization

Imports C1.C1Report
Imports System.Drawing.Printing
Imports System.Data.SqlClient


Friend Class Form_1098_T
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Add New record"
    ''' <summary>
    ''' Builds a new row from the controls and the globals, then inserts it with a fresh context. If
    ''' no box number is selected, SelectedItem is Nothing and ToString throws, so the Catch shows
    ''' the message and the form stays open for correction.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            '-------------------------------------------------------
            Dim myDataContext As MyDatabaseContext
            myDataContext = New MyDatabaseContext(g_strConnectionString)
            '-------------------------------------------------------
            Dim newEntry As New Main_1099
            newEntry.VendorID = CInt(g_MyVendorID)

            newEntry.Year = g_strYear

            newEntry.Type1099 = g_My1099Form
            newEntry.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""

            ' Void and Corrected are stored as 1 or 0, and RetrieveInfomation assigns them
            ' straight back to Checked, where 1 becomes True.
            newEntry.Void = IIf(chkVoid.Checked = True, 1, 0)
            newEntry.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

            newEntry.Field1 = txtField1.Text
            newEntry.Field4 = txtField4.Text
            newEntry.Field5 = txtField5.Text
            newEntry.Field6 = txtField6.Text

            ' Checkbox fields are stored as "X" or an empty string, and RetrieveInfomation treats
            ' only "X" as checked.
            newEntry.Field7 = IIf(CheckBox2.Checked = True, "X", "")
            newEntry.Field8 = IIf(CheckBox3.Checked = True, "X", "")
            newEntry.Field9 = IIf(CheckBox4.Checked = True, "X", "")

            newEntry.Field10 = txtField10.Text

            With newEntry

                ' Field2 is written only for years before 2018, and Load hides txtField2 for 2020
                ' through 2025, so later entries leave this column unset.
                If g_strYear < 2018 Then
                    .Field2 = txtField2.Text
                End If

                If g_strYear < 2019 Then
                    .Field3 = IIf(CheckBox1.Checked = True, "X", "")
                End If

                ' Only VendorBoxAmount carries money, taken from whichever box is selected. The
                ' federal and total amounts are zeroed here and again in UpdateInfo.
                .Payroll = False
                .FederalAmount = 0
                .VendorBoxAmount = Me.GetBoxAmount
                .TotalAmount = 0
                .CreateDate = Now
            End With

            ' InsertOnSubmit only queues the row and SubmitChanges writes it. If the write throws,
            ' Close is skipped and the user can retry.
            myDataContext.Main_1099.InsertOnSubmit(newEntry)
            myDataContext.SubmitChanges()

            Me.Close()

        Catch ex As Exception
            'show the error.
            MsgBox("Add New record failed!" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the value of the text box that matches the selected box number. For example, box "4"
    ''' with txtField4 showing "250.00" gives 250, while a checkbox box such as "7" matches no case
    ''' and gives 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim myDecimal As Decimal = 0

        ' Only amount boxes are matched; any other box number gives 0, and ToDecimal reads empty text
        ' as 0.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                myDecimal = ToDecimal(txtField1.Text)
            Case "2"
                myDecimal = ToDecimal(txtField2.Text)
            Case "4"
                myDecimal = ToDecimal(txtField4.Text)
            Case "5"
                myDecimal = ToDecimal(txtField5.Text)
            Case "6"
                myDecimal = ToDecimal(txtField6.Text)
            Case "10"
                myDecimal = ToDecimal(txtField10.Text)

        End Select

        Return myDecimal
    End Function

#End Region

#Region "Update record"
    ''' <summary>
    ''' Reloads the row by g_My1099EntriesID in a new tracking context, copies the controls onto it
    ''' and submits. VendorID, Year, Type1099 and Payroll are left as stored. When no row matches,
    ''' First throws, so control goes to the Catch rather than skipping the If, and the form stays
    ''' open.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            '-------------------------------------------------------
            Dim q_vendor As Main_1099
            Dim myDataContext As MyDatabaseContext
            myDataContext = New MyDatabaseContext(g_strConnectionString)

            '-------------------------------------------------------
            Dim paramValueID As Long = g_My1099EntriesID

            q_vendor = (From c In myDataContext.Main_1099 Where c.Id = paramValueID).First

            If q_vendor IsNot Nothing Then

                ' The context tracks each property set on the fetched row, so SubmitChanges sends
                ' an update for just these columns.
                q_vendor.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                q_vendor.Void = IIf(chkVoid.Checked = True, 1, 0)
                q_vendor.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                q_vendor.Field1 = txtField1.Text

                'If year is 2018, 2020, the txtField2 is not visible any more.
                If g_strYear < 2018 Then
                    q_vendor.Field2 = txtField2.Text
                End If

                'In 2018, the CheckBox1 is not visible any more.
                If g_strYear < 2019 Then
                    q_vendor.Field3 = IIf(CheckBox1.Checked = True, "X", "")
                End If

                q_vendor.Field4 = txtField4.Text
                q_vendor.Field5 = txtField5.Text
                q_vendor.Field6 = txtField6.Text

                q_vendor.Field7 = IIf(CheckBox2.Checked = True, "X", "")
                q_vendor.Field8 = IIf(CheckBox3.Checked = True, "X", "")
                q_vendor.Field9 = IIf(CheckBox4.Checked = True, "X", "")

                q_vendor.Field10 = txtField10.Text
                q_vendor.FederalAmount = 0
                q_vendor.VendorBoxAmount = Me.GetBoxAmount
                q_vendor.TotalAmount = 0
                q_vendor.ChangedDate = Now

                myDataContext.SubmitChanges()

            End If

            'Change g_blnAddNewInformation to False
            g_blnAddNewInformation = False

            ' Closing happens even when the If body was skipped, but only if nothing earlier
            ' threw.
            Me.Close()

        Catch ex As Exception
            'show the error.
            MsgBox("Update record failed!" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
#End Region

    'If g_blnAddNewInformation = False, then we will update information,
    'private sub RetrieveInfomation() ---- be called in Sub Form_1098_T_Load
    '----------------------------------------------------------------------
    'private function GetBoxAmount() As Decimal -----be called in both ADDNEW and UpdateInfo

    Private Sub RetrieveInfomation()
        ' Fills the read-only company and vendor boxes from integer-keyed Hashtables, then loads
        ' the saved entry. The failure path here also sets up the add-new case.
        Try

            'Retrieve the company information
            'Create the Hashtable object
            Dim ht As New Hashtable
            Call Module_1099.RetrieveCompanyInfomation(ht)
            ' Company entry 2 is not shown. Entries 5, 6 and 7 are joined as "a, b c" for the
            ' third address line.
            txtFederalID.Text = ht(0)

            txtName.Text = ht(1)
            txtAddress1.Text = ht(3)
            txtAddress2.Text = ht(4)
            txtAddress3.Text = ht(5) & ", " & ht(6) & " " & ht(7)

            txtPhone.Text = ht(8)

            'Get vendor infomation
            'Create the Hashtable object
            Dim ht_vendor As New Hashtable
            Call Module_1099.RetrieveVendorInfomation(ht_vendor)

            txtVendorID.Text = ht_vendor(0)

            txtVendorName.Text = ht_vendor(1)
            txtVendorFederalID.Text = ht_vendor(2)

            txtVendorAddress1.Text = ht_vendor(3)
            txtVendorAddress2.Text = ht_vendor(4)
            txtVendorAddress3.Text = ht_vendor(5) + ", " + ht_vendor(6) + " " + ht_vendor(7)


            '-------------------------------------------------------
            Dim q_vendor As Main_1099
            Dim myDataContext As MyDatabaseContext
            myDataContext = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; UpdateInfo fetches the row again
            ' with its own tracking context.
            myDataContext.ObjectTrackingEnabled = False

            '-------------------------------------------------------
            Dim paramValueID As Long = g_My1099EntriesID

            ' If a row with g_My1099EntriesID exists, the try completes and the flag is set False,
            ' so OK will update even if the form was opened for adding. If no row exists, First
            ' throws and the flag keeps its value.
            q_vendor = (From c In myDataContext.Main_1099 Where c.Id = paramValueID).First

            If q_vendor IsNot Nothing Then

                cmbBoxNumber.Text = q_vendor.BoxNumber
                chkVoid.Checked = q_vendor.Void
                chkCorrected.Checked = q_vendor.Corrected
                txtField1.Text = q_vendor.Field1

                'If year is 2018, 2020, the txtField2 is not visible any more.
                If g_strYear < 2018 Then
                    txtField2.Text = q_vendor.Field2
                End If

                'In 2018, the CheckBox1 is not visible any more.
                If g_strYear < 2019 Then
                    ' Field3 exists only for years before 2019, matching the condition used when
                    ' saving.
                    CheckBox1.Checked = IIf(q_vendor.Field3 = "X", True, False)
                End If

                txtField4.Text = q_vendor.Field4
                txtField5.Text = q_vendor.Field5
                txtField6.Text = q_vendor.Field6

                CheckBox2.Checked = IIf(q_vendor.Field7 = "X", True, False)
                CheckBox3.Checked = IIf(q_vendor.Field8 = "X", True, False)
                CheckBox4.Checked = IIf(q_vendor.Field9 = "X", True, False)

                txtField10.Text = q_vendor.Field10
            End If

            'Change g_blnAddNewInformation to False
            g_blnAddNewInformation = False

        Catch ex As Exception

            ' In update mode a failed load disables OK so that a partly loaded form cannot
            ' overwrite the row. In add mode a missing row is expected, so no message is shown.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Selects the first box for a new entry. This needs the list that Load fills before
            ' calling this method.
            cmbBoxNumber.SelectedIndex = 0
        End Try


    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab, so pressing Enter moves focus to the next control instead of
    ''' submitting.
    ''' </summary>
    Private Sub Form_1098_T_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Send a TAB KEY, it will act like the person press tab key at the key board
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the box list must be filled before RetrieveInfomation sets cmbBoxNumber.Text
    ''' or SelectedIndex. Years outside 2020 to 2025 keep the designer's image and visible controls.
    ''' </summary>
    Private Sub Form_1098_T_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        Select Case g_strYear

            Case 2025

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_25
                Me.txtField2.Visible = False
                ' Clearing the hidden box keeps a stale value from being shown; saving already
                ' skips Field2 for these years.
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False
            Case 2024

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_24
                Me.txtField2.Visible = False
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False
            Case 2023

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_23
                Me.txtField2.Visible = False
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False
            Case 2022
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_22
                Me.txtField2.Visible = False
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False
            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_21
                Me.txtField2.Visible = False
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False
            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_20
                Me.txtField2.Visible = False
                Me.txtField2.Text = ""

                Me.CheckBox1.Visible = False

        End Select

        ' Loads the valid box numbers for the current form type into the combo box, which
        ' AddNewInfo, UpdateInfo and GetBoxAmount read from.
        Call Module_1099.Get1099BoxNumberList(Me.cmbBoxNumber, g_My1099Form)

        'Retrieve the information

        Call Me.RetrieveInfomation()

    End Sub


    ''' <summary>
    ''' The global flag chooses the action and may have been changed by RetrieveInfomation during
    ''' Load.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        'Add the new information
        If g_blnAddNewInformation Then
            Call Me.AddNewInfo()

        Else
            'Update the text
            Call Me.UpdateInfo()

        End If


    End Sub

    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, and the period. Repeated periods or
    ''' pasted text still get in, and the Leave handler cleans them up.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField10.KeyPress
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub


    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField10.Leave
        Try
            ' Sender is Object, so Text is resolved late. Empty text or something like "1.2.3"
            ' makes CDec throw.
            Dim decValue As Decimal = CDec(sender.Text)
            ' F2 rounds to two places without group separators, which Val would stop at, e.g.
            ' 1234.567 becomes "1234.57".
            sender.Text = Math.Round(decValue, 2).ToString("F2")

        Catch
            ' A box that cannot be read as a number is cleared, and GetBoxAmount then reads it as
            ' 0.
            sender.Text = ""
        End Try
    End Sub

End Class
