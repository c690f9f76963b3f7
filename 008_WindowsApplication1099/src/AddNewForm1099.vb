' Dialog for choosing a vendor and a 1099 form type before opening a new-form screen. On load it
' fills both combos and selects the first form type. Leaving the vendor combo looks the vendor up
' in Main_Vendors, puts its Id in the shared g_MyVendorID and preselects that vendor's recorded
' form type. OK checks both choices, puts the form type in g_My1099Form, then either warns of a
' duplicate through FormAlreadyExists or sets g_blnAddNewInformation and calls OpenScreeForm.
Imports System.Data.Linq.SqlClient
Friend Class AddNewForm1099
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub AddNewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetVendorsList(C1Combo1) 'Cargar el combo de Vendors 
        Get1099FormList(cmb1099Form)
        cmb1099Form.SelectedIndex = 0
    End Sub

    Private Sub C1Combo1_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Combo1.Close
        ' Sends a keystroke from the string table after the vendor drop-down closes.
        SendKeys.Send(StringProtection.StringTable.GetString(190134))
    End Sub

    Private Sub C1Combo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1Combo1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The keystroke is sent only when Enter is pressed on an empty vendor combo.
                If C1Combo1.Text.Length = 0 Then SendKeys.Send(StringProtection.StringTable.GetString(190148))
        End Select
    End Sub

    Private Sub C1Combo1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Combo1.Leave
        ' Text that matches no list item is cleared and the vendor id is dropped, so
        ' ValidateEntries will reject the entry.
        If C1Combo1.SelectedIndex < 0 Then
            sender.text = ""
            g_MyVendorID = Nothing
        Else
            Try
                Dim db As New MyDatabaseContext(g_strConnectionString)
                ' The lookup only reads, so change tracking is turned off.
                db.ObjectTrackingEnabled = False
                Dim strVendorID As String = C1Combo1.SelectedValue.ToString
                ' First throws when no vendor matches, and the Catch then clears the entry the
                ' same way as an unmatched selection.
                Dim resultcon = (From Main_Vendors In db.Main_Vendors Where Main_Vendors.VendorID.Equals(strVendorID)).First
                If Not (resultcon Is Nothing) Then
                    g_MyVendorID = resultcon.Id
                    ' Appending "" turns a Nothing Type1099 into an empty string before it sets
                    ' the form-type combo.
                    cmb1099Form.Text = resultcon.Type1099 & ""
                End If
            Catch ex As Exception
                sender.text = ""
                g_MyVendorID = Nothing
            End Try
        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If ValidateEntries() Then
            'Guardar la nueva informacion 
            Dim _resutl As Long = 0
            ' SelectedItem cannot be Nothing here because ValidateEntries has already checked it.
            g_My1099Form = cmb1099Form.SelectedItem.ToString ''g_My1099Form la utilizo para los 2 casos 
            'verificar que no exista el mismo Form1099 a la misma compania 
            If FormAlreadyExists() Then
                AMEMessageBoxShow(7, StringProtection.StringTable.GetString(190214))
            Else 'Guardar la nueva informacion 
                ' The flag is set before OpenScreeForm runs and stays set even when that call
                ' returns False.
                g_blnAddNewInformation = True
                If Not (OpenScreeForm()) Then
                    AMEMessageBoxShow(6, StringProtection.StringTable.GetString(190222))
                End If
            End If
        End If
    End Sub


    Private Function ValidateEntries() As Boolean
        If IsNothing(g_MyVendorID) Then
            AMEMessageBoxShow(1, StringProtection.StringTable.GetString(190230))
            Return False
        End If
        If cmb1099Form.SelectedItem Is Nothing OrElse String.IsNullOrEmpty(cmb1099Form.SelectedItem.ToString) Then
            AMEMessageBoxShow(2, StringProtection.StringTable.GetString(190238))
            Return False
        End If
        Return True
    End Function

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub cmb1099Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmb1099Form.KeyDown
        ' Enter moves focus only while the list is closed, leaving Enter on an open list to the
        ' combo.
        If (Not cmb1099Form.DroppedDown) Then
            If (e.KeyCode = Keys.Enter) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub


    Private Sub AddNewForm1099_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the form-type combo is left to its own KeyDown handler, so no keystroke
                ' is sent here.
                If cmb1099Form.Focused Then Exit Select
                SendKeys.Send(StringProtection.StringTable.GetString(190246))
        End Select
    End Sub

End Class
