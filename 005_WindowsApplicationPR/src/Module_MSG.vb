' Turns a numeric message ID into fixed dialog text and shows it in a separate ErrorForm window,
' and also holds one shared string field. AMEMessageBoxShow chooses the text with a single Select
' Case. It copies the chosen text into the form's g_strTextMSG field and then opens the window.
' The caller gets nothing back, because no result is returned and no window state is kept here.
' Both members are module-level and Friend, so any code in the same assembly can use them without
' an instance.
Option Strict On
Option Explicit On

''' <summary>
''' Module members are implicitly Shared, so g_MSGText holds one value for the whole process, and
''' changing it affects every later reader.
''' </summary>
Module Module_MSG

    ''' <summary>
    ''' Passed as the second argument of StringDecrypt when the report grids fill the option column.
    ''' </summary>
    Friend g_MSGText As String = "YOUR_ENCRYPTION_KEY"

#Region "Procedure - Validate Function"
    ''' <summary>
    ''' Builds the text for a numbered message and shows it in a new ErrorForm. strMessage is read
    ''' only for ID 0, so its ".." default appears only when ID 0 is called without text.
    ''' </summary>
    Friend Sub AMEMessageBoxShow(ByVal intMsgID As Integer, Optional ByVal strMessage As String = "..")
        ' 0 = Others
        ' 1 = Invalid character string
        ' 2 = Query Database failed
        ' 3 = Update Database failed
        ' 4 = Invalid Database connection
        ' 5 = Invalid Quarter selection

        Dim strMSG As String = String.Empty

        ' An ID with no matching Case leaves strMSG empty, and the window still opens with no
        ' text.
        Select Case intMsgID

            ' For example, AMEMessageBoxShow(0) with no second argument shows "..".
            ' AMEMessageBoxShow(3, "x") ignores "x" and shows the three-line Update Database text.
            Case 0
                ' This is the only case that shows caller-supplied text.
                strMSG = strMessage

            ' The list above names only IDs 0 to 5. For IDs 6 to 34, the Case bodies are the only
            ' place that defines what each number means, so a new ID needs a new Case here.
            Case 1
                ' vbCrLf breaks the dialog text into lines, and " & _" joins the source lines into
                ' one string expression. Each message is therefore built in full before it reaches
                ' the form.
                strMSG = "Invalid character string." & vbCrLf & _
                    "Please avoid the usage of quotes and/or backslashes." & vbCrLf & _
                    "Please try again."

            Case 2
                strMSG = "Query Database failed." & vbCrLf & _
                    "Please make sure the database is connected properly." & vbCrLf & _
                    "Please try again."

            Case 3
                strMSG = "Update Database failed." & vbCrLf & _
                    "Please make sure the database is connected properly." & vbCrLf & _
                    "Please try again."

            ' This is the only message that spans four lines, one more than the other multi-line
            ' messages.
            Case 4
                strMSG = "Invalid Database Connection." & vbCrLf & _
                    "Please make sure the database is connected properly or" & vbCrLf & _
                    "change the database in database setting." & vbCrLf & _
                    "Please try again."

            Case 5
                strMSG = "Invalid Quarter Selection." & vbCrLf & _
                    "Please select another quarter. " & vbCrLf & _
                    "Please try again."

            Case 6
                strMSG = "No Records within the selection if selected." & vbCrLf & _
                    "Can't find the database." & vbCrLf & _
                    "Please fill in the form completely."

            Case 7
                strMSG = "No Records retrieved or inserted in the database yet."

            Case 8
                strMSG = "No Records found in Invalid table from database."

            Case 9
                strMSG = "No Records within the selection."

            ' The double vbCrLf leaves a blank line between the heading and the explanation, which
            ' no other message does.
            Case 10
                strMSG = "Data field can't be empty." & vbCrLf & vbCrLf & _
                    "All the required data field must be filled."

            Case 11
                strMSG = "Invalid operational process." & vbCrLf & _
                    "Please try again."

            Case 12
                strMSG = "Invalid Date." & vbCrLf & _
                    "Please re-select a valid date date."

            Case 13
                strMSG = "Insertion Failed." & vbCrLf & _
                    "No changes in the database."

            Case 14
                strMSG = "Database Master record insertion failed." & vbCrLf & _
                    "Update Database Failed."


            Case 15
                strMSG = "Letter Signatory insertion failed." & vbCrLf & _
                    "Update Database Failed."

            Case 16
                strMSG = "Duplicated Record." & vbCrLf & _
                    "The same values has been inserted in the database." & vbCrLf & _
                    "Please try again."

            Case 17
                strMSG = "No record found in database." & vbCrLf & _
                    "This must be the first time to use within this quarter selection." & vbCrLf & _
                    "Please create a new master record."

            Case 18
                strMSG = "Invalid Year Selection." & vbCrLf & _
                    "Please Check the console selection and re-select the YEAR." & vbCrLf & _
                    "Please try again."

            Case 19
                strMSG = "Invalid input value." & vbCrLf & _
                    "Please check the value and try again."

            Case 20
                strMSG = "The operation could not be completed." & vbCrLf & _
                    "Please check the selection and try again."

            ' Success notices (21, 23 and 25) use the same ErrorForm window as the errors.
            Case 21
                strMSG = "Record deletion sucessed." & vbCrLf & _
                    "Record has been deleted suceesfully. "

            ' The table names melist_submitted and melist_master appear in the user-visible text,
            ' so renaming those tables leaves this message out of date.
            Case 22
                strMSG = "Record not found!" & vbCrLf & _
                    "Data is available in melist_submitted while do NOT have it corresponding record in melist_master table." & vbCrLf & _
                    "Please check and correct it. "

            Case 23
                strMSG = "Record update sucessed." & vbCrLf & _
                    "Record has been updated suceesfully. "

            Case 24
                strMSG = "Invalid Year." & vbCrLf & _
                    "Please check the year and re-try it."

            Case 25
                strMSG = "Printing sucessed." & vbCrLf & _
                    "Data has been sent to printer." & vbCrLf & _
                    "Please check and confirm the printing."

            ' IDs 26 to 29 each report a different missing or mismatched quarter result and name
            ' the action the user should take next.
            Case 26
                strMSG = "No MANILA RESULT QUARTER available." & vbCrLf & _
                    "Kindly consult the Manila Branch."

            Case 27
                strMSG = "No AME RESULT QUARTER available." & vbCrLf & _
                    "Kindly issue the transmittal for the quarter selected."

            Case 28
                strMSG = "No difference in MANILA QUARTER RESULT & AME BUT no Transmittal exist." & vbCrLf & _
                   "Kindly issue the transmittal for the quarter selected."
            Case 29
                strMSG = "AME RESULT has Negative RATE, there is NO ADJUSTMENT amount." & vbCrLf & _
                   "Kindly issue the transmittal for the quarter selected."

            ' IDs 30 to 34 are single lines with no follow-up advice.
            Case 30
                strMSG = "Invalid Sorting Procedures."

            Case 31
                strMSG = "Invalid Report Type."

            Case 32
                strMSG = "Invalid Security Coding Setup window."

            Case 33
                strMSG = "Invalid Programmer Selection."

            Case 34
                strMSG = "Invalid AME User Code."

        End Select

        ' Show is modeless: the call returns at once, and each call opens another window.
        Dim ErrorBox As ErrorForm = New ErrorForm

        ' The text is stored on the form before Show is called, so the field already holds the
        ' message when the window opens.
        ErrorBox.g_strTextMSG = strMSG
        ErrorBox.Show()
        ' Exit Sub is the last statement, so leaving here has the same effect as reaching End Sub.
        Exit Sub

    End Sub
#End Region

End Module
