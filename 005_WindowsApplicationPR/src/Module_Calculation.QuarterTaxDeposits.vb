' Totals tax deposits stored in the QuarterByQuarterTaxes table of a SQL Server Compact database
' into a caller-supplied Hashtable whose integer keys stand for deposit categories. One routine
' sums Amount for a single year and quarter, grouped by Description, into keys 0 to 2. The other
' reads TaxDepositAmount rows for one year and keeps those whose DepositQuarter falls between the
' quarters of two dates, filling keys from 0 to 9 and limiting state-level categories to one
' state. Both open their own connection from g_strConnectionString, report errors in a message box
' and close the connection in Finally. Option Strict Off lets reader values typed as Object be
' compared and added to Hashtable entries through late binding.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Math
Imports System.Data.SqlServerCe
Imports C1.C1Excel
Imports VB = Microsoft.VisualBasic


Partial Module Module_Calculation


    ''' <summary>
    ''' Fills keys 0 (federal), 1 (FUTA) and 2 (FICA) with the deposits recorded for one year and
    ''' quarter; key 3 is zeroed but no branch adds to it.
    ''' </summary>
    Friend Sub GetTaxesDepositPaidForQuarter(ByRef htQtrTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal intQuarter As Integer)
        Dim strSQL As String = String.Empty
        ' Resets keys 0 to 3 first, so the totals cover only this call and a category with no rows
        ' reads 0 rather than being missing.
        For I As Integer = 0 To 3
            htQtrTaxDepositAmounts(I) = 0
        Next

        ' The database does the summing, so each Description arrives as one row. Two descriptions
        ' that map to the same key, such as the plain and electronic federal deposits, are added
        ' together below.
        strSQL = "Select Description,SUM(Amount) As Amount From QuarterByQuarterTaxes Where Year =" & intYear & " And Quarter=" & intQuarter & " And Description Is Not Null " & _
                " GROUP BY Description "

        Dim ssConnectionTaxes As New SqlCeConnection(g_strConnectionString)
        Using (ssConnectionTaxes)
            Using command As New SqlCeCommand(strSQL, ssConnectionTaxes)
                ssConnectionTaxes.Open()
                ' An error while reading is shown to the user and swallowed, so any keys already
                ' added keep their partial totals and the rest stay 0.
                Try
                    Using reader As SqlCeDataReader = command.ExecuteReader()
                        Dim objDescription As Object
                        Do While reader.Read()
                            objDescription = reader.Item("Description")
                            ' Descriptions that match no branch, state deposits for example, are
                            ' read but not counted.
                            If objDescription = PR_TaxDepositTypeDefault._Federal_Tax OrElse objDescription = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit Then
                                htQtrTaxDepositAmounts(0) += reader.Item("Amount")
                            ElseIf objDescription = PR_TaxDepositTypeDefault._Federal_Tax OrElse objDescription = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit Then
                                htQtrTaxDepositAmounts(0) += reader.Item("Amount")
                            ElseIf objDescription = PR_TaxDepositTypeDefault._FUTA OrElse objDescription = PR_TaxDepositTypeDefault._FUTA_Electronic_Deposit Then
                                htQtrTaxDepositAmounts(1) += reader.Item("Amount")
                            ElseIf objDescription = PR_TaxDepositTypeDefault._FICA Then
                                htQtrTaxDepositAmounts(2) += reader.Item("Amount")
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' The error is not rethrown, so the caller cannot tell a failed read from a
                    ' quarter with no deposits.
                    MsgBox(ex.Message)
                Finally
                    ssConnectionTaxes.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adds to the existing entries and never resets the table, so the caller must set the keys it
    ''' reads beforehand; repeated calls accumulate.
    ''' </summary>
    Friend Sub NewGetTaxesDepositPaid(ByRef htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String)
        ' DatePart by quarter gives 1 to 4. For example, datFirstDay of 1 April and datLastDay of
        ' 30 September give quarters 2 and 3, so only rows with DepositQuarter 2 or 3 are counted.
        Dim intFirstQuarter As Integer = DateAndTime.DatePart(DateInterval.Quarter, datFirstDay)
        Dim intLastQuarter As Integer = DateAndTime.DatePart(DateInterval.Quarter, datLastDay)
        Dim strSQL As String = String.Empty
        ' The year comes from datLastDay. The date test keeps every deposit except one dated 31
        ' December: 30 December passes on the day check and 31 January passes on the month check,
        ' but 31 December fails both.
        strSQL = "SELECT * From QuarterByQuarterTaxes Where Year = " & datLastDay.Year & " and TaxDepositAmount <> 0  And (MONTH(DepositDate) <> 12 Or DAY(DepositDate) <> 31) "

        Dim ssConnectionTaxes As New SqlCeConnection(g_strConnectionString)
        Using ssConnectionTaxes
            Using command As New SqlCeCommand(strSQL, ssConnectionTaxes)
                ssConnectionTaxes.Open()
                Try
                    Using reader As SqlCeDataReader = command.ExecuteReader()
                        Dim objDescription As Object
                        Do While reader.Read()
                            objDescription = reader.Item("Description")

                            ' Plain federal, electronic federal and agricultural deposits all go
                            ' to key 0 when their quarter is in range.
                            If objDescription = PR_TaxDepositTypeDefault._Federal_Tax OrElse objDescription = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit _
                                    OrElse objDescription = PR_TaxDepositTypeDefault._Agricultural Then
                                ' Both bounds are inclusive, and And evaluates both comparisons,
                                ' which here only costs a second late-bound read of the column.
                                If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                    htTaxDepositAmounts(0) += reader.Item("TaxDepositAmount")
                                End If

                            ElseIf objDescription = PR_TaxDepositTypeDefault._FUTA OrElse objDescription = PR_TaxDepositTypeDefault._FUTA_Electronic_Deposit Then
                                If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                    htTaxDepositAmounts(1) += reader.Item("TaxDepositAmount")
                                End If
                            ElseIf objDescription = PR_TaxDepositTypeDefault._FICA Then
                                If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                    htTaxDepositAmounts(2) += reader.Item("TaxDepositAmount")
                                End If
                            ElseIf objDescription = PR_TaxDepositTypeDefault._State_Withholding OrElse objDescription = PR_TaxDepositTypeDefault._State_Other Then
                                If reader.Item("State") = strState Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(3) += reader.Item("TaxDepositAmount")
                                    End If
                                End If
                            ElseIf objDescription = PR_TaxDepositTypeDefault._OtherEmploymentTax Then
                                If reader.Item("Description") = "Child Support" Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(3) += reader.Item("TaxDepositAmount")
                                    End If
                                ElseIf reader.Item("Description") = "Employment & Training Partnership" Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(5) += reader.Item("TaxDepositAmount")
                                    End If
                                End If

                            ElseIf objDescription = PR_TaxDepositTypeDefault._SUI Then
                                If reader.Item("State") = strState Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(4) += reader.Item("TaxDepositAmount")
                                    End If
                                End If

                            ElseIf objDescription = PR_TaxDepositTypeDefault._State_Other Then
                                If reader.Item("State") = strState Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(5) += reader.Item("TaxDepositAmount")
                                    End If
                                End If

                            ElseIf objDescription = PR_TaxDepositTypeDefault._State_Local Then
                                If reader.Item("State") = strState Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(6) += reader.Item("TaxDepositAmount")
                                    End If
                                End If
                            ElseIf objDescription = PR_TaxDepositTypeDefault._State_OtherLocal Then
                                If reader.Item("State") = strState Then
                                    If reader.Item("DepositQuarter") >= intFirstQuarter And reader.Item("DepositQuarter") <= intLastQuarter Then
                                        htTaxDepositAmounts(7) += reader.Item("TaxDepositAmount")
                                    End If
                                End If
                            ElseIf objDescription = PR_TaxDepositTypeDefault._Agricultural Then
                                htTaxDepositAmounts(8) += reader.Item("TaxDepositAmount")

                            ElseIf objDescription = PR_TaxDepositTypeDefault._State_Electronic_Deposit Then
                                htTaxDepositAmounts(9) += reader.Item("TaxDepositAmount")
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' As in the quarterly routine, the error is shown and swallowed, leaving
                    ' whatever was added before it in the table.
                    MsgBox(ex.Message)
                Finally
                    ssConnectionTaxes.Close()
                End Try
            End Using
        End Using
    End Sub


End Module
