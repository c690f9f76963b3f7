' Builds the Oregon OQ-23 quarterly report on a ribbon form. CalculateHours sums the qualifying
' payroll hours for a date range from check and pay-line records. ActPrint_Click runs the print
' sequence: it may create a data file, renders two pages into the shared C1PdfDocument1, saves the
' PDF, opens it and then deletes it. The PDF document is cleared before and after each print.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports System.Runtime.InteropServices

Partial Friend Class OR_OQ_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument

    ''' <summary>
    ''' The query keeps pay lines from checks dated within the inclusive range that are not void,
    ''' have CheckType 2, and belong to SDI employees who are not 1099 and not class 1. The pay
    ''' line's state code must also match. Regular, overtime and double-time hours of each flagged
    ''' line are added, so 40 + 5 + 0 adds 45.
    ''' </summary>
    Private Function CalculateHours(ByVal datFirstDay As Date, ByVal datLastDay As Date) As Integer
        Dim h As Integer = 0
        Dim _MyDataBase As New MyDatabaseContext(g_strConnectionString)
        ' The query only reads records, so change tracking is turned off.
        _MyDataBase.ObjectTrackingEnabled = False
        Dim m As Integer = 0

        Try
            Dim data = (From tblCheck In _MyDataBase.Main_CheckRegister
                        Join tblPayInfo In _MyDataBase.PR_PayInformation On tblCheck.Id Equals tblPayInfo.PostID
                        Where tblCheck.CheckDate >= datFirstDay And tblCheck.CheckDate <= datLastDay AndAlso Not tblCheck.CheckVoid AndAlso tblCheck.CheckType.Equals(2) _
                                                        And tblCheck.PR_EmployeeInfo.Class <> 1 _
                                                        And tblCheck.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And tblCheck.PR_EmployeeInfo.SDI _
                                                        AndAlso tblPayInfo.PayType AndAlso tblPayInfo.StateCode.Equals(GetStateCode(g_strState)) _
                        Select New With {Key tblPayInfo.RegHours,
                                         Key tblPayInfo.IdDescription,
                                         Key tblPayInfo.OTHours,
                                         Key tblPayInfo.DTHours}).ToList
            For i As Integer = 0 To data.Count - 1
                Dim _IdDescription = data(i).IdDescription

                ' Pay descriptions 2, 3 and 4 are never counted, whatever their subject flag.
                If (_IdDescription = 2 OrElse _IdDescription = 3 OrElse _IdDescription = 4) Then
                    ' Nothing
                Else
                    ' Only lines flagged as subject to _StateOther add hours; a False result skips
                    ' the line.
                    Select Case GetPayTypeSubjectFlag(CStr(data(i).IdDescription), PR_Subject._StateOther)
                        Case True
                            m = m + data(i).RegHours + data(i).OTHours + data(i).DTHours
                    End Select
                End If
            Next
            h = m
            Return h
        Catch ex As Exception
            ' A failure is shown, so the zero hours that follow are not taken for an empty quarter.
            MsgBox("Error : " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Return (0)
        End Try
    End Function

    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click

        C1PdfDocument1.Clear()
        Dim _Path As String

        _Path = g_strDatabasePath & g_strMyCompanyID & "Report"
        _Path = _Path & "\OR OQ-23.pdf"

        Try
            Dim _Answer As Boolean
            ' Mid is 1-based, so this checks the fifth module character.
            If Mid(g_strCustomerModules, 5, 1) = "Y" Then
                Dim _OK As New ErrorForm
                _OK.g_blnFlagYes = True
                _OK.g_strTextMSG = "Do you want to create data file for OQ-23?"
                _Answer = _OK.ShowDialog() = Windows.Forms.DialogResult.Yes
                If _Answer Then
                    CreateOQInformationFile(CStr(g_Year), CStr(g_Quarter))
                End If

            End If

            PrintPage_1()
            PrintPage_2()

            ' The folder is taken from the path up to its last separator, which is the company's
            ' Report folder.
            IO.Directory.CreateDirectory(_Path.Substring(0, _Path.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(_Path)
            StartAndWaitProcess(_Path)
        Catch ex As Exception
            MsgBox("Error : " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' The PDF is removed on both success and failure, so no report file stays on disk.
            If System.IO.File.Exists(_Path) = True Then
                My.Computer.FileSystem.DeleteFile(_Path)
            End If
            C1PdfDocument1.Clear()
        End Try
    End Sub

End Class
