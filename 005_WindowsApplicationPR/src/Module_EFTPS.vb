' Totals wages for employees with qualifying postings between datFirstDay and datLastDay. Each
' employee's year-to-date amount is capped at the limit from
' Module_TaxTables.GetEmployerFUTATaxLimit. Through QueryDatabaseForTable it preloads ledger lines
' from January 1 of the start year, account mappings, business partners and employees. It then
' walks a parameterized employee reader and filters those in-memory tables with DataTable.Select.
' The combined result is added into htSubjectWages under key 0.
Imports System.Data
Imports System.Data.SqlServerCe

Module Module_EFTPS

    Friend Sub GetFUTASubjestWagesInfo(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef htSubjectWages As Hashtable, Optional ByVal lngEmployeeID As Long = 0)

        ' Lines from the start of the year are read even when the period starts later, because
        ' earlier wages count toward the yearly cap.
        Dim datFirstYearDay As Date = New Date(datFirstDay.Year, 1, 1)

        Dim strCommand As String = String.Empty
        ' The upper bound is inclusive here, so lines dated on datLastDay are read into dt1 and
        ' dt2. The employee query below also uses an inclusive BETWEEN.
        strCommand = "SELECT PostDate2 ,DetailsAmountBC ,PartySubjectID ,ProjectID ,IsIdentityDoc ,LedgerID ,LineNumber FROM GL_LedgerDetails WHERE " &
                     "(PostDate2 >= '" & datFirstYearDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " &
                     "AND (PostDate2 <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " &
                     "AND (LINETYPE = 9)"

        Dim dt1 As DataTable = QueryDatabaseForTable("dt1", strCommand)

        ' dt2 holds every line in the span regardless of line type, and is later filtered by
        ' LedgerID to gather all lines of one document.
        strCommand = "SELECT DetailsAmountBC, LedgerID ,LineNumber ,PostDate2 ,AccountID, IsAccount, AccountDesc, PartySubjectID, LineType FROM GL_LedgerDetails WHERE " &
                     "(PostDate2 >= '" & datFirstYearDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " &
                     "AND (PostDate2 <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') "

        Dim dt2 As DataTable = QueryDatabaseForTable("dt2", strCommand)

        strCommand = "SELECT AccountID, AccountIsCustomer, AccountIsEmployee, IsPartyAccountDefined FROM FS_AccountMapping WHERE AccountMappingID = 44"
        Dim dt3 As DataTable = QueryDatabaseForTable("dt3", strCommand)

        strCommand = "SELECT AccountID, LinkTable FROM AC_BusinessPartners"
        Dim dt4 As DataTable = QueryDatabaseForTable("dt4", strCommand)

        ' An lngEmployeeID of 0 loads every employee without a ClosingDate. Any other value limits
        ' dt5 to that one employee, so other employees returned by the reader find no row and are
        ' skipped.
        If lngEmployeeID = 0 Then
            strCommand = "SELECT EmployeeID, IsFUTAEmployer, FirstDayOfEmployment FROM PR_Employees WHERE ClosingDate IS NULL"
        Else
            strCommand = "SELECT EmployeeID, IsFUTAEmployer, FirstDayOfEmployment FROM PR_Employees WHERE EmployeeID = " & lngEmployeeID & " AND ClosingDate IS NULL"
        End If
        Dim dt5 As DataTable = QueryDatabaseForTable("dt5", strCommand)

        Dim row() As DataRow = Nothing
        Dim subjectRow() As DataRow = Nothing
        Dim documentRow() As DataRow = Nothing
        Dim legderDetailsRow() As DataRow = Nothing
        Dim blnIsIdentity As Boolean = False
        Dim blnIsCustomer As Boolean = False
        Dim strFilterExpression As String = String.Empty
        Dim ht As Hashtable = Nothing
        Dim ht1 As Hashtable = Nothing
        ' These single-key hashtables act as mutable totals: ht holds the employee's capped period
        ' wages, ht1 the running year-to-date amount counted toward the cap, and ht2 one
        ' document's amount.
        Dim ht2 As Hashtable = Nothing

        ' Key 0 of the caller's table is reset, which discards any previous total. The table must
        ' not be Nothing.
        htSubjectWages(0) = 0

        ' The employee list looks only at the requested period, not the start of the year, so an
        ' employee with earlier postings but none in the period adds nothing.
        strCommand = "SELECT EmployeeID FROM PR_Employees AS PRE " &
                     "WHERE (EXISTS " &
                     "(SELECT 1 FROM GL_LedgerDetails AS GL WHERE " &
                     "(GL.PostDate2 BETWEEN @FirstDay AND @LastDay) " &
                     "AND (GL.LINETYPE = 7) AND (GL.IsAccount = 1) AND (GL.PartySubjectID = PRE.EmployeeID) AND (GL.ID = GL.ReferenceID))) " &
                     "ORDER BY EmployeeID"

        Using conn As SqlCeConnection = New SqlCeConnection(g_strConnectionString),
            comm As SqlCeCommand = New SqlCeCommand(strCommand, conn)
            comm.Parameters.AddWithValue("@FirstDay", datFirstDay.Date)
            comm.Parameters.AddWithValue("@LastDay", datLastDay.Date)
            conn.Open()

            Try
                Dim decMaxTaxableAmount As Decimal = 0D
                Dim ht0 As New Hashtable
                ' The cap depends only on the start date's year, so a period spanning two years
                ' uses the first year's limit.
                decMaxTaxableAmount = Module_TaxTables.GetEmployerFUTATaxLimit(datFirstDay.Year)

                Using rdrEmployee As SqlCeDataReader = comm.ExecuteReader()
                    While rdrEmployee.Read()

                        strFilterExpression = "EmployeeID = " & rdrEmployee("EmployeeID").ToString
                        subjectRow = dt5.Select(strFilterExpression)

                        If Not subjectRow.Length = 0 Then

                            ht = New Hashtable : ht1 = New Hashtable
                            ht(0) = 0 : ht1(0) = 0

                            strFilterExpression = "PartySubjectID = " & rdrEmployee("EmployeeID").ToString
                            ' Sorting by PostDate2 and then LineNumber puts earlier lines first,
                            ' so the cap is used up in date order.
                            legderDetailsRow = dt1.Select(strFilterExpression, "PostDate2, LineNumber")

                            blnIsCustomer = False

                            If Not IsDBNull(subjectRow(0)(62)) Then

                                blnIsCustomer = CType(subjectRow(0)(62), Boolean)

                            End If

                            For ln As Integer = 0 To legderDetailsRow.GetUpperBound(0)

                                strFilterExpression = "LedgerID = " & legderDetailsRow(ln)("LedgerID").ToString

                                documentRow = dt2.Select(strFilterExpression, "IsAccount DESC")

                                ht2 = New Hashtable
                                ht2(0) = 0

                                For lny As Integer = 0 To documentRow.GetUpperBound(0)

                                    ' Each line of the document adds its value at position 11 to
                                    ' ht2 unless it is excluded. Exclusion needs the employee flag
                                    ' at position 15, plus either the customer flag or a match
                                    ' found in dt3 when this flag is set, or in dt4 when it is
                                    ' not.
                                    If CType(documentRow(lny)(20), Boolean) Then

                                        strFilterExpression = "AccountID = " & documentRow(lny)(19).ToString
                                        row = dt3.Select(strFilterExpression)
                                        If CType(subjectRow(0)(15), Boolean) AndAlso (blnIsCustomer Or row(0)(2)) Then

                                        Else
                                            ht2(0) += documentRow(lny)(11)
                                        End If

                                    Else
                                        strFilterExpression = "AccountID = " & documentRow(lny)(19).ToString
                                        row = dt4.Select(strFilterExpression)

                                        ' The identity flag is False only when the partner's value
                                        ' at position 1 equals 2.
                                        blnIsIdentity = IIf(row(0)(1) = 2, False, True)

                                        If CType(subjectRow(0)(15), Boolean) AndAlso (blnIsCustomer Or (row(0)(4) = blnIsIdentity)) Then

                                        Else
                                            ht2(0) += documentRow(lny)(11)

                                        End If
                                    End If

                                Next lny

                                ' Documents dated before the period only raise the year-to-date
                                ' total, whatever their sign, and never add to the period wages.
                                If legderDetailsRow(ln)("PostDate2") < datFirstDay Then

                                    ht1(0) += ht2(0)

                                Else
                                    ' Within the period, zero or negative document totals are
                                    ' ignored and positive ones are capped. With a limit of 100, a
                                    ' running total of 80 and a document of 50, only 20 is added
                                    ' and the running total reaches 100.
                                    If ht2(0) > 0 Then
                                        If (ht1(0) >= decMaxTaxableAmount) Then
                                            'Пропускаме реда
                                        ElseIf ((ht1(0) + ht2(0)) <= decMaxTaxableAmount) Then

                                            ht(0) += ht2(0)

                                            ht1(0) += ht2(0)

                                        Else

                                            ht(0) += (decMaxTaxableAmount - ht1(0))

                                            ht1(0) += (decMaxTaxableAmount - ht1(0))

                                        End If
                                    End If

                                End If

                            Next ln

                            ' Each employee's capped total is added to the caller's key 0, so
                            ' htSubjectWages(0) ends as the sum over all qualifying employees.
                            htSubjectWages(0) += ht(0)
                        End If

                    End While
                End Using

            Catch ex As Exception
                ' An error after the connection opens shows a message box and ends the loop, and
                ' htSubjectWages(0) keeps whatever had been added up to then.
                MsgBox(ex.Message)
            Finally
                conn.Close()
            End Try
        End Using
    End Sub


End Module
