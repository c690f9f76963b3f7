' Supplies state payroll helpers that work against the SQL Server Compact database named by
' g_strConnectionString. One function sums qualifying shift hours from the deduction register and
' applies a yearly state rate. Another totals transit-tax deduction amounts by check date. Two
' setup routines insert a PR_Descriptions row when the matching ID lookup returns 0. Each routine
' opens and disposes its own connection or context, so no connection state is shared between
' calls.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Data.Linq.SqlClient

Partial Module Module_OR
    ''' <summary>
    ''' Sums HoursREG+HoursOT+HoursDT over register rows that pass every filter, then multiplies by
    ''' the state rate. Because the result is computed in Finally, a failed read still returns an
    ''' amount based on the hours gathered before the error.
    ''' </summary>
    Friend Function GetWorkersBenefitFundAssessment(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal lngEmployeeID As Long) As Decimal

        Dim strSQL As String
        Dim drListShift() As DataRow
        Dim dtShiftReason As DataTable
        Dim dtSIMS As DataTable
        Dim drSIMS() As DataRow
        Dim intHourWorked As Integer = 0
        Dim strEE_Deduction_Line As String = String.Empty
        Dim strFilter As String = String.Empty
        Dim sngRate As Decimal
        Dim intYear As Integer
        Dim curWorkerBenefitFundAssessment As Decimal = 0.0

        ' The rate year comes from the first day only, so a range that crosses a year boundary
        ' uses the earlier year's rate.
        intYear = datFirstDay.Year

        strSQL = "Select * from qrySIMSCodes_WithDescription_01"
        ' Both lookup tables are loaded once and then filtered in memory for each register row,
        ' rather than queried per row.
        dtSIMS = QueryDatabaseForTable("CodesTable", strSQL)

        strSQL = "Select * from qryShiftReason_Definition_01"
        dtShiftReason = QueryDatabaseForTable("DataChangeCheck", strSQL)

        ' An employee ID of 0 means all employees. The dates are written with the invariant
        ' culture as yyyy-MM-dd so the SQL literal does not change with the machine's regional
        ' settings.
        If lngEmployeeID = 0 Then
            strSQL = "SELECT  Main_PayCheckID, EmployeeID, ShiftDate, ShiftReason, Abs(HoursWorked), " & _
                    "ImportREG, ShiftCategory, HoursREG, HoursOT, HoursDT " & _
                      "FROM [Input_DeductionRegister]  " & _
                     "left outer join [PR_DeductionInformation]  " & _
                        "on PR_DeductionInformation.Id = InputDed_DedID  " & _
                     "inner join [PR_Descriptions]  " & _
                        "on PR_DeductionInformation.IdDescription =  PR_Descriptions.Id  " & _
                     "where [State] = @State" & _
                     " and ShiftDate between '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                     "' and '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                   "' order by EmployeeID, ShiftDate"
        Else
            strSQL = "SELECT  Main_PayCheckID, EmployeeID, ShiftDate, ShiftReason, Abs(HoursWorked), " & _
                    "ImportREG, ShiftCategory, HoursREG, HoursOT, HoursDT " & _
                      "FROM [Input_DeductionRegister]  " & _
                     "left outer join [PR_DeductionInformation]  " & _
                        "on PR_DeductionInformation.Id = InputDed_DedID  " & _
                     "inner join [PR_Descriptions]  " & _
                        "on PR_DeductionInformation.IdDescription =  PR_Descriptions.Id  " & _
                     "where [State] = @State" & _
                     " and ShiftDate between '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                     "' and '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                     "' and EmployeeID = " & lngEmployeeID & _
                   " order by EmployeeID, ShiftDate"
        End If

        Using conn As New SqlCeConnection(g_strConnectionString)

            Using cmdShift As New SqlCeCommand(strSQL, conn)
                ' Only the state is sent as a parameter. The dates and employee ID are already
                ' concatenated into the SQL text.
                cmdShift.Parameters.AddWithValue("@State", strState)
                conn.Open()

                Try

                    Using rdr As SqlCeDataReader = cmdShift.ExecuteReader
                        Do While rdr.Read()

                            ' A row counts only if all of these hold: ImportREG is true; a
                            ' shift-reason definition exists with column 18 true and column 7 not
                            ' equal to 1; a SIMS code with the same ID has column 6 true; and
                            ' ShiftCategory is not 2, 3 or 4. Only the first matching definition
                            ' and code are consulted.
                            If rdr.Item("ImportREG") Then
                                ' ShiftReason is placed into the filter unquoted, so it must be
                                ' numeric for DataTable.Select to parse it.
                                strFilter = "ShiftReason = " & rdr.Item("ShiftReason").ToString
                                drListShift = dtShiftReason.Select(strFilter)

                                If drListShift.Length() <> 0 Then
                                    If drListShift(0).Item(18) And
                                        drListShift(0).Item(7) <> 1 Then
                                        strFilter = "IDSIMS = " & rdr.Item("ShiftReason")
                                        drSIMS = dtSIMS.Select(strFilter)

                                        If drSIMS.Length() <> 0 AndAlso drSIMS(0).Item(6) Then
                                            Select Case rdr.Item("ShiftCategory")
                                                Case 2, 3, 4
                                                    ' The jump skips the hour accumulation and resumes
                                                    ' the loop with the next record.
                                                    GoTo PROCESS_NEXT_RECORD
                                            End Select

                                            intHourWorked += rdr.Item("HoursREG") + rdr.Item("HoursOT") + rdr.Item("HoursDT")
                                        End If
                                    End If
                                End If
                            End If
PROCESS_NEXT_RECORD:
                        Loop

                    End Using
                Catch ex As Exception
                    ' After an error the message box is shown and reading stops, but the Finally
                    ' block still computes a result from the partial total.
                    MsgBox(ex.Message)
                Finally
                    conn.Close()
                    ' The rate is setup item 5 for the year and state, rounded to three decimals.
                    ' With Option Strict Off, the formatted string converts back to Decimal
                    ' implicitly.
                    sngRate = FormatNumber(GetStateSetupInfo(intYear.ToString, strState, 5), 3)
                    ' The total is divided by 60 before the rate is applied. Example: 600
                    ' accumulated with a rate of 0.033 gives 600/60 = 10, and 10 × 0.033 = 0.33.
                    curWorkerBenefitFundAssessment = FormatNumber(Convert.ToDouble(sngRate) * Double.Parse(intHourWorked / 60), 2)

                End Try

            End Using

        End Using

        Return curWorkerBenefitFundAssessment

    End Function

    ''' <summary>
    ''' Scans every joined deduction/description row. idFML is overwritten by each row whose
    ''' Description contains "Family Leave", so the last match wins. If nothing matches, the
    ''' caller's value is left unchanged.
    ''' </summary>
    Friend Sub GetOR_IDForFML(ByRef idFML As Long)
        Dim strSQL As String

        strSQL = "SELECT *  FROM  PR_DeductionInformation inner join PR_Descriptions on PR_DeductionInformation.IdDescription = PR_Descriptions.ID"

        Using conn As New SqlCeConnection(g_strConnectionString)

            Using cmd As New SqlCeCommand(strSQL, conn)
                conn.Open()

                Try

                    Using rdr As SqlCeDataReader = cmd.ExecuteReader
                        Do While rdr.Read()

                            If rdr.Item("Description").ToString.Contains("Family Leave") Then
                                idFML = rdr.Item("ID")
                            End If

                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    conn.Close()
                End Try
            End Using
        End Using


    End Sub
    ''' <summary>
    ''' Creates the transit-tax description, using CodeID 2 and the resource name for both names,
    ''' only when the ID lookup returns 0.
    ''' </summary>
    Friend Sub StateOR_CheckSTTInformation()
        Try

            Dim lngResult As Long

            lngResult = RetrieveStatewideTransitTaxID()

            If lngResult = 0 Then


                Dim strDeductionDesc As String = My.Resources.PR_StateRatesAndLimits_Name_65
                Dim MyContext As New MyDatabaseContext(g_strConnectionString)
                Dim objPR_Descriptions As New PR_Descriptions

                With objPR_Descriptions
                    .CodeID = 2
                    .CreateDate = Date.Today
                    .Description = strDeductionDesc
                    .AlternateName = strDeductionDesc
                End With

                MyContext.PR_Descriptions.InsertOnSubmit(objPR_Descriptions)
                ' SubmitChanges writes the row immediately. Any failure is reported in an
                ' exclamation box and is not rethrown.
                MyContext.SubmitChanges()

            End If
        Catch ex As Exception
            MsgBox(My.Resources.Err_msg_ErrorIn & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub
    ''' <summary>
    ''' Same pattern as the transit-tax check, but with CodeID 3 and fixed description texts. It
    ''' inserts only when the family-leave ID lookup returns 0.
    ''' </summary>
    Friend Sub StateOR_CheckFLInformation()
        Try

            Dim lngResult As Long

            lngResult = RetrieveStateFamilyLeaveTaxID()

            If lngResult = 0 Then
                Dim MyContext As New MyDatabaseContext(g_strConnectionString)
                Dim objPPR_Descriptions As New PR_Descriptions

                With objPPR_Descriptions
                    .CodeID = 3
                    .CreateDate = Date.Today
                    .Description = "State of Oregon Workfore Family Leave"
                    .AlternateName = "State Family Leave Insurance Affliction"
                End With

                MyContext.PR_Descriptions.InsertOnSubmit(objPPR_Descriptions)
                MyContext.SubmitChanges()

            End If
        Catch ex As Exception
            MsgBox(My.Resources.Err_msg_ErrorIn & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

    ''' <summary>
    ''' Returns the sum of deduction amounts tied to the transit-tax description and posted to
    ''' checks dated within the inclusive range.
    ''' </summary>
    Friend Function GetPaymentsAmountForSTT(ByVal datFirstDay As Date, ByVal datLastDay As Date) As Decimal
        Dim curAmount As Decimal = 0D
        Dim lngIDForSTT As Long

        Try

            lngIDForSTT = RetrieveStatewideTransitTaxID()


            Using DB = New MyDatabaseContext(g_strConnectionString)
                ' Tracking is turned off because the query only reads data.
                DB.ObjectTrackingEnabled = False

                ' The cross join with d.PostID = c.Id pairs each deduction with its check. Sum
                ' over a nullable result yields Nothing when no row matches.
                Dim curResult As Decimal? = (From c In DB.Main_CheckRegister
                                  From d In DB.PR_DeductionInformation
                                  Where c.CheckDate >= datFirstDay AndAlso c.CheckDate <= datLastDay AndAlso d.PostID = c.Id _
                                        AndAlso d.IdDescription = lngIDForSTT
                                  Select d.Amount).Sum

                ' An empty match leaves the amount at 0 instead of failing.
                If curResult.HasValue Then
                    curAmount = curResult.Value
                End If

                Return curAmount

            End Using

        Catch ex As Exception
            ' Any error, including a failed ID lookup, is absorbed silently and reported as a zero
            ' amount.
            curAmount = 0
            Return curAmount
        End Try

    End Function


End Module
