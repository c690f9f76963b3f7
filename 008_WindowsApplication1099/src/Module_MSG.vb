''' <summary>
''' Holds the application's caption texts and shows numbered standard messages in a system-modal box
''' captioned with g_MSGText. Callers pass an ID, or pass ID 0 together with their own text.
''' </summary>
Module Module_MSG
    Friend g_MSGText As String = "Bayview Call Center (DORVOLIO)"
    Friend g_MSGText1 As String = "DORVOLIO"
    Friend g_MSGText2 As String = "Accounts Payable"


    Friend Sub AMEMessageBoxShow(ByVal intMsgID As Integer, Optional ByVal strMessage As String = "..")
        Dim strMsg As String = String.Empty

        ' An ID with no matching case leaves the message empty, and an empty box is still shown.
        Select Case intMsgID
            Case 0
                ' If a caller passes ID 0 without any text, the default ".." is shown.
                strMsg = strMessage
            Case 1
                strMsg = "Report Completed"
            Case 2
                strMsg = "Constant Not Set"
            Case 3
                strMsg = "Do You Want to Exit"
            Case 4
                strMsg = "Do you want to exit out of the Date Entry Screen ?"
            Case 5
                strMsg = "Validated"
            Case 6
                strMsg = "Are you sure you want to delete this user?" & vbCrLf & _
                            "All existing security information will be lost." & vbCrLf & _
                            "Do you really want to delete?" & vbCrLf & _
                            "You will have no other choice than to assign rights manually, if reversed."

            Case 7
                strMsg = "New user rights copied from the selected user." & vbCrLf & _
                        "Allowed events and report permissions have been replaced" & vbCrLf & _
                        "by those of the selected user." & vbCrLf & _
                        "Be sure to close this form and make ammendments only through the security menu."

            Case 8
                strMsg = "Data entered in IRS Control is not editable." & vbCrLf & _
                        "Do you want to edit it?"
        End Select
        ' No button style is added, so the box offers only OK, and the Sub returns nothing to the
        ' caller.
        MsgBox(strMsg, MsgBoxStyle.SystemModal, g_MSGText)
    End Sub

End Module
