' Builds the earnings lines printed on a pay check for one employee and appends them to the
' caller's list. For each description ID tied to the employee in the distinct pay table, it looks
' up the description row and walks that description's pay rows in date order. It sums hours,
' pieces and amounts into regular, overtime, double and piecework buckets, according to each row's
' basis type. Which rows count depends on the as-of date and on how the id parameter compares with
' each row's parent. After each description, the non-zero buckets become labeled lines.
Option Explicit On

Imports WindowsApplication_PR.Module_Main
Imports WindowsApplication_PR.Module_PayrollStructures
Imports C1.C1Report
Imports C1.C1Pdf
Imports System.Drawing.Printing


Partial Module Module_PrintChecks

#Region "Get Pieceworkers Pay Information"
    ''' <summary>
    ''' lstData is extended, not cleared, so any lines already in it stay ahead of these. The
    ''' distinct table supplies description IDs in its first column, the descriptions table supplies
    ''' the label in its fifth column, and the pay information table supplies the dated rows that
    ''' are summed. employeeID selects which rows are read, while id decides which of those rows add
    ''' to hours and pieces.
    ''' </summary>
    Private Function NewGetPayInformation(ByRef lstData As List(Of CheckPayInformationStruct), table_PR_Distinct_PayInformation As DataTable, table_PR_PayInformation As DataTable, table_PR_Descriptions As DataTable, id As String, datAsOfDate As Date, employeeID As String, blnPrintPieceworkCheck As Boolean) As Boolean
        Try
            Dim rowPay() As DataRow
            Dim rowType() As DataRow
            Dim filter As String = String.Empty

            ' Totals for one description, reset before each description's pay rows are read. The
            ' pay rate and BP rate are not sums: each holds the value from the last row that set
            ' it.
            Dim dblPPRegularHours As Double = 0
            Dim dblPPOvertimeHours As Double = 0
            Dim dblPPDoubleHours As Double = 0
            Dim dblPPPayRate As Double = 0
            Dim dblPPRegularPieces As Double = 0
            Dim dblPPOvertimePieces As Double = 0
            Dim dblPPDoublePieces As Double = 0
            Dim dblPPPayPieceworkHours As Double = 0
            Dim dblBPRate As Double = 0
            Dim dblPPRegularAmount As Double = 0
            Dim dblPPOvertimeAmount As Double = 0
            Dim dblPPDoubleAmount As Double = 0
            Dim dblPPPayPieceworkAmount As Double = 0

            ' employeeID is joined unquoted into the DataTable filter expression, so it must be
            ' numeric text; anything else makes Select throw and the function return False.
            filter = "ID = " & employeeID
            rowType = table_PR_Distinct_PayInformation.Select(filter)

            ' If no distinct rows match, no lines are added, yet the function still returns True.
            If rowType.Length <> 0 Then

                For iType As Integer = 0 To rowType.GetUpperBound(0)

                    ' The first column of the distinct row is the description ID. Sorting by pay
                    ' day offset and then description decides which row comes first, and that
                    ' row's fifth column labels every line built below.
                    filter = "PRDS_ID = " & rowType(iType)(0).ToString
                    rowPay = table_PR_Descriptions.Select(filter, "PRDS_PayDayOffset, PRDS_Description")

                    ' A description ID with no description row is skipped, so its pay rows are
                    ' never summed.
                    If rowPay.Length <> 0 Then

                        dblPPRegularAmount = 0
                        dblPPOvertimeAmount = 0
                        dblPPDoubleAmount = 0
                        dblPPPayPieceworkAmount = 0

                        ' Only this description's rows whose parent is employeeID are read, and in
                        ' date order. The order matters because the rate fields keep the last
                        ' value seen.
                        filter = "PR_PayrollPayInformation_PRDS_ID = " & rowType(iType)(0).ToString & " and PR_PayrollPayInformation_Parent_ID = " & employeeID
                        Dim rowPayInfo() As DataRow = table_PR_PayInformation.Select(filter, "PR_PayrollPayInformation_Date")

                        dblPPRegularPieces = 0
                        dblPPOvertimePieces = 0
                        dblPPDoublePieces = 0
                        dblPPPayPieceworkHours = 0
                        dblBPRate = 0
                        dblPPRegularHours = 0
                        dblPPOvertimeHours = 0
                        dblPPDoubleHours = 0
                        dblPPPayRate = 0
                        For j As Integer = 0 To rowPayInfo.GetUpperBound(0)
                            Dim paycheckdate As Date = rowPayInfo(j)("PR_PayrollPayInformation_Date")
                            ' A row counts in full when its date is before datAsOfDate or its
                            ' parent equals id. The date is compared through its short date text,
                            ' which drops the time of day. Within this branch, hours and pieces
                            ' grow only for rows whose parent is id, while most amount totals grow
                            ' for every row that reaches them.
                            If paycheckdate.ToShortDateString < datAsOfDate Or id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                ' The basis type decides which columns feed which bucket; types
                                ' other than 0, 1 and 3 fall to Case Else.
                                Select Case rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisType")
                                    ' For type 0, the regular amount grows only when the parent is
                                    ' id and the basis-paid flag is 1. Overtime, double and
                                    ' piecework amounts grow from basis columns for every counted
                                    ' row.
                                    Case 0
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPRegularHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                If rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisPaid") = 1 Then
                                                    dblPPRegularAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis")
                                                End If
                                            End If
                                        End If
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingBasesTotalHours") <> 0 Or rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPOvertimePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingBasesTotalHours")
                                                dblPPOvertimeHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                            End If
                                            dblPPOvertimeAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingBasesTotalBasis")
                                        End If
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularHours") <> 0 Or rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeHours") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPDoublePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularHours")
                                                dblPPDoubleHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeHours")
                                            End If
                                            dblPPDoubleAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                        End If
                                        ' RegularRate is used here as a Boolean, so any non-zero
                                        ' value takes the first branch. Either branch adds
                                        ' BillingRegularAmount to piecework hours for id's rows
                                        ' and BillingTotalRegularBasis to the piecework amount.
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularRateActual") <> 0 Or rowPayInfo(j)("PR_PayrollPayInformation_RegularRate") Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPPayPieceworkHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularAmount")
                                            End If
                                            dblPPPayPieceworkAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                        Else
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPPayPieceworkHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularAmount")
                                            End If
                                            dblPPPayPieceworkAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                        End If
                                    ' For type 1, a basis-paid flag of 0 takes total hours as
                                    ' hours. Otherwise total hours count as pieces, hours are
                                    ' derived from the basis and the basis rate, and the piece
                                    ' rate replaces the stored rate.
                                    Case 1
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                If rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisPaid") = 0 Then
                                                    dblPPRegularHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                Else
                                                    dblPPRegularPieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                    ' FormatNumber rounds to two places, and += converts
                                                    ' the text back to a number. Example: a total basis
                                                    ' of 120 at a basis rate of 15 adds 8.00 hours.
                                                    dblPPRegularHours += FormatNumber(rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") / rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisRate"), 2)
                                                    dblPPPayRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingPieceRate")
                                                End If
                                            End If
                                            ' The regular amount takes BillingRegularPay from
                                            ' every counted row, even when the parent is not id.
                                            dblPPRegularAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularPay")
                                        End If
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularHours") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                If rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisPaid") = 0 Then
                                                    dblPPOvertimeHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                Else
                                                    dblPPOvertimePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                    ' The overtime divisor is 1.5 times the basis rate,
                                                    ' so 45 of basis at a rate of 15 gives 45 / 22.5 =
                                                    ' 2.00 hours.
                                                    dblPPOvertimeHours += FormatNumber(rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis") / (rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisRate") * 1.5), 2)
                                                    dblPPPayRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingPieceRate")
                                                End If
                                            End If
                                            dblPPOvertimeAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                        End If
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeHours") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                If rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisPaid") = 0 Then
                                                    dblPPDoubleHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                Else
                                                    dblPPDoublePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                                    ' Double time divides by twice the basis rate, so 60
                                                    ' of basis at a rate of 15 gives 60 / 30 = 2.00
                                                    ' hours.
                                                    dblPPDoubleHours += FormatNumber(rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeBasis") / (rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisRate") * 2), 2)
                                                    dblPPPayRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingPieceRate")
                                                End If
                                            End If
                                            dblPPDoubleAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingOvertimePay")
                                        End If
                                    ' Type 3 feeds only the regular hours and the piecework
                                    ' totals. Each type 3 row overwrites the piece rate and the BP
                                    ' rate, so after the loop they hold the last such row's
                                    ' values, which print on the piecework line.
                                    Case 3
                                        If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") <> 0 Then
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPRegularHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalHours")
                                            End If
                                        End If
                                        dblPPPayRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingPieceRate")
                                        dblBPRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularPay")
                                        If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                            dblPPPayPieceworkHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis")
                                        End If
                                        dblPPPayPieceworkAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularPay")
                                    ' Any other type, such as 2, adds its regular amount to
                                    ' piecework hours for id's rows and its regular basis to the
                                    ' piecework amount.
                                    Case Else
                                        If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                            dblPPPayPieceworkHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularAmount")
                                        End If
                                        dblPPPayPieceworkAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                End Select
                            Else
                                paycheckdate = rowPayInfo(j)("PR_PayrollPayInformation_Date")
                                ' Rows reaching here never have a parent equal to id, since the
                                ' first test would have taken them. So only the amount totals can
                                ' change in this branch. The parent test compares the IDs as
                                ' numbers.
                                If CDate(paycheckdate.ToShortDateString) = datAsOfDate And Val(id) >= Val(rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString) Then
                                    Select Case rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisType")
                                        ' For type 1, three separate non-zero tests each add to
                                        ' one amount: regular basis to the regular amount,
                                        ' overtime basis to the overtime amount, and regular pay
                                        ' to the double amount.
                                        Case 1
                                            If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") <> 0 Then
                                                If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                    dblPPRegularPieces += FormatNumber(rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalBasis") / rowPayInfo(j)("PR_PayrollPayInformation_BillingBasisRate"), 2)
                                                    dblPPRegularHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularPay")
                                                    dblPPPayRate = rowPayInfo(j)("PR_PayrollPayInformation_BillingPieceRate")
                                                End If
                                                dblPPRegularAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                            End If
                                            If rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeBasis") <> 0 Then
                                                If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                    dblPPOvertimePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeBasis")
                                                    dblPPOvertimeHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingOvertimePay")
                                                End If
                                                dblPPOvertimeAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeBasis")
                                            End If
                                            If rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularRate") <> 0 Then
                                                If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                    dblPPDoublePieces += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                                    dblPPDoubleHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalOvertimeBasis")
                                                End If
                                                dblPPDoubleAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularPay")
                                            End If
                                        ' Every row here that is not type 1, including types 0 and
                                        ' 3, adds its regular basis to the piecework amount.
                                        Case Else
                                            If id = rowPayInfo(j)("PR_PayrollPayInformation_Parent_ID").ToString Then
                                                dblPPPayPieceworkHours += rowPayInfo(j)("PR_PayrollPayInformation_BillingRegularAmount")
                                            End If
                                            dblPPPayPieceworkAmount += rowPayInfo(j)("PR_PayrollPayInformation_BillingTotalRegularBasis")
                                    End Select
                                End If
                            End If
                        Next

                        ' Regular, overtime and double lines appear only when their amounts are
                        ' non-zero; hours or pieces on their own print nothing.
                        If dblPPRegularAmount <> 0 Or dblPPOvertimeAmount <> 0 Or dblPPDoubleAmount <> 0 Then
                            If dblPPRegularAmount <> 0 Then
                                ' A non-zero piece count marks piece-rate pay, and the line shows
                                ' the last piece rate, the summed decimal hours and the pieces.
                                ' Otherwise the pay is hourly: the rate is zero and the hours pass
                                ' through ConvertMinutesToRateHours.
                                If dblPPRegularPieces <> 0 Then
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Regular", CDec(dblPPPayRate), CDec(dblPPRegularHours), CDec(dblPPRegularPieces), CDec(dblPPRegularAmount), 0))
                                Else
                                    If dblPPRegularAmount <> 0 Then
                                        lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Regular", 0, ConvertMinutesToRateHours(dblPPRegularHours), 0, CDec(dblPPRegularAmount), 0))
                                    End If
                                End If
                            End If
                            If dblPPOvertimeAmount <> 0 Then
                                If dblPPOvertimePieces <> 0 Then
                                    ' Overtime and double lines scale the last piece rate by 1.5
                                    ' and 2, so a piece rate of 0.40 prints as 0.60 and 0.80.
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Overtime", CDec(dblPPPayRate * 1.5), CDec(dblPPOvertimeHours), CDec(dblPPOvertimePieces), CDec(dblPPOvertimeAmount), 0))
                                Else
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Overtime", 0, ConvertMinutesToRateHours(dblPPOvertimeHours), 0, CDec(dblPPOvertimeAmount), 0))
                                End If
                            End If
                            If dblPPDoubleAmount <> 0 Then
                                If dblPPDoublePieces <> 0 Then
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Double", CDec(dblPPPayRate * 2), CDec(dblPPDoubleHours), CDec(dblPPDoublePieces), CDec(dblPPDoubleAmount), 0))
                                Else
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString & " - Double", 0, ConvertMinutesToRateHours(dblPPDoubleHours), 0, CDec(dblPPDoubleAmount), 0))
                                End If
                            End If
                        End If

                        ' The piecework line carries the description label with no suffix. It is
                        ' built whenever piecework hours or amount are non-zero, independent of
                        ' the lines above, so the regular hours can print on both.
                        If dblPPPayPieceworkHours <> 0 Or dblPPPayPieceworkAmount <> 0 Then
                            ' With blnPrintPieceworkCheck set, the line also carries the last
                            ' piece rate, the converted regular hours and the last type 3
                            ' BillingRegularPay.
                            If blnPrintPieceworkCheck Then
                                lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString, CDec(dblPPPayRate), ConvertMinutesToRateHours(dblPPRegularHours), CDec(dblPPPayPieceworkHours), CDec(dblPPPayPieceworkAmount), CDec(dblBPRate)))
                            Else

                                ' Otherwise the rate fields are zero, and the regular hours print
                                ' only when both they and the piecework hours are non-zero. For
                                ' example, 8 regular hours with zero piecework hours print hours
                                ' as 0.
                                If dblPPRegularHours <> 0 And dblPPPayPieceworkHours <> 0 Then
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString, 0, ConvertMinutesToRateHours(dblPPRegularHours), CDec(dblPPPayPieceworkHours), CDec(dblPPPayPieceworkAmount), 0))
                                Else
                                    lstData.Add(New CheckPayInformationStruct(rowPay(0)(4).ToString, 0, 0, CDec(dblPPPayPieceworkHours), CDec(dblPPPayPieceworkAmount), 0))
                                End If

                            End If

                        End If
                    End If
                Next
            End If
            ' Reached after every distinct row has been processed, including when none matched.
            Return True
        Catch ex As Exception
            ' Any exception, from a bad filter value to a column value that won't convert, ends
            ' the walk and returns False. Lines already added remain in lstData.
            Return False
        End Try
    End Function
#End Region
End Module
