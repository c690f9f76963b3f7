' Supplies data for Oregon payroll reporting: two lookups that find a tax description Id by name,
' and a routine that fills a grid with per-employee quarterly wage totals. The lookups query
' PR_Descriptions through the data context and return 0 both when nothing matches and when any
' exception occurs. The grid routine loads five tables once, then walks a reader row by row and
' matches each row against those tables in memory with DataTable.Select. It sums wages per pay
' line and per paycheck, and adds a grid row only for positive totals. It also adds each total
' onto the caller's decTotalAmount.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports System
Imports System.Reflection
Imports System.Xml.XPath
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq.Mapping
Imports System.Linq
Imports System.Runtime.Serialization.Formatters.Binary
Partial Module Module_OR
    ''' <summary>
    ''' Returns the Id of the first PR_Descriptions row whose Description equals the resource name,
    ''' or 0 if no row matches.
    ''' </summary>
    Friend Function RetrieveStatewideTransitTaxID() As Long
        Dim iTaxID As Long = 0

        Try
            Dim strStatewideTransitTaxName As String = My.Resources.PR_StateRatesAndLimits_Name_65
            Dim MyDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            ' The query only reads, so tracking is turned off and loaded rows are not tracked for
            ' changes.
            MyDatabaseContext.ObjectTrackingEnabled = False
            ' FirstOrDefault yields Nothing when no row matches, and the first row when several
            ' rows share the name.
            Dim objDescriptions = (From a In MyDatabaseContext.PR_Descriptions
                                   Where (CStr(a.Description) = strStatewideTransitTaxName)
                                   Select New With {.Id = a.Id}).FirstOrDefault()

            If Not objDescriptions Is Nothing Then
                iTaxID = objDescriptions.Id
            End If

            RetrieveStatewideTransitTaxID = iTaxID
            Exit Function
        Catch ex As Exception
            RetrieveStatewideTransitTaxID = 0
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as the lookup above, but both conditions must hold: AlternateName equals the
    ''' fixed literal and CodeID is 3.
    ''' </summary>
    Friend Function RetrieveStateFamilyLeaveTaxID() As Long
        Dim iTaxID As Long = 0

        Try
            Dim strStatewideFLIafflictionTaxName As String = "State Family Leave Insurance Affliction"
            Dim MyDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            MyDatabaseContext.ObjectTrackingEnabled = False
            Dim objDescriptions = (From a In MyDatabaseContext.PR_Descriptions
                                   Where (CStr(a.AlternateName) = strStatewideFLIafflictionTaxName) And (a.CodeID = 3)
                                   Select New With {.Id = a.Id}).FirstOrDefault()

            If Not objDescriptions Is Nothing Then
                iTaxID = objDescriptions.Id
            End If

            RetrieveStateFamilyLeaveTaxID = iTaxID
            Exit Function
        Catch ex As Exception
            RetrieveStateFamilyLeaveTaxID = 0
        End Try
    End Function

    ''' <summary>
    ''' decTotalAmount is added to and never reset, so the caller sets its starting value; the grid
    ''' itself is rebuilt from empty on each call.
    ''' </summary>
    Friend Sub OR_Form132_AddEmployeeSUIInfo(ByRef fg1 As C1FlexGrid, ByRef decTotalAmount As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim bCodeFlag, bEmployeeOverride As Boolean
        Dim decWages, decTotalWages, decGross As Decimal
        Dim drPaychecks(), drEmployees(), drPayLines(), drCodes() As DataRow
        Dim lngMinutes As Long
        Dim objSecurity As WELSANOR.MainSecurityManager
        Dim strFilter, strFirstName, strLastName, strSQL As String
        Dim strState As String = g_strState

        fg1.Clear(ClearFlags.UserData)
        fg1.Rows.Count = 0
        strSQL = String.Empty

        Dim strSSN As String
        Dim dtPaychecks, dtEmployees, dtPayLines, dtDeductions, dtPayCodes As DataTable
        Dim iIndex, jIndex As Integer

        strSQL = "" & datQuarterFirstDay.ToShortDateString() & "" & datQuarterLastDay.ToShortDateString() & ""
        ' All tables are loaded once here, so each reader row is matched in memory and no query
        ' runs per employee.
        dtPaychecks = Module_DataTable.QueryDatabaseForTable("", strSQL)

        strSQL = "" & datQuarterFirstDay.ToShortDateString() & "" & datQuarterLastDay.ToShortDateString() & ""
        dtPayLines = Module_DataTable.QueryDatabaseForTable("", strSQL)

        strSQL = ""
        dtDeductions = Module_DataTable.QueryDatabaseForTable("", strSQL)

        strSQL = ""
        dtPayCodes = Module_DataTable.QueryDatabaseForTable("", strSQL)

        strSQL = ""
        dtEmployees = Module_DataTable.QueryDatabaseForTable("", strSQL)

        bCodeFlag = False
        bEmployeeOverride = False
        strFilter = String.Empty
        strSSN = String.Empty
        strLastName = String.Empty
        strFirstName = String.Empty
        decWages = 0
        decTotalWages = 0
        decGross = 0
        lngMinutes = 0
        objSecurity = New WELSANOR.MainSecurityManager()

        strSQL = "" & datQuarterFirstDay.ToShortDateString() & "" & datQuarterLastDay.ToShortDateString() & ""

        Using conn As New SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlCeCommand(strSQL, conn)
                ' Any exception ends the read loop and is shown to the user. Rows added before the
                ' failure stay in the grid.
                Try
                    conn.Open()
                    Using reader As SqlCeDataReader = cmd.ExecuteReader()
                        ' Each reader row leads to an employee lookup; rows with no matching
                        ' employee are skipped.
                        While reader.Read()
                            strFilter = "" & reader("").ToString()
                            drEmployees = dtEmployees.Select(strFilter)
                            If drEmployees.Length <> 0 Then
                                ' Only employees whose column 51 equals g_strState are reported;
                                ' other employees get no grid row.
                                If drEmployees(0)(51) = strState Then
                                    ' Per-employee totals are reset here, while decWages is reset
                                    ' per paycheck further down.
                                    decTotalWages = 0
                                    lngMinutes = 0
                                    decGross = 0

                                    strSSN = CStr(IIf(Not IsDBNull(drEmployees(0)(4)), drEmployees(0)(4), ""))
                                    strLastName = CStr(IIf(Not IsDBNull(drEmployees(0)(1)), drEmployees(0)(1), ""))
                                    strFirstName = CStr(IIf(Not IsDBNull(drEmployees(0)(2)), drEmployees(0)(2), ""))

                                    strFilter = "" & reader("").ToString()
                                    drPaychecks = dtPaychecks.Select(strFilter, "")

                                    bEmployeeOverride = False
                                    ' When this override is true, it bypasses the code-level
                                    ' checks on both pay-line branches below.
                                    If Not IsDBNull(drEmployees(0)(62)) Then bEmployeeOverride = CBool(drEmployees(0)(62))

                                    For iIndex = 0 To drPaychecks.GetUpperBound(0)
                                        If Not IsDBNull(drPaychecks(iIndex)(10)) Then decGross = decGross + drPaychecks(iIndex)(10)

                                        strFilter = "" & drPaychecks(iIndex)(0).ToString()
                                        drPayLines = dtPayLines.Select(strFilter, "")
                                        decWages = 0

                                        For jIndex = 0 To drPayLines.GetUpperBound(0)
                                            ' Column 20 of the pay line picks the lookup table:
                                            ' true uses the deductions table, false uses the
                                            ' pay-codes table.
                                            If CBool(drPayLines(jIndex)(20)) Then
                                                strFilter = "" & drPayLines(jIndex)(19).ToString()
                                                drCodes = dtDeductions.Select(strFilter)
                                                ' A wage counts only if the employee's column 19 is
                                                ' true and either the override or the deduction's
                                                ' column 5 is true.
                                                If drEmployees(0)(19) AndAlso (bEmployeeOverride Or drCodes(0)(5)) Then decWages = decWages + drPayLines(jIndex)(11)
                                                ' Minutes are summed only on lines of this branch,
                                                ' whether or not the line's wage was counted.
                                                If Not IsDBNull(drPayLines(jIndex)(3)) Then lngMinutes = lngMinutes + drPayLines(jIndex)(3)
                                            Else
                                                strFilter = "" & drPayLines(jIndex)(19).ToString()
                                                drCodes = dtPayCodes.Select(strFilter)
                                                ' The flag is False when the code's column 1 is 2
                                                ' and True otherwise; for example, column 1 = 2 with
                                                ' column 7 = False counts the wage.
                                                bCodeFlag = CBool(IIf(drCodes(0)(1) = 2, False, True))
                                                If drEmployees(0)(19) AndAlso (bEmployeeOverride Or drCodes(0)(7) = bCodeFlag) Then decWages = decWages + drPayLines(jIndex)(11)
                                            End If
                                        Next

                                        decTotalWages = decTotalWages + decWages
                                    Next

                                    ' Zero or negative totals add no row and leave decTotalAmount
                                    ' unchanged.
                                    If decTotalWages > 0 Then
                                        fg1.Rows.Add()
                                        ' The SSN cell stays empty when no SSN is stored;
                                        ' otherwise the stored value is decrypted with g_MSGText.
                                        If strSSN.Length > 0 Then fg1(fg1.Rows.Count - 1, 1) = objSecurity.StringDecrypt(strSSN, g_MSGText)
                                        ' Only the first initial is shown; an empty first name
                                        ' gives an empty cell.
                                        fg1(fg1.Rows.Count - 1, 2) = Mid(strFirstName, 1, 1)
                                        fg1(fg1.Rows.Count - 1, 3) = strLastName & ""
                                        ' Long divided by Integer gives a Double in VB, so 450
                                        ' minutes shows as 7.5 hours without truncation.
                                        fg1(fg1.Rows.Count - 1, 4) = lngMinutes / 60
                                        ' The grid holds a formatted string, for example 1234.5
                                        ' becomes 1234.50 with any group separators; the running
                                        ' total below keeps the raw Decimal.
                                        fg1(fg1.Rows.Count - 1, 5) = FormatNumber(decTotalWages, 2)
                                        decTotalAmount = decTotalAmount + decTotalWages
                                    End If
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    ' Closing here runs on both success and failure; the Using blocks then dispose
                    ' the command and the connection.
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub

End Module
