
' Builds the deduction and tax-deposit lines that a printed check needs, appending them to
' caller-supplied lists instead of returning them. NewGetDeductionInformation works on DataTables
' the caller has already loaded, filtering them with DataTable.Select. GetTaxDepositInformation
' queries the database directly through a LINQ context. Both functions report success as a Boolean
' and swallow exceptions, so callers must check the result before trusting the lists.
Partial Module Module_PrintChecks
    ''' <summary>
    ''' For each distinct deduction of the employee that has a description, appends one entry
    ''' holding the description, the amount for this posting and the year-to-date amount up to
    ''' datAsOfDate.
    ''' </summary>
    Private Function NewGetDeductionInformation(ByRef lstData As List(Of Module_PayrollStructures.CheckDedInformationStruct), table_PR_Distinct_DeductionInformation As DataTable, table_PR_DeductionInformation As DataTable, table_PR_Descriptions As DataTable, _
                                     id As String, datAsOfDate As Date, employeeID As String) As Boolean
        Try
            Dim filterText As String = String.Empty
            Dim Rows_Descriptions() As DataRow
            Dim Rows_DeductionInformation() As DataRow
            Dim Rows_Distinct_DeductionInformation() As DataRow

            Dim total As Double = 0.0
            Dim YTDtotals As Double = 0.0

            filterText = "PR_EmployeeInformationID = " & employeeID
            Rows_Distinct_DeductionInformation = table_PR_Distinct_DeductionInformation.Select(filterText)
            If Rows_Distinct_DeductionInformation.Length <> 0 Then
                For i As Integer = 0 To Rows_Distinct_DeductionInformation.GetUpperBound(0)
                    filterText = "PR_DeductionInformationID = " & Rows_Distinct_DeductionInformation(i)(0).ToString()
                    Rows_Descriptions = table_PR_Descriptions.Select(filterText, "PR_ID asc")
                    If Rows_Descriptions.Length <> 0 Then
                        total = 0.0
                        YTDtotals = 0.0

                        filterText = "PR_DeductionInformationID = " & Rows_Distinct_DeductionInformation(i)(0).ToString & " and PR_EmployeeInformationID = " & employeeID
                        ' This sort only orders the rows; the sums below do not depend on it.
                        Rows_DeductionInformation = table_PR_DeductionInformation.Select(filterText, "PostID,FiscalYear desc,DedDate desc,FiscalPeriod desc")

                        For j As Integer = 0 To Rows_DeductionInformation.GetUpperBound(0)
                            ' The time part is dropped through ToShortDateString, so rows dated
                            ' datAsOfDate are compared as whole days.
                            Dim dateDedDate As Date = CDate(Rows_DeductionInformation(j)("DedDate"))
                            ' only add amounts up to datAsOfDate
                            If CDate(dateDedDate.ToShortDateString) < datAsOfDate Or id = Rows_DeductionInformation(j)("PostID").ToString Then
                                ' Column 0 holds the amount. A row counts toward the current total
                                ' only when column 1 equals id, but every qualifying row counts
                                ' toward the year-to-date figure.
                                If id = Rows_DeductionInformation(j)(1).ToString Then
                                    total += Rows_DeductionInformation(j)(0)
                                End If
                                YTDtotals += Rows_DeductionInformation(j)(0)
                            ElseIf CDate(dateDedDate.ToShortDateString) = datAsOfDate And CDbl(id) >= CDbl(Rows_DeductionInformation(j)("PostID")) Then
                                If id = Rows_DeductionInformation(j)(1).ToString Then
                                    total += Rows_DeductionInformation(j)(0)
                                End If
                                YTDtotals += Rows_DeductionInformation(j)(0)
                            End If
                        Next j
                        ' The description comes from column 4 of the first description row,
                        ' ordered by PR_ID.
                        lstData.Add(New Module_PayrollStructures.CheckDedInformationStruct(Rows_Descriptions(0)(4).ToString(), total, YTDtotals))
                    End If
                Next i
            End If

            Return True
        Catch ex As Exception
            ' Entries added before the failure stay in lstData.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the description and amount of each tax record posted under id.
    ''' </summary>
    Private Function GetTaxDepositInformation(ByRef strData As List(Of Module_PayrollStructures.CheckTaxDepositInformationStruct), id As String) As Boolean
        Try
            Using db As New MyDatabaseContext(Utility.g_strConnectionString)
            ' CDbl(id) throws on non-numeric text, which the Catch turns into False.
            Dim GetTaxInformation = (From taxInfo In db.PR_TaxInformation Where taxInfo.PostID = CDbl(id) Select taxInfo)

            If GetTaxInformation IsNot Nothing Then
                For Each s As PR_TaxInformation In GetTaxInformation
                    strData.Add(New Module_PayrollStructures.CheckTaxDepositInformationStruct(s.PR_Descriptions.Description, s.TaxAmount))
                Next
                Return True
            End If
            Return False
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
