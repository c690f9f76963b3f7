' Loads a saved check into the edit form and saves it back. RetrieveCheckInfomation reads the
' check register row, fills the header controls, then the pay-type and deduction grids, and sets
' the flags that ActOk_Click reads. Those flags decide how many confirmations appear before
' SaveCheck and DeleteCheckInfo run. The pay-type grid also gets a right-click menu for adding and
' removing rows, and the locality combo refills two locality grids.
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq.SqlClient
Imports System.Linq
Imports Microsoft.VisualBasic.FileIO
Partial Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        ' SetLocalityInformation refills both grids for the chosen locality. The employee's stored
        ' codes are written back into cell (0,0) afterwards so the refill does not lose them; when
        ' a code is Nothing, the cell keeps whatever the refill put there.
        Call SetLocalityInformation(ComboBox9.Text, C1FlexGrid7, C1FlexGrid8)

        If Not m_EmployeeLocalCode Is Nothing Then C1FlexGrid7(0, 0) = m_EmployeeLocalCode
        If Not m_EmployeeLocalOtherCode Is Nothing Then C1FlexGrid8(0, 0) = m_EmployeeLocalOtherCode
    End Sub

    ''' <summary>
    ''' The latest right-click menu is kept here so it can be disposed when the next one replaces it
    ''' or when the form closes.
    ''' </summary>
    Private m_PayTypeGridMenu As ContextMenuStrip

    Private Sub PR_EditCheck_DisposePayTypeGridMenu(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If m_PayTypeGridMenu IsNot Nothing Then m_PayTypeGridMenu.Dispose()
    End Sub

    Private Sub C1FlexGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Every right-click builds a new menu. Disposing the old one first means only one menu
            ' is ever alive.
            If Not m_PayTypeGridMenu Is Nothing Then m_PayTypeGridMenu.Dispose()
            Dim mnu As New ContextMenuStrip
            m_PayTypeGridMenu = mnu
            mnu.Items.Add(NSC(948648))
            mnu.Items.Add(NSC(948658))
            mnu.Show(C1FlexGrid1, New Point(e.X, e.Y))
            ' The handlers rely on item order: index 0 deletes and index 1 adds. VB's relaxed
            ' delegate conversion lets these parameterless subs handle Click.
            AddHandler mnu.Items(0).Click, AddressOf DeletePayType_Click
            AddHandler mnu.Items(1).Click, AddressOf AddPayType_Click
        End If
    End Sub

    Private Sub DeletePayType_Click()
        ' Removes the grid's current row only while more than one row exists. With a Count of 1,
        ' nothing happens.
        If C1FlexGrid1.Rows.Count > 1 Then
            C1FlexGrid1.Rows.Remove(C1FlexGrid1.Row)
        End If
    End Sub

    Private Sub AddPayType_Click()
        C1FlexGrid1.Rows.Add()
    End Sub

    Private Sub RetrieveCheckInfomation(ByVal CheckID As Long)

        Try
            Dim db As New MyDatabaseContext(Utility.g_strConnectionString)
            ' Tracking is turned off because this context only reads data and never submits
            ' changes.
            db.ObjectTrackingEnabled = False

            ' First throws when no check has this Id, so the Nothing test below never sees a
            ' missing row; the Catch then reports the error and keeps OK disabled.
            Dim mainQuery As Main_CheckRegister = (From p In db.Main_CheckRegister Where p.Id = CheckID Select p).First

            If Not mainQuery Is Nothing Then
                ComboBox2.SelectedValue = mainQuery.IdCheckingAccount
                If Not IsNothing(mainQuery.PrDirectDeposit) Then CheckBox1.Checked = mainQuery.PrDirectDeposit
                ' Concatenating with an empty string turns the check number into text.
                If Not IsNothing(mainQuery.CheckNumber) Then TextBox1.Text = String.Concat(mainQuery.CheckNumber, "")
                C1DateEdit1.Value = mainQuery.CheckDate
                C1DateEdit2.Value = mainQuery.PrBeginPeriodDate
                C1DateEdit3.Value = mainQuery.PrEndPeriodDate
                C1FlexGrid6(0, 1) = mainQuery.IdEmployee
                C1FlexGrid6(0, 2) = mainQuery.IdEmployee
                TextBox6.Text = mainQuery.PrWeeksWorked
                ' The pay-type and deduction grids are filled only after the header fields are
                ' set. blnFlagCheckInfo is set only if every step up to here succeeded.
                Call RetrievePayTypeInfomation(g_EntriesID)
                Call RetrieveDeductionInfomation(g_EntriesID)
                blnFlagCheckInfo = True
                ' A posted check with PostID 0 stays editable but sets blnFlagOldPostToGL, which
                ' makes ActOk_Click ask twice. Any other PostID disables OK, so the check cannot
                ' be saved.
                If mainQuery.GLPosted Then
                    If mainQuery.PostID = 0 Then
                        CheckBox2.Checked = True
                        blnFlagOldPostToGL = True
                    Else
                        CheckBox2.Checked = True
                        ActOk.Enabled = False
                    End If
                Else
                    CheckBox2.Checked = False
                End If
            End If

        Catch ex As Exception
            ' Any failure while loading disables OK, so a partly loaded check is never saved.
            ActOk.Enabled = False
            MsgBox("Error on retrieve check information:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    Private Sub RetrieveDeductionInfomation(ByVal CheckID As Long)

        Dim rowIndex As Int32 = 0
        Try
            Dim db As New MyDatabaseContext(Utility.g_strConnectionString)
            db.ObjectTrackingEnabled = False

            ' Each deduction row is projected with its description code and its locality tax code,
            ' ordered by IdDescription.
            Dim queryDeduction = (From p In db.PR_DeductionInformation Where p.Main_CheckRegister.Id = CheckID Order By p.IdDescription Select
                                  p.Id,
                                  p.IdDescription,
                                  p.PR_Descriptions.CodeID,
            p.Amount, p.StateCode, LocalCode = p.PR_LocalityCode.TaxCode)

            ' Because the rows are typed As Object, deduction.CodeID and the comparisons below are
            ' late-bound. Codes other than 2 and 4 are skipped.
            For Each deduction As Object In queryDeduction
                Dim codeID As Object = deduction.CodeID
                If codeID = 2 Then 'State
                    C1FlexGrid2.Rows.Add()
                    ' After Add, the new row is the last one. For example, a Count of 3 gives row
                    ' index 2.
                    rowIndex = C1FlexGrid2.Rows.Count - 1
                    C1FlexGrid2.Item(rowIndex, 0) = deduction.StateCode
                    C1FlexGrid2.Item(rowIndex, 1) = deduction.Amount
                ElseIf codeID = 4 Then 'Local
                    C1FlexGrid4.Rows.Add()
                    rowIndex = C1FlexGrid4.Rows.Count - 1
                    C1FlexGrid4.Item(rowIndex, 0) = deduction.LocalCode
                    C1FlexGrid4.Item(rowIndex, 1) = deduction.Amount
                End If
            Next

        Catch ex As Exception
            MsgBox("Error on retrieve pay deduction information:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub ActivitiesForm_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter sends the keystrokes returned by NSC(949100) through SendKeys.
            SendKeys.Send(NSC(949100))
        End If
    End Sub


    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim msg As String = String.Empty
        If ValidateEntries() Then
            ' Nothing happens unless ValidateEntries passes. A previously posted check needs two
            ' OK confirmations; otherwise a single Yes is enough.
            If blnFlagOldPostToGL Then

                msg = NSC(949114)

                Select Case MessageBox.Show(msg, g_MSGText, System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.OK
                        'OK
                    Case Else 'Cancel
                        Exit Sub
                End Select

                msg = NSC(949316)

                Select Case MessageBox.Show(msg, g_MSGText, System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.OK
                        ' DeleteCheckInfo runs only after SaveCheck reports success. If the save
                        ' fails, the form stays open and nothing is deleted.
                        If SaveCheck() Then
                            DeleteCheckInfo(g_EntriesID)
                            ' FormatNumber shows the total with two decimals in the current
                            ' culture, so "1234.5" becomes "1,234.50" under US settings.
                            Call UpdateHistoryInformation(NSC(949346), NSC(949408), g_EntriesID, C1DateEdit1.Text, FormatNumber(TextBox2.Text, 2))
                            Me.Close()
                        End If
                    Case Else 'Cancel
                        Exit Sub
                End Select
            Else
                msg = NSC(949448)

                Select Case MessageBox.Show(msg, g_MSGText, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
                    Case Windows.Forms.DialogResult.Yes
                        If SaveCheck() Then
                            DeleteCheckInfo(g_EntriesID)
                            Me.Close()
                        End If
                    Case Else
                        Exit Sub
                End Select
            End If
        End If
    End Sub


End Class
