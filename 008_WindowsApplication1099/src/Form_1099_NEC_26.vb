' One 1099 entry form. On load it fills the box-number list, shows company and vendor details, and
' loads the stored entry's fields into the controls. OK inserts a new Main_1099 row or updates the
' existing one, depending on g_blnAddNewInformation, and closes the form only if the save
' succeeds. Amount boxes accept only digits, control keys and periods, and are reformatted to two
' decimals when focus leaves them; the save routines parse that text back with ToDecimal.
' Connection string, vendor, year, form type and entry ID all come from shared globals.
Imports C1.Win.C1FlexGrid
Imports WELSANOR
Imports System.Data.SqlServerCe
Partial Class Form_1099_NEC_26


    ''' <summary>
    ''' Builds a new row from the controls and inserts it. If no box number is selected,
    ''' SelectedItem is Nothing, the line throws, and the catch reports the error while the form
    ''' stays open.
    ''' </summary>
    Private Sub AddNewInfo()
        Dim oDB As MyDatabaseContext
        Dim oMain_1099 As Main_1099

        Try

            oDB = New MyDatabaseContext(g_strConnectionString)


            oMain_1099 = New Main_1099
            oMain_1099.VendorID = g_MyVendorID
            oMain_1099.Year = g_strYear
            oMain_1099.Type1099 = g_My1099Form
            oMain_1099.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' Void and Corrected are stored as 1 or 0 and turned back into Booleans by
            ' RetrieveInfomation.
            oMain_1099.Void = IIf(chkVoid.Checked = True, 1, 0)
            oMain_1099.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

            ' A ticked box is stored as "X" and an unticked one as an empty string, because
            ' RetrieveInfomation ticks the box only when it reads exactly "X".
            oMain_1099.Field1 = IIf(CheckBox1.Checked = True, "X", "")
            oMain_1099.Field2 = txtField1a.Text
            ' Field3 takes txtField4 and Field4 takes txtField3; UpdateInfo and RetrieveInfomation
            ' use the same crossed pairing, so it must change in all three methods together.
            oMain_1099.Field3 = txtField4.Text
            oMain_1099.Field4 = txtField3.Text

            oMain_1099.Field5 = txtField5_1.Text
            oMain_1099.Field6 = txtField6_1.Text
            oMain_1099.Field7 = txtField7_1.Text

            oMain_1099.Field8 = txtField5_2.Text
            oMain_1099.Field9 = txtField6_2.Text
            oMain_1099.Field10 = txtField7_2.Text

            oMain_1099.Field11 = IIf(CheckBox2.Checked = True, "X", "")
            oMain_1099.Field12 = txtField1b.Text

            oMain_1099.Field13 = txtField1c_1.Text
            oMain_1099.Field14 = txtField1c_2.Text
            oMain_1099.Field15 = txtField1d.Text

            With oMain_1099
                .Payroll = False
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it. For example, "1,234.50" gives 1234.5.
                .FederalAmount = ToDecimal(txtField4.Text)
                .VendorBoxAmount = GetBoxAmount()
                ' The total is box 1a plus txtField3; for example, "100.00" and "25.50" give
                ' 125.5.
                .TotalAmount = ToDecimal(txtField1a.Text) + ToDecimal(txtField3.Text)
                .ChangedDate = Now
            End With
            oDB.Main_1099.InsertOnSubmit(oMain_1099)
            ' Me.Close comes after SubmitChanges, so a failed write leaves the form open with what
            ' the user entered.
            oDB.SubmitChanges()
            Me.Close()

        Catch ex As Exception
            MsgBox("1099 Information was not added." & vbNewLine & ex.Message, vbOKOnly + vbExclamation, g_MSGText)

        End Try


    End Sub
    ''' <summary>
    ''' Picks the amount that belongs to the selected box: "1" gives txtField1a, "2" gives
    ''' txtField3, "3" gives txtField4, and any other box gives 0. For example, box "2" with
    ''' txtField3 "25.50" returns 25.5.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim strBoxNumber As String
        GetBoxAmount = 0
        strBoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
        If strBoxNumber = "1" Then
            GetBoxAmount = ToDecimal(txtField1a.Text)
        Else
            If strBoxNumber = "2" Then
                GetBoxAmount = ToDecimal(txtField3.Text)
            Else
                If strBoxNumber = "3" Then
                    GetBoxAmount = ToDecimal(txtField4.Text)
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Overwrites the row whose Id is g_My1099EntriesID. VendorID, Year, Type1099 and Payroll are
    ''' left as they were stored.
    ''' </summary>
    Private Sub UpdateInfo()
        Dim oDB As MyDatabaseContext
        Dim oMain_1099 As Main_1099

        Try

            oDB = New MyDatabaseContext(g_strConnectionString)

            Dim lngEntryID As Long

            lngEntryID = g_My1099EntriesID

            ' First throws when no row has this Id, so a missing entry is reported by the catch
            ' rather than skipped.
            oMain_1099 = oDB.Main_1099.Where(Function(o) o.Id.Equals(lngEntryID)).First

            If oMain_1099 IsNot Nothing Then

                With oMain_1099
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)

                    .Field1 = IIf(CheckBox1.Checked = True, "X", "")

                    .Field2 = txtField1a.Text
                    .Field3 = txtField4.Text
                    .Field4 = txtField3.Text

                    .Field5 = txtField5_1.Text
                    .Field6 = txtField6_1.Text
                    .Field7 = txtField7_1.Text

                    .Field8 = txtField5_2.Text
                    .Field9 = txtField6_2.Text
                    .Field10 = txtField7_2.Text

                    .Field11 = IIf(CheckBox2.Checked = True, "X", "")

                    .Field12 = txtField1b.Text
                    .Field13 = txtField1c_1.Text
                    .Field14 = txtField1c_2.Text
                    .Field15 = txtField1d.Text

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1a.Text) + ToDecimal(txtField3.Text)

                    .ChangedDate = Now()
                End With

                ' The loaded row is tracked by this context, so SubmitChanges writes the property
                ' changes made above.
                oDB.SubmitChanges()

            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("1099 Information was not updated." & vbNewLine & ex.Message, vbOKOnly + vbExclamation, g_MSGText)

        End Try


    End Sub

    ''' <summary>
    ''' The company table is read by keys 0, 1 and 3 through 8, and the vendor table by keys 0
    ''' through 7. Keys 3 and 4 are split into street and room text by RetrieveRoomFromAddressLine.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim oDB As MyDatabaseContext
        Dim oMain_1099 As Main_1099
        Dim strStreet As String = String.Empty
        Dim strRoom As String = String.Empty

        Try

            Dim lngEntryID As Long

            Dim htCompanyInfo As New Hashtable
            RetrieveCompanyInfomation(htCompanyInfo)


            txtCompanyTIN.Text = htCompanyInfo(0)
            txtCompanyName.Text = htCompanyInfo(1)
            RetrieveRoomFromAddressLine(strStreet, strRoom, htCompanyInfo(3), htCompanyInfo(4))
            txtCompanyStreet.Text = strStreet
            txtCompanyRoom.Text = strRoom

            txtCompanyCity.Text = htCompanyInfo(5)
            txtCompanyState.Text = htCompanyInfo(6)
            txtCompanyZip.Text = htCompanyInfo(7)

            txtCompanyPhone.Text = htCompanyInfo(8)

            Dim htVendorInfo As New Hashtable
            RetrieveVendorInfomation(htVendorInfo)

            txtVendorID.Text = htVendorInfo(0)
            txtVendorName.Text = htVendorInfo(1)
            txtVendorTIN.Text = htVendorInfo(2)
            ' strStreet and strRoom are reused here, so they hold vendor values from this point
            ' on.
            RetrieveRoomFromAddressLine(strStreet, strRoom, htVendorInfo(3), htVendorInfo(4))
            txtVendorStreet.Text = strStreet
            txtVendorRoom.Text = strRoom

            txtVendorCity.Text = htVendorInfo(5)
            txtVendorState.Text = htVendorInfo(6)
            txtVendorZip.Text = htVendorInfo(7)

            oDB = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this row is only read, never submitted.
            oDB.ObjectTrackingEnabled = False
            lngEntryID = g_My1099EntriesID
            ' In add mode no entry matches the Id, so First throws. The catch below then shows no
            ' message and only selects the first box, which leaves the form blank for a new entry.
            oMain_1099 = oDB.Main_1099.Where(Function(o) o.Id.Equals(lngEntryID)).First

            If oMain_1099 IsNot Nothing Then
                With oMain_1099
                    cmbBoxNumber.Text = oMain_1099.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    CheckBox1.Checked = IIf(oMain_1099.Field1 = "X", True, False)

                    txtField1a.Text = .Field2
                    txtField4.Text = .Field3
                    txtField3.Text = .Field4

                    txtField5_1.Text = .Field5
                    txtField6_1.Text = .Field6
                    txtField7_1.Text = .Field7

                    txtField5_2.Text = .Field8
                    txtField6_2.Text = .Field9
                    txtField7_2.Text = .Field10

                    CheckBox2.Checked = IIf(oMain_1099.Field11 = "X", True, False)
                    txtField1b.Text = .Field12
                    txtField1c_1.Text = .Field13
                    txtField1c_2.Text = .Field14
                    txtField1d.Text = .Field15

                End With
            End If


        Catch ex As Exception

            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, vbOKOnly + vbExclamation, g_MSGText)
                ' In edit mode a failed load disables OK, so a half-filled form cannot overwrite
                ' the stored row.
                ActOk.Enabled = False
            End If
            ' This needs the combo to be filled already, which the Load handler does before
            ' calling RetrieveInfomation.
            cmbBoxNumber.SelectedIndex = 0

        End Try


    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub


    Private Sub Form_1099_NEC_26_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only year 2026 sets the form background image and the year text; any other year leaves
        ' both unchanged.
        Select Case g_strYear
            Case 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_26
                TextBox1.Text = g_strYear


            Case Else

        End Select



        ' The items are added before RetrieveInfomation runs, so its Text assignment and
        ' SelectedIndex = 0 have entries to match.
        For Each oItem In listBox1099_NEC_25
            cmbBoxNumber.Items.Add(oItem)
        Next

        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        RetrieveInfomation()

    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        ' The same flag tells RetrieveInfomation whether a load failure should be reported.
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField4.KeyPress, txtField3.KeyPress, txtField1d.KeyPress, txtField1b.KeyPress, txtField1a.KeyPress, txtField7_2.KeyPress, txtField7_1.KeyPress, txtField5_2.KeyPress, txtField5_1.KeyPress
        ' Commas cannot be typed but are inserted by the Leave handler. Pasted text skips this
        ' filter, but the Leave handler clears text it cannot convert.
        If Not (Char.IsNumber(e.KeyChar) _
            OrElse Char.IsControl(e.KeyChar) _
            OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub


    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField4.Leave, txtField3.Leave, txtField1d.Leave, txtField1b.Leave, txtField1a.Leave, txtField7_2.Leave, txtField7_1.Leave, txtField5_2.Leave, txtField5_1.Leave
        Dim dblValue As Decimal
        Try
            ' The late-bound String to Decimal conversion throws on empty or invalid text, and the
            ' catch then clears the box. For example, "1234.5" becomes "1,234.50" and "0" becomes
            ' "0.00".
            dblValue = sender.Text
            sender.Text = Math.Round(dblValue, 2).ToString("###,###,###,###,###,##0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_NEC_26_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                ' Pressing Enter moves focus to the next control, as Tab would.
                SendKeys.Send("{TAB}")

        End Select

    End Sub
End Class
