' Builds a yearly payroll summary for the 1099 grid and keeps 1099 records created from payroll.
' Process_1099 loads four lookup tables for g_Year, then streams reader rows, matches each against
' SettingDT, and sums pay and tax across matching employee rows. It adds a grid row only when a
' total is positive. AddNew1099FromPayroll inserts one Main_1099 record for an employee, and
' Delete1099Info removes the payroll-flagged records of a year. The string lists below hold option
' text from eHJNYN113, shared through Friend fields.
Imports System.Data.SqlServerCe

Module Module_1099
    ''' <summary>
    ''' A one-entry list. The per-year lists below differ only in which eHJNYN113 indexes they hold.
    ''' </summary>
    Friend list1099 = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17348)})

    'This is a list for 10-2025
    Friend listBox1099_NEC_New = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17368), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17374)})

    'This is a list for 1099-NEC 2020
    Friend listBox1099_NEC = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17380)})

    ''' <summary>
    ''' A six-entry copy list. It sits beside a four-entry list and a five-entry list that are kept
    ''' as separate fields.
    ''' </summary>
    Friend list1099CopyList = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17386), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17424), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17440), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17456), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17472), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17488)})

    Friend list1099CopyList_26 = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17508), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17546), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17562), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17578)})

    '2025
    Friend list1099CopyList_New = New List(Of String)({eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17594), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17632), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17648), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17664), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17680)}) 'This is a master list files in 1099 form

    'This is for form 1099_Copy form when copy form
    Friend Sub Process_1099(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid)
        ' Only user data is cleared, so column layout and styles stay. Setting the row count to 1
        ' then leaves just the header row before rows are appended below.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 1

        ' The range covers the whole of g_Year, from 1 January to 31 December, and it is spliced
        ' into every dated query below.
        Dim dt1 As Date = New Date(g_Year, 1, 1)
        Dim dt2 As Date = New Date(g_Year, 12, 31)
        ' dt2 is rebuilt from surrounding text and assigned back to a Date. The concatenated value
        ' goes through Visual Basic's implicit conversion before the queries use it.
        dt2 = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17700) & dt2 & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17706)

        Dim ls_SQL As String = String.Empty
        ls_SQL = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17736) & dt1.ToShortDateString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17894) & dt2 & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(17912)
        ' Each QueryDatabaseForTable call returns a whole table held in memory. The loop then
        ' filters these tables with DataTable.Select instead of querying the database again for
        ' every row.
        Dim empInfoDT As DataTable = QueryDatabaseForTable(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18056), ls_SQL)

        ls_SQL = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18096) & dt1.ToShortDateString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18452) & dt2 & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18470)
        Dim payDeductDT As DataTable = QueryDatabaseForTable(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18556), ls_SQL)

        ls_SQL = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(18594) & dt1.ToShortDateString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19080) & dt2 & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19098)
        Dim TaxDT As DataTable = QueryDatabaseForTable(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19184), ls_SQL)

        ls_SQL = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19234)
        Dim SettingDT As DataTable = QueryDatabaseForTable(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19398), ls_SQL)

        Dim showOldEmp As Boolean = False
        Dim showSSN As Boolean = False
        Dim _VendorId As String = String.Empty
        Dim strName As String = String.Empty
        Dim salaryTotal As Decimal = 0
        Dim federalTotal As Decimal = 0

        'field 14
        ls_SQL = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19432) & dt1.ToShortDateString & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19890) & dt2 & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19908)

        ' The reader query runs on its own connection. The lookup tables above are already loaded,
        ' so only this reader stays open during the loop.
        Using myConnection As New SqlCeConnection(g_strConnectionString)
            Using cmd1 As New SqlCeCommand(ls_SQL, myConnection)
                myConnection.Open()

                Try
                    Using dr1 As SqlCeDataReader = cmd1.ExecuteReader()
                        '==========================================================================
                        '                       fill data into datatable
                        '==========================================================================
                        Do While dr1.Read()
                            'filter data for field
                            'fitter 1099-misc form
                            _VendorId = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(19990) & dr1(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20004)).ToString

                            ' The filter is built from the reader row. A row with no match in
                            ' SettingDT is skipped, and so is never added to the grid.
                            Dim dayinfo() As DataRow = SettingDT.Select(_VendorId)
                            If dayinfo.Length <> 0 Then

                                ' Totals are reset for each matched reader row only. They then add
                                ' up across every employee row selected below, not per employee.
                                salaryTotal = 0.0
                                federalTotal = 0.0

                                _VendorId = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20028) & dr1(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20058)).ToString
                                ' The second argument of Select is a sort expression, so empRows
                                ' come back in that order.
                                Dim empRows() As DataRow = empInfoDT.Select(_VendorId, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20082))

                                For idx As Integer = 0 To empRows.GetUpperBound(0)

                                    ' The filter for pay and tax rows is keyed on the first column
                                    ' of the employee row.
                                    _VendorId = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20104) & empRows(idx)(0).ToString
                                    'filter start_to_date
                                    Dim PayDR() As DataRow = payDeductDT.Select(_VendorId, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20126))
                                    ' Column 11 of each pay row is added to the salary total. For
                                    ' example, rows of 100.50 and 200 give 300.50.
                                    For i As Integer = 0 To PayDR.GetUpperBound(0)
                                        'salary
                                        salaryTotal = salaryTotal + PayDR(i)(11)
                                    Next

                                    PayDR = TaxDT.Select(_VendorId, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20134))
                                    ' The same filter is reused on TaxDT, and column 0 of each row
                                    ' adds to the federal total.
                                    For i As Integer = 0 To PayDR.GetUpperBound(0)
                                        'Federal Income Tax Withheld box 4
                                        federalTotal = federalTotal + PayDR(i)(0)
                                    Next
                                Next

                                ' The row is kept if either total is positive. A row with salary 0
                                ' and federal 15 is still listed.
                                If salaryTotal > 0 Or federalTotal > 0 Then
                                    fg1.Rows.Add()
                                    ' Column 1 is set to True so the new row starts checked.
                                    fg1(fg1.Rows.Count - 1, 1) = True
                                    fg1(fg1.Rows.Count - 1, 2) = dayinfo(0)(0) & ""
                                    ' A non-empty column 55 wins as the display name. Otherwise
                                    ' columns 1 and 2 are joined with a separator from eHJNYN113.
                                    strName = IIf(dayinfo(0)(55).ToString.Length > 0, dayinfo(0)(55), dayinfo(0)(1) & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20142) & dayinfo(0)(2))
                                    fg1(fg1.Rows.Count - 1, 3) = strName
                                    ' FormatNumber with 2 decimals turns 300.5 into the text
                                    ' 300.50 in the grid cell.
                                    fg1(fg1.Rows.Count - 1, 4) = FormatNumber(federalTotal, 2)
                                    fg1(fg1.Rows.Count - 1, 5) = FormatNumber(salaryTotal, 2)
                                End If
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' Any error in the loop stops filling. Rows added so far stay in the grid.
                    AMEMessageBoxShow(0, ex.Message)
                Finally
                    ' Closing in Finally runs on both success and error, before the Using blocks
                    ' dispose the connection.
                    myConnection.Close()
                End Try
            End Using
        End Using
    End Sub

    'We need to add Box Number so we can generate 1099 by Box nuember
    Friend Sub AddNew1099FromPayroll(ByVal VendorID As String, ByVal dblBoxValue As Decimal, ByVal dblFederalTaxValue As Decimal)
        Dim ls_CompanyName As String
        Try
            ' Despite its name, this variable holds the box amount as text with two decimals. It
            ' is stored in Field2 below.
            ls_CompanyName = FormatNumber(dblBoxValue, 2)
            Dim _newRecord As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
            Dim _PR_EmployeeInfo As PR_EmployeeInfo

            Dim lnq = From Info In _newRecord.PR_EmployeeInfo
                      Where Info.EmpID.Equals(VendorID)
                      Select Info

            ' Only the first employee whose EmpID equals VendorID is used. If none matches,
            ' nothing is saved and no message is shown.
            _PR_EmployeeInfo = lnq.FirstOrDefault
            If Not IsNothing(_PR_EmployeeInfo) Then
                Dim _New1099 As New Main_1099
                With _New1099
                    ' The record stores the employee's Id, not the EmpID that was passed in.
                    .VendorID = _PR_EmployeeInfo.Id
                    .Year = g_Year
                    .TotalAmount = dblBoxValue
                    .VendorBoxAmount = dblBoxValue
                    .Void = False
                    .Payroll = True
                    .CreateDate = Now
                    .Corrected = False
                End With

                With _New1099
                    ' FederalAmount is assigned again at the end of this block, so the unformatted
                    ' dblFederalTaxValue is the value stored.
                    .FederalAmount = FormatNumber(dblFederalTaxValue, 2)
                    .Type1099 = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20160)
                    .BoxNumber = 1
                    .Field2 = ls_CompanyName
                    .Field3 = dblFederalTaxValue
                    .FederalAmount = dblFederalTaxValue
                End With

                ' The insert is queued and only written by SubmitChanges. If that fails, the catch
                ' below reports it and nothing is kept.
                _newRecord.Main_1099.InsertOnSubmit(_New1099)
                _newRecord.SubmitChanges()
            End If
        Catch ex As Exception
            ' The message text from eHJNYN113 comes before the exception text, and the title is
            ' g_MSGText.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(20180) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try
    End Sub

    'When Delete the year, we will need to delete 1099 belong to the Delete year as well
    Friend Sub Delete1099Info(ByVal strYear As String)
        Try
            Dim _newRecord As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
            Dim _1099Info As IQueryable(Of Main_1099)

            ' Only records with Payroll set are matched, so 1099 records entered by hand for the
            ' same year stay. If strYear is not numeric, CDbl throws and the catch handles it.
            Dim lnq = From Info In _newRecord.Main_1099
                      Where Info.Payroll AndAlso Info.Year = CDbl(strYear)
                      Select Info
            _1099Info = lnq

            ' Each matching record is marked for deletion. A single SubmitChanges then writes them
            ' all, and an empty match set deletes nothing.
            For Each item In _1099Info
                _newRecord.Main_1099.DeleteOnSubmit(item)
            Next
            _newRecord.SubmitChanges()
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
            Exit Sub
        End Try
    End Sub
End Module
