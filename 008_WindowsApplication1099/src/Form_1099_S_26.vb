' A data-entry form for one 1099 record of the kind in g_My1099Form for year g_strYear. Load fills
' the box-number list, then RetrieveInfomation copies payer and vendor details into the text boxes
' and, when a Main_1099 row with Id g_My1099EntriesID exists, loads its fields and switches the
' form to update mode. OK then inserts a new row through AddNewInfo or overwrites that row through
' UpdateInfo, and either one closes the form only after the database write succeeds. All three
' methods use the same control-to-field pairing, so a change to one must be mirrored in the other
' two.
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO.Path
Imports C1.Win.C1FlexGrid
Imports WELSANOR

Imports System.Math
Imports System.Linq
Imports C1.Win.C1Input
Imports System.Data.Linq.SqlClient

Partial Friend Class Form_1099_S_26

    ''' <summary>
    ''' Builds a new Main_1099 from the globals and the controls and inserts it. Any exception,
    ''' including an empty box selection, shows a message and leaves the form open so the user can
    ''' retry.
    ''' </summary>
    Private Sub AddNewInfo()

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim info = New Main_1099()


            With info

                .VendorID = g_MyVendorID
                .Year = CInt(g_strYear)
                .Type1099 = g_My1099Form
                .BoxNumber = String.Concat(Me.cmbBoxNumber.SelectedItem.ToString.ToUpper, "")

                ' Void and Corrected store 1 or 0, and RetrieveInfomation assigns them straight
                ' back to the check boxes' Checked property.
                .Void = IIf(Me.chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(Me.chkCorrected.Checked = True, 1, 0)
                .Field1 = Me.txtField1.Text
                .Field2 = Me.txtField2a.Text
                .Field3 = Me.txtField3_1.Text
                .Field4 = Me.txtField3_2.Text
                .Field5 = Me.txtField3_3.Text

                ' CheckBox2 maps to Field6 and CheckBox1 maps to Field7, and RetrieveInfomation
                ' reads them back in the same crossed order.
                .Field6 = IIf(Me.CheckBox2.Checked = True, "X", "")
                .Field7 = IIf(Me.CheckBox1.Checked = True, "X", "")

                .Field8 = Me.txtField4.Text


                ' Concatenating with an empty string turns a Nothing value into an empty string.
                .Field9 = String.Concat(Me.txtField8a.Text, "")
                .Field10 = String.Concat(Me.txtField8b.Text, "")
                .Field11 = String.Concat(Me.txtField8c.Text, "")
                .Field12 = String.Concat(Me.txtField8d.Text, "")
                .Field13 = String.Concat(Me.txtField2b.Text, "")
                .Field14 = String.Concat(Me.txtField2c.Text, "")

                ' Payroll is set only on insert, and UpdateInfo leaves it unchanged.
                .Payroll = False
                .FederalAmount = 0.0
                .VendorBoxAmount = GetBoxAmount()
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it. "1,234.50" gives 1234.5.
                .TotalAmount = ToDecimal(Me.txtField2a.Text)

                ' Only the insert sets CreateDate, while UpdateInfo sets ChangedDate instead.
                .CreateDate = Now()
            End With
            ' InsertOnSubmit only queues the row, and SubmitChanges writes it. Close is reached
            ' only if that write does not throw.
            db.Main_1099.InsertOnSubmit(info)
            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("Add New Infomation" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the txtField2a amount only when box "1" is selected and 0 for every other box. For
    ''' example, box "1" with "2,500.00" gives 2500, and box "2" gives 0. It throws when nothing is
    ''' selected, and both callers catch that.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0.0
        Dim strName As String = Me.cmbBoxNumber.SelectedItem.ToString.ToUpper
        Select Case strName
            Case "1"
                GetBoxAmount = ToDecimal(Me.txtField2a.Text)
        End Select
    End Function

    ''' <summary>
    ''' Loads the row with Id g_My1099EntriesID in a tracking context and overwrites the same fields
    ''' AddNewInfo fills, except Payroll and CreateDate. It then submits the changes.
    ''' </summary>
    Private Sub UpdateInfo()

        Try

            Dim lngEntriesID As Long
            Dim db As New MyDatabaseContext(g_strConnectionString)

            lngEntriesID = g_My1099EntriesID

            ' First throws when no row matches, so a missing entry goes to the Catch and the form
            ' stays open.
            Dim info = (From oInfo In db.Main_1099 Where oInfo.Id.Equals(lngEntriesID)).First()

            If Not info Is Nothing Then

                With info

                    .BoxNumber = Me.cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(Me.chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(Me.chkCorrected.Checked = True, 1, 0)

                    .Field1 = Me.txtField1.Text
                    .Field2 = Me.txtField2a.Text
                    .Field3 = Me.txtField3_1.Text
                    .Field4 = Me.txtField3_2.Text
                    .Field5 = Me.txtField3_3.Text

                    .Field6 = IIf(Me.CheckBox2.Checked = True, "X", "")
                    .Field7 = IIf(Me.CheckBox1.Checked = True, "X", "")

                    .Field8 = Me.txtField4.Text

                    .Field9 = String.Concat(Me.txtField8a.Text, "")
                    .Field10 = String.Concat(Me.txtField8b.Text, "")
                    .Field11 = String.Concat(Me.txtField8c.Text, "")
                    .Field12 = String.Concat(Me.txtField8d.Text, "")
                    .Field13 = String.Concat(Me.txtField2b.Text, "")
                    .Field14 = String.Concat(Me.txtField2c.Text, "")

                    .FederalAmount = 0.0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(Me.txtField2a.Text)

                    .ChangedDate = Now()

                End With
                db.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("Update information" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the company and vendor boxes from hashtables filled by position, then loads the stored
    ''' entry if there is one. In add-new mode the lookup finds no row, and that failure is
    ''' expected.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim db As MyDatabaseContext
        Dim strStreet As String = "", strRoom As String = ""
        Dim info As Main_1099

        Try


            Dim lngEntriesID As Long
            Dim htCompany As New Hashtable
            Call RetrieveCompanyInfomation(htCompany)
            Me.txtCompanyTIN.Text = CStr(htCompany(0))
            Me.txtCompanyName.Text = CStr(htCompany(1))


            ' Splits two address lines into a street and a room. The same two variables are reused
            ' for the vendor below.
            Call RetrieveRoomFromAddressLine(strStreet, strRoom, CStr(htCompany(3)), CStr(htCompany(4)))
            Me.txtCompanyStreet.Text = strStreet
            Me.txtCompanyRoom.Text = strRoom
            Me.txtCompanyCity.Text = CStr(htCompany(5))
            Me.txtCompanyState.Text = CStr(htCompany(6))
            Me.txtCompanyZip.Text = CStr(htCompany(7))
            Me.txtCompanyPhone.Text = CStr(htCompany(8))

            Dim htVendor As New Hashtable
            Call RetrieveVendorInfomation(htVendor)
            Me.txtVendorID.Text = CStr(htVendor(0))
            Me.txtVendorName.Text = CStr(htVendor(1))
            Me.txtVendorTIN.Text = CStr(htVendor(2))

            Call RetrieveRoomFromAddressLine(strStreet, strRoom, CStr(htVendor(3)), CStr(htVendor(4)))
            Me.txtVendorStreet.Text = strStreet
            Me.txtVendorRoom.Text = strRoom
            Me.txtVendorCity.Text = CStr(htVendor(5))
            Me.txtVendorState.Text = CStr(htVendor(6))
            Me.txtVendorZip.Text = CStr(htVendor(7))

            db = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads and never submits.
            db.ObjectTrackingEnabled = False

            lngEntriesID = CLng(g_My1099EntriesID)

            info = (From oInfo In db.Main_1099 Where oInfo.Id.Equals(lngEntriesID)).First()

            If Not info Is Nothing Then
                With info
                    Me.cmbBoxNumber.Text = info.BoxNumber
                    Me.chkVoid.Checked = .Void
                    Me.chkCorrected.Checked = .Corrected

                    Me.txtField1.Text = .Field1
                    Me.txtField2a.Text = .Field2
                    Me.txtField3_1.Text = .Field3
                    Me.txtField3_2.Text = .Field4
                    Me.txtField3_3.Text = .Field5

                    Me.CheckBox2.Checked = IIf(info.Field6 = "X", True, False)
                    Me.CheckBox1.Checked = IIf(info.Field7 = "X", True, False)

                    Me.txtField4.Text = .Field8

                    Me.txtField8a.Text = String.Concat(.Field9, "")
                    Me.txtField8b.Text = String.Concat(.Field10, "")
                    Me.txtField8c.Text = String.Concat(.Field11, "")
                    Me.txtField8d.Text = String.Concat(.Field12, "")
                    Me.txtField2b.Text = String.Concat(.Field13, "")
                    Me.txtField2c.Text = String.Concat(.Field14, "")


                End With
            End If
            ' This is reached only when a row was found, so OK will update that row instead of
            ' inserting a new one.
            g_blnAddNewInformation = False

        Catch ex As Exception
            ' In add-new mode the failed lookup stays silent. In edit mode the user sees the error
            ' and OK is disabled so nothing can be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("Retrieving 1099 information failed. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' This needs the list already filled by Get1099BoxNumberList, which Load calls first.
            Me.cmbBoxNumber.SelectedIndex = 0
        End Try

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters here: the box list must exist before RetrieveInfomation sets
    ''' cmbBoxNumber.Text or SelectedIndex.
    ''' </summary>
    Private Sub Form_1099_S_26_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.TextBox1.Text = g_strYear

        ' Only 2026 sets a background image, and other years keep the panel's designed background.
        Select Case g_strYear
            Case 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099s_26
        End Select

        Get1099BoxNumberList(Me.cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()


    End Sub
    ''' <summary>
    ''' The flag may have been cleared by RetrieveInfomation during Load, which picks update over
    ''' insert.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub


    ''' <summary>
    ''' Shared by the four amount boxes. Keys that are neither number nor control characters are
    ''' swallowed, so a typed decimal point or comma never reaches the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtField2a.KeyPress, txtField4.KeyPress, txtField2b.KeyPress, txtField2c.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = vbBack Then
            ' OK
        Else
            ' Swallow this invalid key
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The late-bound Text converts to Decimal in the current culture and is rounded to two places
    ''' with banker's rounding. For example, 2.345 becomes "2.34", and "1234" becomes "1,234.00" in
    ''' an en-US culture. Empty or non-numeric text throws, and the box is cleared.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField2a.Leave, txtField4.Leave, txtField2b.Leave, txtField2c.Leave
        Try
            Dim tmpValue As Decimal = sender.Text
            sender.Text = Decimal.Round(tmpValue, 2).ToString("N2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke, so focus moves to the next control.
    ''' </summary>
    Private Sub Form_1099_S_26_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
