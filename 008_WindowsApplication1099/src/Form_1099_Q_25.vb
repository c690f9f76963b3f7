' Shows one saved 1099 entry of this form type on a scanned form image, and adds or updates that
' entry in the Main_1099 table. Loading fills the box list, then copies company, vendor and stored
' entry values into the controls. The global flag g_blnAddNewInformation decides whether OK
' inserts or updates, and RetrieveInfomation clears it once a stored entry is found. GetBoxAmount
' is shared by both save paths so the chosen box decides which amount is stored. The amount boxes
' take digits and a dot while typing and are rounded to two places on leaving.
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq

Friend Class Form_1099_Q_25

    Private Sub AddNewInfo()

        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim tmpMain As New Main_1099()

            tmpMain.VendorID = CLng(g_MyVendorID)
            tmpMain.Year = CInt(g_strYear)
            tmpMain.Type1099 = g_My1099Form

            ' A combo box with nothing selected makes SelectedItem Nothing, so this throws and the
            ' Catch shows the message instead of saving.
            tmpMain.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
            ' Void and Corrected are stored as 1 or 0, and RetrieveInfomation turns them back into
            ' Checked, where any nonzero value reads as True.
            tmpMain.Void = IIf(chkVoid.Checked = True, 1, 0)
            tmpMain.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

            tmpMain.Field1 = txtField1.Text
            tmpMain.Field2 = txtField2.Text
            tmpMain.Field3 = txtField3.Text

            With tmpMain
                ' CheckBox1 to CheckBox6 map in order to Field4 to Field9 as "X" or an empty
                ' string; RetrieveInfomation reads them back by comparing with "X".
                .Field4 = IIf(CheckBox1.Checked = True, "X", "")
                .Field5 = IIf(CheckBox2.Checked = True, "X", "")
                .Field6 = IIf(CheckBox3.Checked = True, "X", "")
                .Field7 = IIf(CheckBox4.Checked = True, "X", "")
                .Field8 = IIf(CheckBox5.Checked = True, "X", "")
                .Field9 = IIf(CheckBox6.Checked = True, "X", "")

                .Payroll = False
                .FederalAmount = 0
            End With

            With tmpMain
                ' Box G with txtField2 at "250.00" stores 250 here, while TotalAmount below always
                ' comes from txtField1 whatever box is chosen.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = ToDecimal(txtField1.Text)
                .CreateDate = Now
            End With

            ' The row is only queued until SubmitChanges writes it; Me.Close runs only after a
            ' successful write, so a failure leaves the form open with its entries.
            db.Main_1099.InsertOnSubmit(tmpMain)
            db.SubmitChanges()

            Me.Close()

        Catch ex As Exception
            MsgBox("Add New Information has a problem. " & ex.Message, _
                    MsgBoxStyle.Exclamation, _
                    g_MSGText)

        End Try
    End Sub

    Private Function GetBoxAmount() As Decimal

        Dim returnAmoumt As Decimal = 0

        ' Only F, G and H pick an amount; any other letter yields 0. ToDecimal reads the text in
        ' the current culture, so "12.50" gives 12.5 and an empty box gives 0.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper

            Case "F"
                returnAmoumt = ToDecimal(txtField1.Text)


            Case "G"
                returnAmoumt = ToDecimal(txtField2.Text)


            Case "H"
                returnAmoumt = ToDecimal(txtField3.Text)


        End Select

        Return returnAmoumt

    End Function

    Private Sub UpdateInfo()

        Try

            Dim tmpID As Long

            Dim db As New MyDatabaseContext(g_strConnectionString)

            tmpID = CLng(g_My1099EntriesID)

            ' First throws when no row has this Id, so a missing entry ends in the Catch rather
            ' than in the Nothing check.
            Dim updateMain = (From c As Main_1099 In db.Main_1099 _
                                  Where c.Id.Equals(tmpID)).First

            If updateMain IsNot Nothing Then

                ' Only the editable columns and ChangedDate are rewritten; VendorID, Year,
                ' Type1099, Payroll and CreateDate keep their stored values.
                With updateMain
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2.Text
                    .Field3 = txtField3.Text
                    .Field4 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field5 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field6 = IIf(CheckBox3.Checked = True, "X", "")
                    .Field7 = IIf(CheckBox4.Checked = True, "X", "")
                    .Field8 = IIf(CheckBox5.Checked = True, "X", "")
                    .Field9 = IIf(CheckBox6.Checked = True, "X", "")

                    .FederalAmount = 0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)
                    .ChangedDate = Now
                End With

                db.SubmitChanges()


            End If

            Me.Close()

        Catch ex As Exception

            MsgBox("Update 1099 information has a problem. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try

    End Sub

    Private Sub RetrieveInfomation()

        Try

            Dim tmpID As Long

            Dim tmpCompany As New Hashtable
            RetrieveCompanyInfomation(tmpCompany)

            ' Company values are read by integer keys 0 to 8, with key 2 left unused; a missing
            ' key gives Nothing and leaves the box blank.
            txtFederalID.Text = tmpCompany.Item(0)
            txtName.Text = tmpCompany.Item(1)
            txtAddress1.Text = tmpCompany.Item(3)
            txtAddress2.Text = tmpCompany.Item(4)
            ' Keys 5, 6 and 7 are joined into one line as "a, b c".
            txtAddress3.Text = tmpCompany.Item(5) & ", " & tmpCompany.Item(6) & " " & tmpCompany.Item(7)
            txtPhone.Text = tmpCompany.Item(8)

            Dim tmpVendorHT As New Hashtable
            RetrieveVendorInfomation(tmpVendorHT)
            txtVendorID.Text = tmpVendorHT.Item(0)
            txtVendorName.Text = tmpVendorHT.Item(1)
            txtVendorFederalID.Text = tmpVendorHT.Item(2)
            txtVendorAddress1.Text = tmpVendorHT.Item(3)
            txtVendorAddress2.Text = tmpVendorHT.Item(4)
            txtVendorAddress3.Text = tmpVendorHT.Item(5) + ",  " + _
                                    tmpVendorHT(6) + "   " + _
                                    tmpVendorHT(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' This context only reads, so tracking is switched off and the loaded row cannot be
            ' saved through it.
            db.ObjectTrackingEnabled = False

            tmpID = CLng(g_My1099EntriesID)

            Dim query4 = _
              From c As Main_1099 In db.Main_1099 _
              Where c.Id.Equals(tmpID)

            Dim tmpMain As Main_1099 = query4.First

            If Not tmpMain Is Nothing Then

                With tmpMain

                    ' Setting Text rather than SelectedIndex relies on the box list already being
                    ' filled by the Load handler.
                    cmbBoxNumber.Text = tmpMain.BoxNumber

                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    txtField1.Text = .Field1
                    txtField2.Text = .Field2
                    txtField3.Text = .Field3

                    CheckBox1.Checked = IIf(tmpMain.Field4 = "X", True, False)
                    CheckBox2.Checked = IIf(tmpMain.Field5 = "X", True, False)
                    CheckBox3.Checked = IIf(tmpMain.Field6 = "X", True, False)
                    CheckBox4.Checked = IIf(tmpMain.Field7 = "X", True, False)
                    CheckBox5.Checked = IIf(tmpMain.Field8 = "X", True, False)
                    CheckBox6.Checked = IIf(tmpMain.Field9 = "X", True, False)


                End With

            End If

            ' A stored entry was found, so OK will now run UpdateInfo instead of AddNewInfo.
            g_blnAddNewInformation = False

        Catch ex As Exception

            ' When adding, no stored entry is expected, so the failed lookup stays silent; in edit
            ' mode a failure disables OK so nothing can be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("Retrieve 1099 information has a problem. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Runs on every failure, including a failed company or vendor lookup, so the box list
            ' always starts on its first item.
            cmbBoxNumber.SelectedIndex = 0


        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()


    End Sub

    Private Sub Form_1099_Q_25_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        '=====================================================================================
        ' Check if the Original Image file is the same Yaer.
        '=====================================================================================
        TextBox1.Text = g_strYear

        ' Only the years 2025 and 2026 put the form image behind the fields; any other year keeps
        ' the designer background.
        Select Case g_strYear
            Case 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099q_25

        End Select

        ' Must run before RetrieveInfomation so the stored box number and the fallback index 0
        ' exist in the list.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        RetrieveInfomation()


    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField3.KeyPress

        ' Digits, control keys such as Backspace, and "." pass; every other key is dropped. Pasted
        ' text is not filtered here and is checked on Leave.
        If Not Char.IsNumber(e.KeyChar) AndAlso _
            Not Char.IsControl(e.KeyChar) AndAlso _
            Not e.KeyChar = "." Then
            e.Handled = True

        End If

    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField3.Leave

        Try
            ' A value that cannot be parsed, such as "1.2.3" or an empty box, makes CDec throw and
            ' the box is cleared.
            Dim tmp As Decimal = CDec(sender.Text)
            ' Decimal.Round rounds half to even, so "12.345" becomes "12.34" and "12.355" becomes
            ' "12.36".
            sender.Text = Decimal.Round(tmp, 2).ToString("0.00")

        Catch ex As Exception
            sender.Text = ""

        End Try

    End Sub

    Private Sub Form_1099_Q_25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Turns Enter into Tab so focus moves to the next control instead of pressing a
            ' button.
            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If

    End Sub

End Class
