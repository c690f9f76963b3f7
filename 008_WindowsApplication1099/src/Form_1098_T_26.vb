''' <summary>
''' Edits one Main_1099 row for the current vendor, year and form type. On load it sets a
''' year-specific background, fills the box-number list, shows company and vendor details from two
''' hashtables, and loads the entry whose Id is g_My1099EntriesID. OK inserts or updates depending
''' on g_blnAddNewInformation, and both paths compute VendorBoxAmount through GetBoxAmount. A
''' successful save closes the form; a failure shows a message and leaves it open. The amount boxes
''' accept only digits, control keys and "." while typing, and are reformatted to two decimals on
''' leaving.
''' </summary>
Friend Class Form_1098_T_26
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim obj = New Main_1099
            With obj
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                ' If no box is selected, SelectedItem is Nothing and this throws, so the catch
                ' below reports it instead of saving.
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                .Void = IIf(chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                .Field1 = txtField1.Text()
                .Field4 = txtField4.Text()
                .Field5 = txtField5.Text()
                .Field6 = txtField6.Text()
                ' The three check boxes are stored as "Y" or an empty string, and
                ' RetrieveInfomation checks them again only on an exact "Y".
                .Field7 = IIf(CheckBox2.Checked = True, "Y", "")
                .Field8 = IIf(CheckBox3.Checked = True, "Y", "")
                .Field9 = IIf(CheckBox4.Checked = True, "Y", "")
                .Field10 = txtField10.Text()
                ' Field2, Field3, FederalAmount and TotalAmount have no controls here and are
                ' written as empty or zero on every save.
                .Field2 = ""
                .Field3 = ""
                .Payroll = False
                .FederalAmount = 0
                ' Takes the amount from the text box that belongs to the selected box, so box "3"
                ' stores the value of txtField4.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = 0
                .CreateDate = Now()
            End With
            db.Main_1099.InsertOnSubmit(obj)
            ' If SubmitChanges throws, Me.Close is skipped and the user can correct the form and
            ' press OK again.
            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox(g_strErrorSaveInformation & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0.0
        ' Box "2" and any box number not listed here give 0. ToDecimal reads the box text in the
        ' current culture, so "" gives 0 and "12.50" gives 12.5.
        Select Case Me.cmbBoxNumber.SelectedItem.ToString.ToUpper
            ' Box numbers and text box names do not line up past box 1. For example, box "4" with
            ' "250.00" in txtField5 gives 250.
            Case "1"
                GetBoxAmount = ToDecimal(Me.txtField1.Text)
            Case "2"
                GetBoxAmount = 0.0
            Case "3"
                GetBoxAmount = ToDecimal(Me.txtField4.Text)
            Case "4"
                GetBoxAmount = ToDecimal(Me.txtField5.Text)
            Case "5"
                GetBoxAmount = ToDecimal(Me.txtField6.Text)
            Case "10"
                GetBoxAmount = ToDecimal(Me.txtField10.Text)
        End Select
    End Function

    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            ' First throws when no row has this Id, so a missing row ends in the catch rather than
            ' at the Nothing test.
            Dim oUpdate = (From obj_update In db.Main_1099
                           Where obj_update.Id = g_My1099EntriesID).First()
            If Not oUpdate Is Nothing Then
                ' VendorID, Year, Type1099 and CreateDate keep their stored values; only the box
                ' fields and ChangedDate are rewritten.
                With oUpdate
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper()
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text()
                    .Field2 = ""
                    .Field3 = ""
                    .Field4 = txtField4.Text()
                    .Field5 = txtField5.Text()
                    .Field6 = txtField6.Text()
                    .Field7 = IIf(CheckBox2.Checked = True, "Y", "")
                    .Field8 = IIf(CheckBox3.Checked = True, "Y", "")
                    .Field9 = IIf(CheckBox4.Checked = True, "Y", "")
                    .Field10 = txtField10.Text()
                    .FederalAmount = 0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = 0
                    .ChangedDate = Now()
                End With
                ' The context tracks the properties changed on oUpdate above and writes them back
                ' in one update.
                db.SubmitChanges()
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(g_strErrorSaveInformation & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim strLine2, strLine1 As String
            strLine1 = String.Empty : strLine2 = String.Empty

            '=================================================================================================================================================
            'GET COMPANY DATA
            '=================================================================================================================================================
            Dim ComHash As New Hashtable
            ' Keys 0 to 7 are read by position; a key the call did not fill gives Nothing. Key 2
            ' is not used for the company.
            RetrieveCompanyInfomation(ComHash)
            txtCompanyTIN.Text = ComHash(0)
            txtCompanyName.Text = ComHash(1)
            ' Address keys 3 and 4 are split into street and room, which are read back from
            ' strLine1 and strLine2 after the call.
            Call RetrieveRoomFromAddressLine(strLine1, strLine2, ComHash(3), ComHash(4))
            txtCompanyStreet.Text = strLine1
            txtCompanyRoom.Text = strLine2
            txtCompanyCity.Text = ComHash(5)
            txtCompanyState.Text = ComHash(6)
            txtCompanyZip.Text = ComHash(7)


            '=================================================================================================================================================
            'GET VENDOR DATA
            '=================================================================================================================================================
            Dim VenHash As New Hashtable
            RetrieveVendorInfomation(VenHash)
            txtVendorID.Text = VenHash(0)
            txtVendorName.Text = VenHash(1)
            txtVendorTIN.Text = VenHash(2)
            ' The same two variables are reused for the vendor address and read right after this
            ' call.
            Call RetrieveRoomFromAddressLine(strLine1, strLine2, VenHash(3), VenHash(4))
            txtVendorStreet.Text = strLine1
            txtVendorRoom.Text = strLine2
            txtVendorCity.Text = VenHash(5)
            txtVendorState.Text = VenHash(6)
            txtVendorZip.Text = VenHash(7)

            'RETRIEVE INFO FROM DATA
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The row is only read here, so tracking is turned off; UpdateInfo reloads it through
            ' its own tracked context.
            db.ObjectTrackingEnabled = False
            ' In add mode there is normally no matching row, so First throws and the catch handles
            ' it quietly.
            Dim obj = (From tmpObj In db.Main_1099
                                  Where tmpObj.Id = g_My1099EntriesID).First()
            If Not obj Is Nothing Then
                cmbBoxNumber.Text = obj.BoxNumber
                ' Void and Corrected are converted implicitly, so a stored 1 checks the box and 0
                ' clears it.
                chkVoid.Checked = obj.Void
                chkCorrected.Checked = obj.Corrected
                txtField1.Text = obj.Field1
                txtField4.Text = obj.Field4
                txtField5.Text = obj.Field5
                txtField6.Text = obj.Field6
                CheckBox2.Checked = IIf(obj.Field7 = "Y", True, False)
                CheckBox3.Checked = IIf(obj.Field8 = "Y", True, False)
                CheckBox4.Checked = IIf(obj.Field9 = "Y", True, False)
                txtField10.Text = obj.Field10

            End If
            ' This is reached only after a successful load, and from then on OK updates instead of
            ' inserting.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In edit mode a failed load disables OK, so blank fields cannot be saved over the
            ' stored row.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Both modes select the first box, so the save methods always find a SelectedItem
            ' after a failed load.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1098_T_26_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Form_1098_T_26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Only 2026 swaps the background image; for any other year the designer image stays.
        Select Case g_strYear
            Case 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098t_26
        End Select
        ' The list must be filled before RetrieveInfomation, which sets its Text or selects index
        ' 0.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        'RETRIEVE INFORMATION
        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation = True Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField10.KeyPress, txtField6.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField1.KeyPress
        ' Char.IsNumber also accepts non-ASCII numerals, and several dots can be typed; the Leave
        ' handler then parses or clears the text.
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False AndAlso e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtField10.Leave, txtField6.Leave, txtField5.Leave, txtField4.Leave, txtField1.Leave
        Try
            ' CDec parses in the current culture, so empty or unparsable text throws and the box
            ' is cleared.
            Dim tmpAmount As Decimal = CDec(sender.Text())
            ' Decimal.Round rounds half to even, so "12.345" becomes "12.34" and "7" becomes
            ' "7.00".
            sender.Text() = CDec(Decimal.Round(tmpAmount, 2)).ToString("0.00")
        Catch ex As Exception
            sender.Text() = ""
        End Try
    End Sub
End Class
