' Emails a paystub report as an attachment over SMTP on port 587 with SSL and the supplied
' credentials. SendSingleMessage builds the message, attaches the report file that GetReportFile
' finds for the paystub date, and starts a non-blocking send with the message as the user state.
' MessageSendCompleted gets that state back, writes a debug line on failure, and disposes both the
' message and the client. If building the message fails first, the catch block disposes them
' instead.
Imports System.Net.Mail

Public Class Class_Mail
Public Shared MailSubject As String
    Public Shared Async Sub SendSingleMessage(ByVal userName As String, ByVal password As String, ByVal message As String, ByVal fromAddress As String, ByVal tooAddress As String, ByVal subject As String, ByVal paystubDate As Date)
        ' This call owns the client until SendAsync starts, and after that the completion handler
        ' owns it and disposes it.
        Dim mySmtpClient As New SmtpClient(AME_Language.RStr(24236), 587)
        'set smtp-client with basicAuthentication
        mySmtpClient.UseDefaultCredentials = True
        mySmtpClient.EnableSsl = True
        Dim basicAuthenticationInfo As New System.Net.NetworkCredential(userName, password)
        mySmtpClient.Credentials = basicAuthenticationInfo
        Dim myMail As System.Net.Mail.MailMessage = Nothing
        Try
            ' add from,to mailaddresses
            fromAddress = AME_Language.RStr(22504)
            myMail = New System.Net.Mail.MailMessage(fromAddress, tooAddress)
            ' add ReplyTo
            myMail.ReplyToList.Add(fromAddress)

            ' set subject and encoding
            myMail.Subject = subject

            myMail.SubjectEncoding = System.Text.Encoding.UTF8
            ' set body-message and encoding
            myMail.Body = message
            myMail.BodyEncoding = System.Text.Encoding.UTF8

            'attachment
            Dim Paystubsfile As String = GetReportFile(paystubDate, AME_Language.RStr(13302))
            Dim at As New System.Net.Mail.Attachment(Paystubsfile, FileTools.GetMIMEType(AME_Language.RStr(13302)))
            myMail.Attachments.Add(at)

            ' text or html
            myMail.IsBodyHtml = False


            ' bind completed-event handler
            AddHandler mySmtpClient.SendCompleted, AddressOf MessageSendCompleted
            If mySmtpClient Is Nothing Then Exit Sub
            ' Yields once, so the rest of the method runs as a continuation. Because this is an
            ' Async Sub, callers cannot await the send or see its outcome.
            Await Task.Delay(1)
            mySmtpClient.SendAsync(myMail, myMail)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.ToString())
            If myMail IsNot Nothing Then myMail.Dispose()
            mySmtpClient.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs whether the send succeeded or failed, and a success writes nothing. UserState carries
    ''' the message passed as SendAsync's second argument.
    ''' </summary>
    Private Shared Sub MessageSendCompleted(ByVal sender As Object, ByVal eventArguments As System.ComponentModel.AsyncCompletedEventArgs)
        Dim msg As System.Net.Mail.MailMessage = TryCast(eventArguments.UserState, System.Net.Mail.MailMessage)

        If eventArguments.Error IsNot Nothing Then

            If TypeOf eventArguments.Error Is System.Net.Mail.SmtpException Then

                Debug.WriteLine(AME_Language.RStr(17166))

            Else

                Debug.WriteLine(AME_Language.RStr(17254))

            End If

        End If

        If msg IsNot Nothing Then msg.Dispose()
        Dim client As SmtpClient = TryCast(sender, SmtpClient)
        If client IsNot Nothing Then client.Dispose()

    End Sub
End Class
