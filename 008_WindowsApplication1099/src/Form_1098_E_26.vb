' Shows a dialog that adds or edits one stored 1099 entry for the current vendor, year and form
' type. On load it sets the style and background, fills the box-number list, and then shows
' company and vendor details and, when a row matches g_My1099EntriesID, that row's saved values.
' The form shares state through globals: g_blnAddNewInformation picks insert or update when OK is
' pressed, and loading a row switches it to update. The amount box filters keystrokes and is
' normalised when it loses focus. On save, its text is stored raw in Field1 and also converted
' into the vendor-box and total amounts.
Imports System.Data.SqlServerCe

Friend Class Form_1098_E_26

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Builds a new row from the globals and the controls, inserts it and closes the form. Any
    ''' exception, such as no box being selected, shows the message instead and leaves the form
    ''' open.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            Dim oNew As New Main_1099
            With oNew
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                ' Void and Corrected are stored as 1 or 0, and Field2 as "x" or an empty string;
                ' RetrieveInfomation reads "x" back into CheckBox1.
                .Void = IIf(chkVoid.Checked, 1, 0)
                .Corrected = IIf(chkCorrected.Checked, 1, 0)
                .Field1 = txtField1.Text
                .Field2 = IIf(CheckBox1.Checked, "x", "")
                .Payroll = False
                .FederalAmount = 0
                ' ToDecimal reads the box text in the current culture and yields 0 for empty text,
                ' so "" saves 0 and "12.50" saves 12.5, while Field1 keeps the raw text.
                .VendorBoxAmount = ToDecimal(txtField1.Text)
                .TotalAmount = ToDecimal(txtField1.Text)
                .CreateDate = Now
            End With
            myDB.Main_1099.InsertOnSubmit(oNew)
            myDB.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("無法新增資料. 錯誤訊息：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the fields the form edits. VendorID, Year, Payroll and CreateDate keep their
    ''' stored values. The query uses a tracking context so that SubmitChanges writes the changes.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            'Update the different amount
            Dim Main1099 = db.Main_1099.Where(Function(t) t.Id = g_My1099EntriesID).First
            ' First throws when no row has that Id, so a missing row goes to the Catch and the
            ' form stays open.
            If Not Main1099 Is Nothing Then
                Main1099.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                Main1099.Void = IIf(chkVoid.Checked, 1, 0)
                Main1099.Corrected = IIf(chkCorrected.Checked, 1, 0)
                Main1099.Field1 = txtField1.Text
                Main1099.Field2 = IIf(CheckBox1.Checked, "x", "")
                Main1099.FederalAmount = 0
                Main1099.VendorBoxAmount = ToDecimal(txtField1.Text)
                Main1099.TotalAmount = ToDecimal(txtField1.Text)
                Main1099.ChangedDate = Now()
                db.SubmitChanges()
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("無法更新資料. 錯誤訊息：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the company and vendor hashtables by integer keys 0 to 7. Company key 2 is not shown.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim CompanyInfo As New Hashtable
            Dim CompanyStreetName As String = String.Empty
            Dim CompanyRoomNumber As String = String.Empty
            Call RetrieveCompanyInfomation(CompanyInfo)
            ' Display company address
            txtCompanyTIN.Text = CStr(CompanyInfo.Item(0))
            txtCompanyName.Text = CStr(CompanyInfo.Item(1))
            ' Extract room number from address line 2
            Call RetrieveRoomFromAddressLine(CompanyStreetName, CompanyRoomNumber, CompanyInfo.Item(3), CompanyInfo.Item(4))
            ' Display company address
            txtCompanyStreet.Text = CompanyStreetName
            txtCompanyRoom.Text = CompanyRoomNumber
            txtCompanyCity.Text = CStr(CompanyInfo.Item(5))
            txtCompanyState.Text = CStr(CompanyInfo.Item(6))
            txtCompanyZip.Text = CStr(CompanyInfo.Item(7))
            ' Retrieve the vendor information and display on screen
            Dim VendorInfo As New Hashtable
            Call RetrieveVendorInfomation(VendorInfo)
            ' Display vendor information
            txtVendorID.Text = CStr(VendorInfo.Item(0))
            txtVendorName.Text = CStr(VendorInfo.Item(1))
            ' The company street and room variables are reused below for the vendor address. The
            ' company boxes were filled first, so they keep the company values.
            txtVendorTIN.Text = CStr(VendorInfo.Item(2))
            ' Extract room number from address line 2
            Call RetrieveRoomFromAddressLine(CompanyStreetName, CompanyRoomNumber, VendorInfo.Item(3), VendorInfo.Item(4))
            ' Display vendor address
            txtVendorStreet.Text = CompanyStreetName
            txtVendorRoom.Text = CompanyRoomNumber
            txtVendorCity.Text = CStr(VendorInfo.Item(5))
            txtVendorState.Text = CStr(VendorInfo.Item(6))
            txtVendorZip.Text = CStr(VendorInfo.Item(7))
            ' Get the 1099 amount
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; UpdateInfo opens its own context.
            myDB.ObjectTrackingEnabled = False
            ' In add mode no row matches, so First throws and the Catch runs while the flag is
            ' still True. No message appears, and the box list falls back to its first item.
            Dim Main1099 = myDB.Main_1099.Where(Function(t) t.Id = g_My1099EntriesID).First
            If Not Main1099 Is Nothing Then
                cmbBoxNumber.Text = Main1099.BoxNumber & ""
                chkVoid.Checked = Main1099.Void
                chkCorrected.Checked = Main1099.Corrected
                ' Retrieve the amount and display on the screen
                txtField1.Text = Main1099.Field1
                CheckBox1.Checked = IIf(Main1099.Field2 = "x", True, False)
            End If
            ' Update mode is set only after a row has been loaded.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' A failure in edit mode disables OK, so an entry that did not load cannot be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1098_E_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' send tab key
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The box list is filled before RetrieveInfomation so that setting cmbBoxNumber.Text or
    ''' SelectedIndex 0 has items to select.
    ''' </summary>
    Private Sub Form_1098_E_26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the form visual style
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        ' Setup form background image
        Select Case g_strYear
            ' g_strYear is compared with 2026; for any other year the panel keeps its designer
            ' background.
            Case 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098e_26
        End Select
        ' Load in the box number
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        ' Retrieve information
        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOK.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress
        ' The decimal point is not accepted here, so typed amounts are whole numbers. Pasted text
        ' skips this check and is caught by the Leave handler.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "-" Then
            ' Only numbers, control characters and minus sign allowed
        Else
            ' anything else, reject...
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave
        ' Make sure the input is a decimal value
        Try
            Dim myDec = CDec(sender.Text)
            ' Rounds with Decimal.Round's default banker's rounding and formats with "F", which
            ' gives two decimals in the current culture. For example, "1234" becomes "1234.00" and
            ' "2.345" becomes "2.34". Text that CDec cannot convert, including empty text, lands
            ' in the Catch and clears the box.
            sender.Text = Decimal.Round(myDec, 2).ToString("F")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
End Class
