' Builds the deduction lines for one check and appends them to the caller's list. Every deduction
' found on the employee's non-voided checks in the date range, up to this check's Id, yields rows
' carrying this check's amount and a running total. It returns True when done, or False if any
' exception is raised.
Imports C1.C1Report
Imports System.Data.SqlServerCe
Partial Module Module_PrintChecks

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Private Function GetDedInformation(ByRef lstData As List(Of CheckDedInformationStruct), ByVal id As String, ByVal employeeID As String, ByVal datDate1 As DateTime, ByVal datDate2 As DateTime) As Boolean
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
            Dim intAmount As Object, i As Integer
            Dim qryDed As Object
            Dim rowDed As PR_DeductionInformation
            Dim blnAnyData As Boolean
            ' Every deduction used on a non-voided check of this employee in the range up to this
            ' one, so one missing from this check still gets a row.
            Dim lstDeduc = (From d In db.PR_DeductionInformation
                            Join c In db.Main_CheckRegister On d.PostID Equals c.Id
                            Where CDate(c.CheckDate) >= datDate1 And CDate(c.CheckDate) <= datDate2 And c.IdEmployee.Equals(employeeID) And c.Id <= CDbl(id) And Not c.CheckVoid
                            Select d.IdDescription, d.PR_Descriptions.Description Distinct).ToList
            ' blnAnyData records whether this check itself carried the current deduction.
            For i = 0 To lstDeduc.Count - 1
                blnAnyData = False
                Dim strDeducation As String = lstDeduc(i).IdDescription.ToString
                ' These are the entries of this deduction posted on this check, matching PostID
                ' against the id string.
                qryDed = From dr In db.PR_DeductionInformation
                         Where dr.PostID.Equals(id) And dr.IdDescription = CDbl(strDeducation)
                         Select dr
                For Each rowDed In qryDed
                    ' The running total includes this check, because the filter is Id <= id. For
                    ' example, checks 10, 12 and 15 carrying 5, 5 and 7 give a total of 10 for
                    ' check 12.
                    intAmount = (From dr In db.PR_DeductionInformation
                                 Where dr.IdDescription = CDbl(strDeducation) And dr.Main_CheckRegister.IdEmployee.Equals(employeeID) And dr.Main_CheckRegister.Id <= CDbl(id) And
                                 (dr.Main_CheckRegister.CheckDate.Value >= datDate1 And dr.Main_CheckRegister.CheckDate.Value <= datDate2) And
                                 Not dr.Main_CheckRegister.CheckVoid).Sum(Function(r2) r2.Amount)
                    ' Each entry gets its own row, so two entries of one deduction on this check
                    ' produce two rows with the same total.
                    lstData.Add(New CheckDedInformationStruct(rowDed.PR_Descriptions.Description, CDec(rowDed.Amount), CDec(intAmount)))
                    blnAnyData = True
                Next
                ' A deduction missing from this check gets an amount of 0, still with its total,
                ' and takes its description from lstDeduc.
                If blnAnyData = False Then
                    intAmount = (From dr In db.PR_DeductionInformation
                                 Where dr.IdDescription = CDbl(strDeducation) And dr.Main_CheckRegister.IdEmployee.Equals(employeeID) And dr.Main_CheckRegister.Id <= CDbl(id) And
                                 (dr.Main_CheckRegister.CheckDate.Value >= datDate1 And dr.Main_CheckRegister.CheckDate.Value <= datDate2) And
                                 Not dr.Main_CheckRegister.CheckVoid).Sum(Function(r2) r2.Amount)
                    lstData.Add(New CheckDedInformationStruct(lstDeduc(i).Description.ToString, 0, CDec(intAmount)))
                End If
            Next
            Return True
            End Using
        Catch ex As Exception
            ' Rows added before the failure stay in lstData.
            Return False
        End Try
    End Function


End Module
