' Edits one entry row of the Main_1099 table for the current vendor and year. On load, the form
' picks the background image for g_strYear, fills the box list, and shows company and vendor
' details. It then reads the saved row for g_My1099EntriesID into the controls. When OK is
' clicked, g_blnAddNewInformation decides whether the form inserts a new row or updates that row,
' and the form then closes. The amount box txtField1 limits typed keys, is shown as dollars once
' focus leaves it, and is read back as a decimal when saving.
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D

Friend Class Form_1098_E
    ''' <summary>
    ''' Builds a new row from the controls and the global vendor, year and form type, submits it and
    ''' closes the form. Any failure, such as no box being selected (SelectedItem is Nothing), shows
    ''' the message and leaves the form open.
    ''' </summary>
    Private Sub AddNewInfo()

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim insertNewRecord As New Main_1099

            '#####   INSERT INTO MAIN LIST

            insertNewRecord.VendorID = g_MyVendorID
            insertNewRecord.Year = g_strYear
            insertNewRecord.Type1099 = g_My1099Form
            insertNewRecord.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' Void and Corrected are stored as 1 or 0, and Field2 as "X" or "". RetrieveInfomation
            ' turns "X" back into a checked box.
            insertNewRecord.Void = IIf(chkVoid.Checked = True, 1, 0)
            insertNewRecord.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            ' Field1 keeps the formatted text, such as "$1,234.5", while the amount fields below
            ' get the number read from it.
            insertNewRecord.Field1 = txtField1.Text
            insertNewRecord.Field2 = IIf(CheckBox1.Checked = True, "X", "")

            With insertNewRecord
                .Payroll = False
                .FederalAmount = 0
                ' Removes the "$" the Leave handler adds and reads the rest in the current culture,
                ' as Leave formats it, so "$1,234.5" is read as 1234.5. An empty box gives 0.
                .VendorBoxAmount = ToDecimal(txtField1.Text.Replace("$", ""))
                .TotalAmount = ToDecimal(txtField1.Text.Replace("$", ""))
                .CreateDate = Now
            End With

            db.Main_1099.InsertOnSubmit(insertNewRecord)

            db.SubmitChanges()

            Me.Close()

        Catch ex As Exception
            MsgBox("Saving Box 1 Information error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the row whose Id is g_My1099EntriesID in a tracking context, overwrites the box,
    ''' flags, text and amounts, stamps ChangedDate, and submits. If no row matches, First throws,
    ''' so the Catch shows the message and the form stays open.
    ''' </summary>
    Private Sub UpdateInfo()

        Try

            Dim entryId As Long
            Dim db As New MyDatabaseContext(g_strConnectionString)

            entryId = g_My1099EntriesID
            Dim updateNewRecord As Main_1099 = _
            (From c As Main_1099 In db.Main_1099 Where c.Id.Equals(entryId)).First
            If updateNewRecord IsNot Nothing Then
                updateNewRecord.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                updateNewRecord.Void = IIf(chkVoid.Checked = True, 1, 0)
                updateNewRecord.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                updateNewRecord.Field1 = txtField1.Text
                updateNewRecord.Field2 = IIf(CheckBox1.Checked = True, "X", "")
                updateNewRecord.FederalAmount = 0
                updateNewRecord.VendorBoxAmount = ToDecimal(txtField1.Text.Replace("$", ""))
                updateNewRecord.TotalAmount = ToDecimal(txtField1.Text.Replace("$", ""))
                updateNewRecord.ChangedDate = Now
                db.SubmitChanges()
            End If
            Me.Close()

        Catch ex As Exception
            MsgBox("Saving Box 1 Information error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim entryId As Long

            Dim hashCompanyTable As New Hashtable

            ' The two lookups fill the tables under the Integer keys of g and c, which are
            ' declared at the end of this class.
            Call RetrieveCompanyInfomation(hashCompanyTable)

            Me.txtFederalID.Text = hashCompanyTable(g.Federal_TIN)
            Me.txtName.Text = hashCompanyTable(g.BusinessName)
            Me.txtAddress1.Text = hashCompanyTable(g.Address1)
            Me.txtAddress2.Text = hashCompanyTable(g.Address2)
            ' Joins the parts as "City, ST Zip", so a missing part still leaves the comma and
            ' space.
            Me.txtAddress3.Text = hashCompanyTable(g.City) & ", " & hashCompanyTable(g.State) & " " & hashCompanyTable(g.ZipCode)
            Me.txtPhone.Text = hashCompanyTable(g.Phone)

            Dim hashVendorTable As New Hashtable
            Call RetrieveVendorInfomation(hashVendorTable)
            Me.txtVendorID.Text = hashVendorTable(c.vendorid)
            Me.txtVendorName.Text = hashVendorTable(c.supplieName)
            Me.txtVendorFederalID.Text = hashVendorTable(c.fein)
            Me.txtVendorAddress1.Text = hashVendorTable(c.streetno)
            Me.txtVendorAddress2.Text = hashVendorTable(c.address1)
            Me.txtVendorAddress3.Text = hashVendorTable(c.city) + ", " + hashVendorTable(c.state) + " " + hashVendorTable(c.zip)

            '' This is for Query the Database
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The row is only read here, so change tracking is turned off.
            db.ObjectTrackingEnabled = False
            entryId = g_My1099EntriesID
            ' If no row has this Id, as can happen for a new entry, First throws and the Catch
            ' below handles it.
            Dim m1099Record As Main_1099 = (From c As Main_1099 In db.Main_1099 Where c.Id.Equals(entryId)).First
            If Not m1099Record Is Nothing Then
                cmbBoxNumber.Text = m1099Record.BoxNumber
                ' The stored 1 or 0 converts to a Boolean, and any nonzero value checks the box.
                chkVoid.Checked = m1099Record.Void
                chkCorrected.Checked = m1099Record.Corrected
                txtField1.Text = m1099Record.Field1
                CheckBox1.Checked = IIf(m1099Record.Field2 = "X", True, False)

            End If
            ' This line is reached only after the row was read, so OK will update that row even if
            ' the form was opened to add one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In edit mode a failed load is reported and OK is disabled, so empty controls cannot
            ' be saved over the row. In add mode, no row is expected, so nothing is shown.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            cmbBoxNumber.SelectedIndex = 0
        End Try

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1098_E_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus like Tab does.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub Form_1098_E_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only the years 2020 to 2025 choose an image, and any other year keeps the existing
        ' background.
        Select Case g_strYear
            Case 2025
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_25
            Case 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_24
            Case 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_23
            Case 2022
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_22
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_21
            Case 2020
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_20
        End Select

        ' The box list must be filled before RetrieveInfomation, which either sets
        ' cmbBoxNumber.Text or selects index 0.
        Call Get1099BoxNumberList(Me.cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()


    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOK.Click

        ' The flag is set before the form opens and is cleared by a successful load. It selects
        ' between inserting and updating.
        If g_blnAddNewInformation = True Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress
        ' Digits, control keys such as Backspace, and "." get through. A "." is never blocked, so
        ' "1.2.3" can be typed and is then cleared on Leave.
        If (Char.IsNumber(e.KeyChar)) OrElse (Char.IsControl(e.KeyChar)) OrElse (e.KeyChar() = ".") Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave

        Try
            ' The text converts implicitly to Decimal, so an empty or unparsable value throws
            ' here.
            Dim TextboxValue As Decimal = sender.Text
            ' Example: 1234.5 becomes "$1,234.5", and 0 becomes "$". The save reads both back with
            ' ToDecimal after the "$" is removed.
            sender.Text = Decimal.Round(TextboxValue, 2).ToString("$#,###,###,###.##")
        Catch ex As Exception
            ' A cleared box is saved as 0 and as empty Field1 text.
            sender.Text = ""
        End Try

    End Sub
    ' Keys of the company and vendor tables that RetrieveCompanyInfomation and
    ' RetrieveVendorInfomation fill (Integer keys, so the lookups find them).
    Private NotInheritable Class g
        Public Const Federal_TIN As Integer = 0
        Public Const BusinessName As Integer = 1
        Public Const Address1 As Integer = 3
        Public Const Address2 As Integer = 4
        Public Const City As Integer = 5
        Public Const State As Integer = 6
        Public Const ZipCode As Integer = 7
        Public Const Phone As Integer = 8
    End Class

    Private NotInheritable Class c
        Public Const vendorid As Integer = 0
        Public Const supplieName As Integer = 1
        Public Const fein As Integer = 2
        Public Const streetno As Integer = 3
        Public Const address1 As Integer = 4
        Public Const city As Integer = 5
        Public Const state As Integer = 6
        Public Const zip As Integer = 7
    End Class
End Class
