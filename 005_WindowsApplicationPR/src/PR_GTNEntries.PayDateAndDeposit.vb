' When the payroll date field loses focus with a date that passes validation, the code looks for a
' date-named employee XML file in the company's Imports folder and, on the user's confirmation,
' loads it into the grid. It then locks the date and moves to the first docking page. The other
' handlers toggle a label from a radio button, copy one combo's selection index into another, and
' switch the reference text between an ACH-style code and the next check number.
Imports System.Data.SqlServerCe

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    Private Sub c1DateEdit1_Leave(sender As System.Object, e As System.EventArgs) Handles C1DateEdit1.Leave

        If NewValidationPayrollDate(C1DateEdit1) = True Then

            Dim strFilename As String = ""
            ' The date is formatted as eight year-month-day digits, so each pay date maps to
            ' exactly one file name.
            strFilename = g_strDatabasePath & g_strMyCompanyID & "\Imports\Employees_" & Format(C1DateEdit1.Value, "yyyyMMdd") & "_PR.Xml"

            If System.IO.File.Exists(strFilename) = True Then

                Dim f As New ErrorForm
                f.g_blnFlagYes = True
                f.g_strTextMSG = "Update Payroll Information with this file?"
                If f.ShowDialog() = Windows.Forms.DialogResult.Yes Then

                    Me.RadioButton4.Checked = True
                    Me.TextBox11.Text = strFilename
                    Me.C1FlexGrid1.ReadXml(strFilename)
                    ' A disabled control cannot take focus again, so Leave cannot reload another
                    ' file over the grid already filled.
                    C1DateEdit1.Enabled = False

                    C1DockingTab1.SlideShowPage(0)

                End If

            End If

        End If

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If Me.RadioButton4.Checked = True Then
            Me.Label24.Visible = False
        Else
            Me.Label24.Visible = True
        End If
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Only the index is copied, so both combos must list their items in the same order.
        Me.ComboBox4.SelectedIndex = Me.ComboBox5.SelectedIndex
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.CheckBox1.Checked = True Then

            If g_blnDefaultDirectDepositCheckFormat_Setup = True Then
                ' An empty date box falls back to today's date, so the reference always ends in
                ' eight digits.
                If C1DateEdit1.TextLength > 0 Then
                    Me.TextBox1.Text = "ACHDD" & CDate(C1DateEdit1.Value).ToString("yyyyMMdd")
                Else
                    Me.TextBox1.Text = "ACHDD" & Today.ToString("yyyyMMdd")
                End If

            End If

            If Mid(g_strCustomerModules, 6, 1) = "T" Then
                Me.CheckBox1.Enabled = True
            End If

        Else
            If blnFlagShowAccountInfo = True Then
                ' Unchecking replaces the reference with the next check number for the account
                ' selected in ComboBox2.
                Me.TextBox1.Text = CStr(GetNextCheckNumber(CLng(Me.ComboBox2.SelectedValue)))
            End If

        End If
    End Sub
End Class
