' Handles control behaviour on the employee form. It loads screen settings from an XML file in the
' company's database folder. A combo box selection switches eight check boxes on or off together,
' and four check boxes each lock a partner box in the checked state. Rows are added to and removed
' from four grids through buttons and through right-click menus that are built on each click.
Imports System
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports C1.Win.C1FlexGrid



Imports System.Drawing.Printing

Imports System.Windows.Forms

Imports System.Collections.Generic

Imports System.Linq
Imports System.Xml.Linq

Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub GetScreenXMLInformation()

        ' The path joins the two globals directly, so the file sits in a folder named after the
        ' company ID beneath the database path.
        Dim xmlDoc As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\ScreenVersion.xml")

        ' Each "des" element is applied in turn, so when the file holds several, the last one's
        ' values stay on screen.
        Dim query6 As IEnumerable(Of XElement) = From contacts1 In xmlDoc.Descendants("des") Select contacts1
        For Each info As XElement In query6
            ' The "install" text is converted implicitly to an index, so it must be numeric and
            ' within the combo's item range.
            cmbBoxNumber.SelectedIndex = info.Elements("install").Value
            TextBox108.Text = info.Elements("desCID").Value

        Next
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' Index 3 enables cmbBoxNumber and clears the eight boxes. Any other index disables it and
        ' checks them all. Setting Checked from code works even on a box that another handler has
        ' disabled.
        If ComboBox2.SelectedIndex = 3 Then
            cmbBoxNumber.Enabled = True
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox7.Checked = False
            CheckBox8.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox13.Checked = False

        Else
            cmbBoxNumber.Enabled = False
            CheckBox2.Checked = True
            CheckBox3.Checked = True
            CheckBox4.Checked = True
            CheckBox7.Checked = True
            CheckBox8.Checked = True
            CheckBox9.Checked = True
            CheckBox10.Checked = True
            CheckBox13.Checked = True

        End If

    End Sub


    Private Sub C1Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Button4.Click
        C1FlexGrid1.Rows.Add()
    End Sub

    Private Sub C1Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Button6.Click
        C1FlexGrid2.Rows.Add()
    End Sub

    Private Sub C1Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Button3.Click
        ' The count check stops removal once only one row is left. The row removed is the grid's
        ' current cursor row.
        If C1FlexGrid1.Rows.Count > 1 Then
            C1FlexGrid1.Rows.Remove(C1FlexGrid1.Row)
        End If
    End Sub
    Private Sub C1Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Button5.Click
        ' Same guard as C1Button3, applied to C1FlexGrid2.
        If C1FlexGrid2.Rows.Count > 1 Then
            C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' Checking CheckBox5 forces CheckBox2 on and locks it. Unchecking only unlocks it and
        ' leaves CheckBox2 checked. CheckBox6, CheckBox14 and CheckBox15 follow the same pattern.
        If CheckBox5.Checked = True Then

            CheckBox2.CheckState = CheckState.Checked
            CheckBox2.Enabled = False


        Else
            CheckBox2.Enabled = True
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged

        If CheckBox6.Checked = True Then

            CheckBox8.CheckState = CheckState.Checked
            CheckBox8.Enabled = False


        Else
            CheckBox8.Enabled = True
        End If
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        If CheckBox14.Checked = True Then

            CheckBox11.CheckState = CheckState.Checked
            CheckBox11.Enabled = False


        Else
            CheckBox11.Enabled = True
        End If
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then

            CheckBox12.CheckState = CheckState.Checked
            CheckBox12.Enabled = False


        Else
            CheckBox12.Enabled = True
        End If
    End Sub


    Private Sub C1FlexGrid4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid4.MouseDown
        ' A new menu is built on every right click. Show does not block, so handlers attached
        ' after it still catch the user's choice.
        If e.Button = MouseButtons.Right Then
            Dim ContextMenu1 As New ContextMenuStrip()
            ContextMenu1.Items.Add("Add")
            ContextMenu1.Items.Add("Delete")
            ContextMenu1.Show(C1FlexGrid4, New Point(e.X, e.Y))
            AddHandler ContextMenu1.Items(0).Click, AddressOf AddPayType_Click
            AddHandler ContextMenu1.Items(1).Click, AddressOf DeletePayType_Click
            ' Dispose is queued with BeginInvoke so the Closed event and any item Click can finish
            ' before the menu is released.
            AddHandler ContextMenu1.Closed, Sub(s As Object, a As ToolStripDropDownClosedEventArgs) BeginInvoke(New MethodInvoker(AddressOf ContextMenu1.Dispose))
        End If
    End Sub


    ''' <summary>
    ''' Has no parameters; VB's relaxed delegate conversion lets it serve as a Click handler.
    ''' </summary>
    Private Sub AddPayType_Click()
        C1FlexGrid4.Rows.Add()
    End Sub


    Private Sub DeletePayType_Click()
        ' Keeps at least one row and removes the current row, as the button handlers do.
        If C1FlexGrid4.Rows.Count > 1 Then
            C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the C1FlexGrid4 menu. Its items reach the same row operations as C1Button4 and
    ''' C1Button3.
    ''' </summary>
    Private Sub C1FlexGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim ContextMenu1 As New ContextMenuStrip()
            ContextMenu1.Items.Add("Add")
            ContextMenu1.Items.Add("Delete")
            ContextMenu1.Show(C1FlexGrid1, New Point(e.X, e.Y))
            AddHandler ContextMenu1.Items(0).Click, AddressOf AddPreTax_Click
            AddHandler ContextMenu1.Items(1).Click, AddressOf DeletePreTax_Click
            AddHandler ContextMenu1.Closed, Sub(s As Object, a As ToolStripDropDownClosedEventArgs) BeginInvoke(New MethodInvoker(AddressOf ContextMenu1.Dispose))
        End If
    End Sub


    Private Sub AddPreTax_Click()
        C1FlexGrid1.Rows.Add()
    End Sub

    Private Sub DeletePreTax_Click()
        If C1FlexGrid1.Rows.Count > 1 Then
            C1FlexGrid1.Rows.Remove(C1FlexGrid1.Row)
        End If
    End Sub

End Class
