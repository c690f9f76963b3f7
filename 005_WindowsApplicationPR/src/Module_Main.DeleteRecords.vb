
' Deletes payroll rows through LINQ to SQL contexts built from g_strConnectionString, and records
' deletion history. Each routine opens its own context and queries the target rows. It marks each
' row with DeleteOnSubmit, and nothing is removed until SubmitChanges runs. The check routines
' load one register row and delete its child pay, deduction or tax rows before the row itself.
Partial Module Module_Main
    ''' <summary>
    ''' All of the department's rows are removed in one SubmitChanges. Any exception is caught and
    ''' dropped, so the caller gets no sign of failure.
    ''' </summary>
    Friend Sub DeleteResAccountInfo(ByVal DepartmentID As Long)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim List = (From k In db.PR_ResAccountInfo
                        Where k.DepartmentID.Equals(DepartmentID)
                        Select k)
            For Each item In List
                db.PR_ResAccountInfo.DeleteOnSubmit(item)
            Next
            db.SubmitChanges()
        Catch ex As Exception
        End Try
    End Sub
    Friend Sub DeleteEmployeePreTaxInfo(ByVal EmpID As String)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim List = (From k In db.PR_EmployeePreTaxDefault
                        Where k.EmpID = EmpID
                        Select k)
            For Each item In List
                db.PR_EmployeePreTaxDefault.DeleteOnSubmit(item)
            Next
            db.SubmitChanges()
        Catch ex As Exception
        End Try
    End Sub
    Friend Sub DeleteEmployeeMiscInfo(ByVal EmpID As String)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim List = (From k In db.PR_EmployeeMiscDefault
                        Where k.EmpID = EmpID
                        Select k)
            For Each item In List
                db.PR_EmployeeMiscDefault.DeleteOnSubmit(item)
            Next
            db.SubmitChanges()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds one history row and commits it. Only the description is required; omitted optional
    ''' arguments store empty text, zero or no date.
    ''' </summary>
    Friend Sub UpdateHistoryInformation(ByVal strDescription As String, Optional ByVal strTableName As String = "", Optional ByVal lngOldID As Long = 0, Optional ByVal strOldDate As String = "", Optional ByVal decOldAmount As Decimal = 0)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim deletehist As New Main_DeleteHistory With {
                .ModuleID = 2,
                .DeleteDate = Now
            }
            With deletehist
                ' Concatenating with an empty string turns a Nothing description into an empty
                ' string.
                .Description = strDescription & ""
                .TableName = strTableName
                .UserID = g_UserID
                .OldID = lngOldID
                ' OldDate is set only when the text parses as a date; for example, the default
                ' empty string leaves it unset.
                If IsDate(strOldDate) Then .OldDate = CDate(strOldDate)
                .OldAmount = decOldAmount
            End With
            db.Main_DeleteHistory.InsertOnSubmit(deletehist)
            db.SubmitChanges()
        Catch ex As Exception
        End Try
    End Sub
    Friend Sub DeleteCheckInfo(ByVal id As String)
        Try
            Dim Mdb As New MyDatabaseContext(g_strConnectionString)
            ' First throws when no register row has this Id, so that case ends in the catch and
            ' its message box.
            Dim info = (From k In Mdb.Main_CheckRegister
                        Where k.Id = id
                        Select k).First
            If Not IsNothing(info) Then
                ' Rows are deleted only when the check is not GL-posted or has no post ID.
                ' Otherwise the method returns with no change and no message.
                If Not info.GLPosted OrElse info.PostID = 0 Then

                    ' Pay and deduction children are deleted and submitted first, so the register
                    ' row is never removed while child rows still refer to it.
                    For Each item In info.PR_PayInformation
                        Mdb.PR_PayInformation.DeleteOnSubmit(item)
                    Next
                    Mdb.SubmitChanges()

                    For Each item In info.PR_DeductionInformation
                        Mdb.PR_DeductionInformation.DeleteOnSubmit(item)
                    Next
                    Mdb.SubmitChanges()
                    Mdb.Main_CheckRegister.DeleteOnSubmit(info)
                    Mdb.SubmitChanges()
                End If
            End If
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
    Friend Sub DeleteTaxCheckInfo(ByVal id As String)
        Try
            Dim Mdb As New MyDatabaseContext(g_strConnectionString)
            Dim info = (From k In Mdb.Main_CheckRegister
                        Where k.Id = id
                        Select k).First
            If Not IsNothing(info) Then
                ' Tax rows go first for the same reason. Unlike DeleteCheckInfo, this routine has
                ' no posting check.
                For Each item In info.PR_TaxInformation
                    Mdb.PR_TaxInformation.DeleteOnSubmit(item)
                Next
                Mdb.SubmitChanges()

                Mdb.Main_CheckRegister.DeleteOnSubmit(info)
                Mdb.SubmitChanges()
            End If
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
End Module
