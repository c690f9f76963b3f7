' Lets the user pick a payroll date, lists that day's employee checks in a grid, and emails a pay
' stub attachment to each ticked employee who has an email address. Leaving the date box loads the
' grid through RetrieveCheckInfomation. ActOk_Click validates the SMTP host and sender, then for
' each selected row calls SendingPayStubInformation and then SendingEmail. The two calls get the
' same date and employee ID. The SMTP settings are read from a per-company XML file when the form
' loads and written back to it after sending. The form-level intSmtpPort is the one value shared
' between loading and sending.
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports C1.Win.C1FlexGrid
Partial Friend Class PR_Email
    ''' <summary>
    ''' Port override read from the XML settings. Zero means no override, so SendingEmail keeps its
    ''' 465 or 587 default.
    ''' </summary>
    Dim intSmtpPort As Integer = 0
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_Email_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Settings are restored before the date is defaulted, so the SMTP fields are filled in
        ' before the user starts working.
        Me.VisualStyle = g_ProgramVisualStyle
        GetScreenXMLInformation()
        ' Makes the fixed first column as wide as the header row is tall.
        Me.C1FlexGrid1.Cols(0).Width = C1FlexGrid1.Rows(0).HeightDisplay
        Me.C1FlexGrid1.ShowCursor = True
        If c1DateEdit1.Text.Length = 0 Then
            c1DateEdit1.Value = Date.Today
        End If
        c1DateEdit1.Focus()
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Asc of the key char is compared with Keys.Enter, which is 13. A valid date forwards a
        ' key sequence through SendKeys, and an invalid one is wiped.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956168))
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub RetrieveCheckInfomation()
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Change tracking is turned off because this context is only used for reading.
            Dim dbDataContext As New MyDatabaseContext(g_strConnectionString)
            dbDataContext.ObjectTrackingEnabled = False
            ' Only checks tied to an employee and dated exactly on the entered date are listed.
            ' Every column is a Key property, and Select starts out False for each row.
            Dim q = From checks In dbDataContext.Main_CheckRegister Where checks.CheckDate.Equals(CDate(c1DateEdit1.Text)) AndAlso (checks.IdEmployee IsNot Nothing) _
                    Order By checks.CheckDate Descending _
                    Select New With {Key .Select = False, _
                                     Key .Id = checks.Id, _
                                     Key .Email = checks.PR_EmployeeInfo.Main_AddressInfo.Email, _
                                     Key .CheckDate = checks.CheckDate, _
                                     Key .CheckNumber = checks.CheckNumber, _
                                     Key .EmpID = checks.PR_EmployeeInfo.EmpID, _
                                     Key .EmployeeName = String.Concat(New String() {checks.PR_EmployeeInfo.FName, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956200), checks.PR_EmployeeInfo.MInitial, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956206), checks.PR_EmployeeInfo.LName}), _
                                     Key .CheckTotalAmount = checks.CheckTotalAmount}
            ' Clears only the cell contents, so old rows don't remain if the rebinding below is
            ' skipped.
            Me.C1FlexGrid1.Clear(ClearFlags.Content)
            If IsDate(c1DateEdit1.Text) Then
                If Not q Is Nothing Then
                    ' Binding the query is what runs it. Column 0 is the fixed column, so the data
                    ' starts at column 1: ActOk_Click reads column 1 as the tick, 2 as the check
                    ' Id, 3 as the email and 6 as the EmpID.
                    Me.C1FlexGrid1.DataSource = q
                    C1FlexGrid1.Cols(1).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956212)
                    C1FlexGrid1.Cols(2).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956228)
                    ' The Id column stays bound so ActOk_Click can read it, but it is hidden from
                    ' the user.
                    C1FlexGrid1.Cols(2).Visible = False
                    C1FlexGrid1.Cols(3).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956236)
                    C1FlexGrid1.Cols(4).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956250)
                    C1FlexGrid1.Cols(5).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956262)
                    C1FlexGrid1.Cols(6).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956290)
                    C1FlexGrid1.Cols(7).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956316)
                    C1FlexGrid1.Cols(8).Caption = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956346)
                    With C1FlexGrid1.Cols(7)
                        .DataType = GetType(Decimal)
                        .Format = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956374)
                    End With
                    Me.C1FlexGrid1.AutoSizeCols()
                    Me.C1FlexGrid1.DrawMode = DrawModeEnum.OwnerDraw
                End If
            End If
        Catch ex As Exception
            ' Database or binding errors are reported here, and the grid is left cleared.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956382) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' If validation fails, nothing is sent and the form stays open so the user can correct the
        ' fields.
        If ValidateEntries() Then
            ' Starts at row 1 to skip the header row.
            For i As Integer = 1 To Me.C1FlexGrid1.Rows.Count - 1
                If CBool(C1FlexGrid1(i, 1)) = True Then
                    ' Selected rows with an empty email are skipped silently.
                    If Convert.ToString(C1FlexGrid1(i, 3)).Length > 0 Then
                        ' Runs before SendingEmail for the same row. SendingEmail builds its
                        ' attachment path from this same date and employee ID.
                        SendingPayStubInformation(C1PdfDocument1, CLng(C1FlexGrid1(i, 2)), CDate(c1DateEdit1.Value), C1FlexGrid1(i, 6).ToString, CheckBox2.Checked, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956482))
                        SendingEmail(C1FlexGrid1(i, 3).ToString, CDate(c1DateEdit1.Value), C1FlexGrid1(i, 6).ToString)
                    End If
                End If
            Next
            ' Settings are saved and the form closes only after every selected row has been tried.
            ' Send errors don't stop the loop.
            SaveScreenXMLInformation()
            Me.Close()
        End If
    End Sub

    Private Function ValidateEntries() As Boolean
        ' TextBox1 becomes the SMTP host in SendingEmail, so it must not be empty.
        If String.IsNullOrEmpty(TextBox1.Text) Then
            AMEMessageBoxShow(28, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956496))
            Return False
        End If
        ' TextBox2 becomes the From address of every message.
        If Not GettingValidEmailAddress(TextBox2.Text) Then
            AMEMessageBoxShow(29, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956504))
            TextBox2.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub SendingEmail(ByVal strMailTo As String, ByVal datDate As Date, ByVal strEmployeeID As String)
        ' The MailMessage is created outside the Try so the Finally block can always dispose it.
        Dim msg As New System.Net.Mail.MailMessage, strAttachFilename As String
        Try
            strAttachFilename = g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956512)
            ' Path = database path + company ID + fixed text + formatted date + separator +
            ' employee ID + suffix. It must match the file produced for that employee and date.
            strAttachFilename = strAttachFilename & Format(datDate, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956518)).ToString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956534) & strEmployeeID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956540)
            msg.From = New System.Net.Mail.MailAddress(TextBox2.Text)
            msg.To.Add(strMailTo)
            ' The subject combines TextBox4's text with the check date in short date format.
            msg.Subject = TextBox4.Text & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956552) & datDate.ToShortDateString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956560)
            msg.Body = TextBox5.Text
            msg.Attachments.Add(New Attachment(strAttachFilename))
            Using smtp As SmtpClient = New SmtpClient()
            smtp.Host = TextBox1.Text
            ' Checked selects port 465 with SSL on. Unchecked selects port 587 and leaves
            ' EnableSsl unset.
            If CheckBox1.Checked Then
                smtp.Port = 465
                smtp.EnableSsl = True
            Else
                smtp.Port = 587
            End If
            ' A stored port overrides either default but keeps the SSL choice. For example, with
            ' the box checked and 2525 stored, mail goes to port 2525 with SSL on.
            If intSmtpPort <> 0 Then
                smtp.Port = intSmtpPort
            End If
            ' Credentials are set only when both the user name and password fields have text. Both
            ' values are trimmed.
            If TextBox6.Text.Length > 0 And TextBox7.Text.Length > 0 Then
                smtp.Credentials = New NetworkCredential(TextBox6.Text.Trim, TextBox7.Text.Trim)
            End If

            smtp.Send(msg)
            End Using
        Catch ex As Exception
            ' A failure is shown per recipient and swallowed, so ActOk_Click goes on to the next
            ' row.
            MessageBox.Show(ex.Message, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956566))
        Finally
            ' Disposing the message also disposes its attachment, which releases the handle on the
            ' stub file.
            msg.Dispose()
        End Try
    End Sub

    Private Sub GetScreenXMLInformation()
        ' If the settings file does not exist, the fields keep their designer defaults and
        ' intSmtpPort stays 0.
        If System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956602)) Then
            Dim mainXMLDocument As XDocument
            mainXMLDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956636))
            Dim main = From ParentElement In mainXMLDocument.Descendants(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956670)) _
                       Select ParentElement
            ' Every matching element is applied in turn, so when there are several, the last one's
            ' values win.
            For Each securityinformation As XElement In main
                TextBox1.Text = securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956688)).Value
                TextBox6.Text = securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956704)).Value
                ' The checkbox is ticked only when the stored text equals one specific string.
                ' Anything else, including a missing element, leaves it unticked.
                CheckBox1.Checked = IIf(securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956720)).Value = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956736), True, False)
                TextBox2.Text = securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956742)).Value
                CheckBox2.Checked = IIf(securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956758)).Value = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956774), True, False)
                ' When the port element is missing, the Value property gives Nothing and the port
                ' falls back to 0. Otherwise its text is converted to Integer.
                intSmtpPort = IIf(Not IsNothing(securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956780)).Value), securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956796)).Value, 0)
            Next
        End If
    End Sub

    Private Sub SaveScreenXMLInformation()
        Dim securityInfo As New WELSANOR.MainSecurityManager
        ' Saving never creates the file. If it does not already exist, settings are not kept.
        If Not System.IO.File.Exists(g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956812)) Then
            Return
        End If
        Dim mainXMLDocument As XDocument = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956812))
        Dim main = From ParentElement In mainXMLDocument.Descendants(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956846)) _
                   Select ParentElement
        ' Writes back the host, user name, SSL flag, sender and CheckBox2. The password and the
        ' port are not written.
        For Each securityinformation As XElement In main
            securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956864)).Value = TextBox1.Text
            securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956880)).Value = TextBox6.Text
            securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956896)).Value = IIf(CheckBox1.Checked = True, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956912), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956918))
            securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956924)).Value = TextBox2.Text
            securityinformation.Elements(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956940)).Value = IIf(CheckBox2.Checked = True, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956956), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956962))
        Next
        mainXMLDocument.Save(g_strDatabasePath & g_strMyCompanyID & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(956968))
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        ' The grid is reloaded only when the payroll date passes NewValidationPayrollDate.
        ' Otherwise the previous rows stay.
        If NewValidationPayrollDate(c1DateEdit1) Then
            RetrieveCheckInfomation()
        End If
    End Sub

End Class
