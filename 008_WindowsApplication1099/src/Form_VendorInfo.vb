' Form that adds a new vendor or edits an existing one, with the mode chosen by the global
' g_MyVendorID: when it is set, Load fills the fields from the database and OK updates that
' vendor; when it is Nothing, Load picks default list entries and OK inserts a new address and
' vendor. The federal ID is stored encrypted by MainSecurityManager with g_MSGText as the key, and
' it is decrypted with the same key when loaded. Each data method opens its own context from
' g_strConnectionString. Changing the 1099 form type rebuilds the box-number list.
Imports System.Data
Imports System.Data.Common
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq.Mapping
Imports System.Linq
Imports System.Linq.Expressions
Imports WELSANOR

Friend Class Form_VendorInfo

    ''' <summary>
    ''' The address row is inserted and submitted first so that its Id can be read and stored on the
    ''' vendor row, which links the vendor to that address.
    ''' </summary>
    Private Sub AddNewVendor()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            'Address Information
            Dim AddressData As New Main_AddressInfo
            AddressData.ContactPerson = "" & ""
            Dim securityMgr As New WELSANOR.MainSecurityManager

            '=========================================================== Adding the ADDESS
            AddressData.Address1 = "" & txtStreet1.Text & ""
            AddressData.Address2 = "" & txtStreet2.Text & ""
            AddressData.City = "" & txtCity.Text & ""

            ' State is written only when a state is selected, and it is upper-cased.
            If Not IsNothing(cmbState.SelectedItem) Then AddressData.State = "" & cmbState.SelectedItem.ToString.ToUpper & ""
            AddressData.Zip = "" & MaskedTextBox2.Text & ""
            AddressData.Phone = "" & MaskedTextBox3.Text & ""
            db.Main_AddressInfo.InsertOnSubmit(AddressData)
            db.SubmitChanges()
            '=========================================================== Adding the VENDOR
            Dim VendorData As New Main_Vendors
            VendorData.VendorID = "" & txtID.Text & ""
            VendorData.IdAddressInfo = AddressData.Id
            VendorData.VendorName = "" & txtName.Text & ""
            VendorData.Comments = "" & txtComments.Text & ""
            ' Both 1099 lists need a selected item here; Load selects the first form type, and
            ' that selection also selects the first box number.
            VendorData.Type1099 = "" & cmb1099.SelectedItem.ToString.ToUpper & ""
            VendorData.BoxNumber1099 = "" & cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' The ID is trimmed before encryption, so surrounding spaces are never stored.
            VendorData.FederalID = securityMgr.StringEncrypt("" & txtFederalID.Text.Trim & "", g_MSGText)
            db.Main_Vendors.InsertOnSubmit(VendorData)
            db.SubmitChanges()
            ' The form closes only after both submits succeed; on an error the message is shown
            ' and the form stays open with the entered data.
            Me.Close()
        Catch ex As Exception
            MsgBox("SAVING RECORDS: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
     
    End Sub

    ''' <summary>
    ''' Looks the vendor up by its Id, not by the VendorID text, then edits the vendor and its
    ''' linked address through the association, and saves both with a single SubmitChanges.
    ''' </summary>
    Private Sub UpdateVendor()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim vendorId As String = g_MyVendorID
            Dim securityMgr As New WELSANOR.MainSecurityManager
            Dim mRecord = db.Main_Vendors.Where(Function(q) q.Id.Equals(vendorId)).First
            If mRecord IsNot Nothing Then

                mRecord.VendorName = "" & txtName.Text & ""
                mRecord.FederalID = securityMgr.StringEncrypt("" & txtFederalID.Text.Trim & "", g_MSGText)
                mRecord.Main_AddressInfo.Address1 = txtStreet1.Text
                mRecord.Main_AddressInfo.Address2 = txtStreet2.Text
                mRecord.Main_AddressInfo.City = txtCity.Text
                If Not IsNothing(cmbState.SelectedItem) Then mRecord.Main_AddressInfo.State = "" & cmbState.SelectedItem.ToString.ToUpper & ""
                mRecord.Main_AddressInfo.Zip = MaskedTextBox2.Text
                mRecord.Main_AddressInfo.Phone = MaskedTextBox3.Text
                mRecord.Comments = txtComments.Text
                mRecord.Type1099 = cmb1099.SelectedItem.ToString.ToUpper
                mRecord.BoxNumber1099 = cmbBoxNumber.SelectedItem.ToString.ToUpper

                db.SubmitChanges()
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The same global that Load checks decides here between updating and inserting.
        If g_MyVendorID IsNot Nothing Then
            UpdateVendor()
        Else
            Call AddNewVendor()
        End If
       
    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub VendorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = DirectCast(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        ' The lists are filled before any index is selected, because selecting needs the items to
        ' exist.
        Call GetStateList(cmbState)
        Call Get1099FormList(cmb1099)
        '=========================================================================
        'Asking to fill-up the fields in case of EDITING
        If g_MyVendorID IsNot Nothing Then
            ' VendorID is locked while editing because UpdateVendor never writes it.
            txtID.Enabled = False
            Call RetrieveVendorsInfomation()
        Else
            ' Selecting the first 1099 form raises SelectedIndexChanged, which fills and selects
            ' the box-number list.
            cmbState.SelectedIndex = 0
            cmb1099.SelectedIndex = 0
        End If
        '=========================================================================
    End Sub
    'Retrieve Data from DB
    Private Sub RetrieveVendorsInfomation()
        Dim mRecord As Main_Vendors
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim vendorId As String = g_MyVendorID
            mRecord = db.Main_Vendors.Where(Function(q) q.Id.Equals(vendorId)).First
            Dim securityMgr As New WELSANOR.MainSecurityManager
            If mRecord IsNot Nothing Then
                txtID.Text = mRecord.VendorID
                txtName.Text = mRecord.VendorName
                txtFederalID.Text = securityMgr.StringDecrypt(mRecord.FederalID, g_MSGText)
                txtStreet1.Text = mRecord.Main_AddressInfo.Address1
                txtStreet2.Text = mRecord.Main_AddressInfo.Address2
                txtCity.Text = mRecord.Main_AddressInfo.City
                cmbState.Text = mRecord.Main_AddressInfo.State
                MaskedTextBox2.Text = mRecord.Main_AddressInfo.Zip
                MaskedTextBox3.Text = mRecord.Main_AddressInfo.Phone
                txtComments.Text = mRecord.Comments
                ' The form type is set before the box number because changing the form type can
                ' rebuild the box list and reset its selection.
                cmb1099.Text = mRecord.Type1099
                cmbBoxNumber.Text = mRecord.BoxNumber1099
               
            End If

        Catch ex As Exception
            ' After a load failure, the lists get defaults and OK is disabled, so an edit can't be
            ' saved over data that didn't load.
            cmbState.SelectedIndex = 0
            cmb1099.SelectedIndex = 0
            MsgBox("LOADING RECORD: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            ActOk.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the box numbers for the chosen 1099 form and selects the first one; it runs both on
    ''' user changes and on the selections made during Load.
    ''' </summary>
    Private Sub GetBoxNumberForForm() Handles cmb1099.SelectedIndexChanged
        Dim boxCombo = cmbBoxNumber
        Call Get1099BoxNumberList(boxCombo, cmb1099.SelectedItem.ToString)
        cmbBoxNumber = boxCombo
        cmbBoxNumber.SelectedIndex = 0
    End Sub
  
    Private Sub VendorForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into a Tab keystroke, so it moves focus to the next field.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
