' Edits one 1099-NEC record, chosen by g_1099MiscID, on a form whose layout depends on g_Year.
' Load picks the background image and the box-number list for the year, then RetrieveInfomation
' fills the company and vendor blocks and copies the stored fields into the controls. OK runs
' UpdateInfo, which writes the controls back to the same row and derives the federal, box and
' total amounts with ParseAmount. The amount boxes share one keypress filter and one Leave handler
' that reformats them to two decimals. Only after 2024 is the extra txtField3 amount shown, stored
' and added to the total.
Imports System.Globalization

Class PR_1099_NEC_21

    '===========================Get Box Amount================================
    '=========================================================================
    Private Function GetBoxAmount() As Decimal
        Dim decBoxAmount As Decimal = 0

        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                decBoxAmount = ParseAmount(txtField1.Text)
            Case "4"
                decBoxAmount = ParseAmount(txtField3.Text)
            Case "7"
                decBoxAmount = ParseAmount(txtField4.Text)
        End Select

        Return decBoxAmount
    End Function

    '===========================Parse Amount==================================
    '=========================================================================
    Private Function ParseAmount(ByVal strAmount As String) As Decimal
        Dim decAmount As Decimal = 0
        Decimal.TryParse(strAmount, NumberStyles.Number, CultureInfo.CurrentCulture, decAmount)
        Return decAmount
    End Function

    '==================UpdateInfo============================================
    '========================================================================
    Private Sub UpdateInfo()

        Try
            Dim lngId1099Misc As Long
            Dim Db As New MyDatabaseContext(g_strConnectionString)
            Dim tblRecord As Main_1099
            Dim Results As Main_1099

            lngId1099Misc = g_1099MiscID
            ' First throws when no row has this Id; the catch below then shows the message and the
            ' form stays open.
            tblRecord = (From tt In Db.Main_1099 Where tt.Id.Equals(lngId1099Misc)).First

            If Not tblRecord Is Nothing Then
                Results = tblRecord
                With Results
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    ' Void and Corrected are stored as 1 or 0, and the two check boxes as "X" or
                    ' empty text, which RetrieveInfomation reads back the same way.
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked, "X", "")

                    .Field2 = txtField1.Text

                    .Field3 = txtField4.Text
                    ' Field4 is written only after 2024, so a record for an earlier year keeps
                    ' whatever Field4 already held.
                    If g_Year > 2024 Then .Field4 = txtField3.Text

                    .Field5 = txtField5_1.Text
                    .Field6 = txtField6_1.Text
                    .Field7 = txtField7_1.Text
                    .Field8 = txtField5_2.Text
                    .Field9 = txtField6_2.Text
                    .Field10 = txtField7_2.Text
                    .Field11 = IIf(CheckBox2.Checked, "X", "")

                    .FederalAmount = ParseAmount(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    ' Example: txtField1 "1,000.00" and txtField3 "250.00" give a total of 1250
                    ' after 2024, but 1000 for 2024 or earlier, where txtField3 is not counted.
                    If g_Year > 2024 Then
                        .TotalAmount = ParseAmount(txtField1.Text) + ParseAmount(txtField3.Text)
                    Else
                        .TotalAmount = ParseAmount(txtField1.Text)
                    End If

                    .ChangedDate = Now
                End With

                Db.SubmitChanges()
            End If

            ' Reached only if nothing above threw, so a failed save leaves the form open for
            ' another try.
            Me.Close()

        Catch ex As Exception
            MsgBox("Save failed: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim lngId1099Misc As Long
            Dim htCompany As New Hashtable
            Dim htVendor As New Hashtable
            Dim Db As MyDatabaseContext
            Dim tblRecord As Main_1099
            Dim Results As Main_1099

            Call RetrieveCompanyInfomation(htCompany)

            txtFederalID.Text = htCompany(0)
            txtName.Text = htCompany(1)
            txtAddress1.Text = htCompany(3)
            txtAddress2.Text = htCompany(4)
            txtAddress3.Text = htCompany(5) & ", " & htCompany(6) & " " & htCompany(7)
            txtPhone.Text = htCompany(8)

            Call RetrieveVendorInfomation(htVendor)
            txtVendorID.Text = htVendor(0)
            txtVendorName.Text = htVendor(1)
            txtVendorFederalID.Text = htVendor(2)
            txtVendorAddress1.Text = htVendor(3)
            txtVendorAddress2.Text = htVendor(4)
            txtVendorAddress3.Text = htVendor(5) + ", " + htVendor(6) + " " + htVendor(7)

            Db = New MyDatabaseContext(g_strConnectionString)
            ' The row is only read here, so change tracking is turned off for this context.
            Db.ObjectTrackingEnabled = False
            lngId1099Misc = g_1099MiscID
            tblRecord = (From tt In Db.Main_1099 Where tt.Id.Equals(lngId1099Misc)).First

            If Not tblRecord Is Nothing Then
                Results = tblRecord
                ' The box number is set through Text, which matches the stored string against the
                ' items added in Load.
                cmbBoxNumber.Text = tblRecord.BoxNumber
                chkVoid.Checked = Results.Void
                chkCorrected.Checked = Results.Corrected
                CheckBox1.Checked = IIf(tblRecord.Field1 = "X", True, False)

                txtField1.Text = Results.Field2

                txtField4.Text = Results.Field3
                If g_Year > 2024 Then txtField3.Text = Results.Field4

                txtField5_1.Text = Results.Field5
                txtField6_1.Text = Results.Field6
                txtField7_1.Text = Results.Field7
                txtField5_2.Text = Results.Field8
                txtField6_2.Text = Results.Field9
                txtField7_2.Text = Results.Field10
                CheckBox2.Checked = IIf(tblRecord.Field11 = "X", True, False)
            End If

        Catch ex As Exception
            ' Any failure, including First finding no row, falls back to the first box item. This
            ' relies on Load adding the items before this method runs.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    '==========================ActCancel_Click================================
    '=========================================================================
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_NEC_21_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Any year not listed keeps the designer's default image. For 2022 and 2023, Mid from
        ' position 3 shows only the last two digits, so 2023 becomes "23".
        Select Case g_Year
            Case 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_25
                TextBox1.Visible = True
                txtField3.Visible = True
                TextBox1.Text = g_Year
            Case 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_24
                TextBox1.Visible = True
                TextBox1.Text = g_Year
            Case 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_23
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_Year, 3)
            Case 2022
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_22
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_Year, 3)
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_21
        End Select

        If g_Year > 2024 Then
            For Each sTmp In listBox1099_NEC_New
                cmbBoxNumber.Items.Add(sTmp)
            Next
        Else
            For Each sTmp In listBox1099_NEC
                cmbBoxNumber.Items.Add(sTmp)
            Next
        End If

        ' Must run after the box list is filled, since both the stored-value lookup and the error
        ' fallback select from those items.
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        UpdateInfo()
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField7_1.KeyPress, txtField5_1.KeyPress, txtField4.KeyPress, txtField7_2.KeyPress, txtField5_2.KeyPress, txtField1.KeyPress, txtField3.KeyPress
        ' Allows digits, control keys such as Backspace, and "."; all other keys are suppressed.
        ' Commas cannot be typed, although the Leave handler inserts them.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField7_1.Leave, txtField5_1.Leave, txtField4.Leave, txtField7_2.Leave, txtField5_2.Leave, txtField1.Leave, txtField3.Leave
        Dim decValue As Decimal

        Try
            ' The late-bound text-to-Decimal conversion throws on empty or malformed text, such as
            ' two decimal points, and the catch then blanks the box. Example: "1234.5" becomes
            ' "1,234.50".
            decValue = sender.Text
            sender.Text = Decimal.Round(decValue, 2).ToString("#,##0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try

    End Sub

    '-----------MakeUp Enter
    Private Sub Form_1099_NEC_21_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so that pressing it moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub


End Class
