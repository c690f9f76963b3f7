' Builds the employee entry lines of an ACH direct deposit file from the payroll grid, appends
' them to the file text box, and copies each entry into a review grid. For each checked employee
' row, the employee's active deposit accounts are read from the database and their routing and
' account numbers are decrypted. Net pay is then split across at most two accounts. Trace number,
' entry hash, batch amount and line count are passed ByRef, so the caller's running totals carry
' across calls and hold their final values after this method returns.
Imports WELSANOR
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq
Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Amounts are written and totalled in cents. lngTraceNumber must hold the next number to use
    ''' on entry. strOriginatingDFIIdendification is copied into every line as it is, with no
    ''' padding.
    ''' </summary>
    Private Sub EmployeeACHInformation(ByRef lngTraceNumber As Long, ByRef dblEntryHash As Decimal, ByRef lngBatchAmount As Long, ByRef lngCountLine As Long, strOriginatingDFIIdendification As String)
        Try
            Dim vlngCounter As Integer
            Dim vstrEmpID As String
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)
            Dim vstrType As String = String.Empty
            Dim vstrSecurity As New WELSANOR.MainSecurityManager
            Dim vDAD_SAC, vDAD_CHA As Object
            Dim dblConvert As Decimal
            Dim dblTemp As Decimal
            Dim intCounter As Object
            ' Ordering by AmountOrPercentage descending puts the account with the largest amount
            ' or percentage first, and the split below treats that account as the primary one. The
            ' query is deferred, so the per-employee filter further down runs its own database
            ' query each time.
            Dim vCatDAD = From vDAD In dbContext.PR_DirectDepositInfo
                          Where vDAD.ActiveAccount
                          Order By vDAD.AmountOrPercentage Descending
                          Select New With {vDAD.ABANumber, vDAD.ActiveAccount, vDAD.PercentageDirectDeposit, vDAD.AccountNumber, vDAD.EmpID, vDAD.Savings, vDAD.AmountOrPercentage}
            Dim strDetail As String = String.Empty
            Dim vstrABANumber As String = String.Empty
            Dim vstrAccountNumber As String = String.Empty

            C1FlexGrid4.Rows.Count = 0 'Work around for Date Line ****
            vstrEmpID = String.Empty

            ' Row 0 is skipped. Column 1 holds the employee ID, 2 the selection flag, 4 the ID
            ' text written to the file, 5 the name and 6 the net pay.
            For vlngcounter = 1 To C1FlexGrid1.Rows.Count - 1
                vstrEmpID = C1FlexGrid1(vlngcounter, 1).ToString
                If C1FlexGrid1(vlngcounter, 2) Then
                    vDAD_SAC = (From vDAD In vCatDAD
                                Where vDAD.EmpID = vstrEmpID
                                Select vDAD).ToList
                    ' These are reset for each employee. dblTemp carries the remainder, in cents,
                    ' from the first account to the second.
                    dblConvert = 0
                    dblTemp = 0
                    For intCounter = 0 To vDAD_SAC.Count - 1
                        vDAD_CHA = vDAD_SAC(intCounter)

                            ' Accounts after the second produce no line at all.
                            If intCounter > 1 Then
                            Else
                                ' The second account gets a line only when the first left a
                                ' positive remainder. For example, when a fixed first amount
                                ' exceeds the pay, dblTemp is 0 and only one line is written.
                                If intCounter = 0 Or (intCounter > 0 And dblTemp > 0) Then
                                    strDetail = "6"
                                    ' The line starts with record type 6, then transaction code 32
                                    ' for savings or 22 for checking.
                                    strDetail = strDetail & IIf(vDAD_CHA.Savings, "32", "22")
                                    vstrABANumber = vstrSecurity.StringDecrypt(vDAD_CHA.ABANumber, g_MSGText)
                                    vstrAccountNumber = vstrSecurity.StringDecrypt(vDAD_CHA.AccountNumber, g_MSGText)
                                    ' Routing and account numbers are padded to 9 and 17
                                    ' characters. PadRight only pads, so a longer value keeps its
                                    ' full length.
                                    strDetail = strDetail & vstrABANumber.PadRight(9)
                                    strDetail = strDetail & vstrAccountNumber.PadRight(17)
                                    C1FlexGrid4.AddItem("")
                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 0) = C1FlexGrid1(vlngcounter, 5)
                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 1) = vstrABANumber
                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 2) = vstrAccountNumber
                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 3) = IIf(vDAD_CHA.Savings, "33", "27")
                                    If vDAD_SAC.Count = 1 Then
                                        ' A single account receives the whole net pay. For
                                        ' example, 1234.56 becomes 123456 cents and is written as
                                        ' 0000123456.
                                        dblConvert = Val(C1FlexGrid1(vlngcounter, 6)) * 100
                                        strDetail = strDetail & Format(dblConvert, "0000000000")
                                        lngBatchAmount = lngBatchAmount + dblConvert
                                        C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(C1FlexGrid1(vlngcounter, 6), 2)
                                    Else
                                        If vDAD_CHA.PercentageDirectDeposit Then
                                            If intCounter = 0 Then
                                                ' For a percentage split with net pay 1000.00 and a
                                                ' value of 60, the first account gets 600.00 and the
                                                ' remainder is 400.00. Both are then scaled to 60000
                                                ' and 40000 cents, and Int drops any fraction before
                                                ' formatting.
                                                dblConvert = FormatNumber(Val((C1FlexGrid1(vlngcounter, 6) * vDAD_CHA.AmountOrPercentage) / 100), 2)
                                                dblTemp = FormatNumber((Val(C1FlexGrid1(vlngcounter, 6)) - dblConvert), 2)

                                                dblConvert = dblConvert * 100
                                                dblTemp = dblTemp * 100
                                                lngBatchAmount = lngBatchAmount + dblConvert

                                                strDetail = strDetail & Format(Int(dblConvert), "0000000000")
                                                C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(dblConvert / 100, 2)
                                            Else
                                                ' The second account takes the remainder worked out
                                                ' while the first account was processed, whatever
                                                ' its own flag or amount.
                                                lngBatchAmount = lngBatchAmount + dblTemp
                                                strDetail = strDetail & Format(Int(dblTemp), "0000000000")
                                                C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(dblTemp / 100, 2)
                                            End If
                                        Else
                                            If intCounter = 0 Then
                                                If Val(vDAD_CHA.AmountOrPercentage) > 0 Then
                                                    ' When the fixed amount is larger than the pay, the
                                                    ' whole pay goes to the first account and nothing is
                                                    ' left over.
                                                    If Val(vDAD_CHA.AmountOrPercentage) > Val(C1FlexGrid1(vlngcounter, 6)) Then
                                                        dblConvert = FormatNumber(Val(C1FlexGrid1(vlngcounter, 6)), 2)
                                                        dblTemp = 0
                                                        dblConvert = dblConvert * 100
                                                        dblTemp = dblTemp * 100
                                                    Else
                                                        ' For example, net pay 1000.00 with an amount of
                                                        ' 250.00 gives 25000 cents now and leaves 75000
                                                        ' cents for the second account.
                                                        dblConvert = FormatNumber(Val(vDAD_CHA.AmountOrPercentage), 2)
                                                        dblTemp = FormatNumber(Val(C1FlexGrid1(vlngcounter, 6)) - Val(vDAD_CHA.AmountOrPercentage), 2)

                                                        dblConvert = dblConvert * 100
                                                        dblTemp = dblTemp * 100
                                                    End If
                                                    lngBatchAmount = lngBatchAmount + dblConvert

                                                    strDetail = strDetail & Format(dblConvert, "0000000000")
                                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(dblConvert / 100, 2)
                                                Else
                                                    ' With an amount of 0, the first account gets the
                                                    ' whole net pay and the remainder is 0.
                                                    dblConvert = FormatNumber(Val(C1FlexGrid1(vlngcounter, 6)) - Val(vDAD_CHA.AmountOrPercentage), 2)
                                                    dblTemp = FormatNumber(Val(C1FlexGrid1(vlngcounter, 6)) - dblConvert, 2)

                                                    dblConvert = dblConvert * 100
                                                    dblTemp = dblTemp * 100
                                                    lngBatchAmount = lngBatchAmount + dblConvert

                                                    strDetail = strDetail & Format(dblConvert, "0000000000")
                                                    C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(dblConvert / 100, 2)
                                                End If
                                            Else
                                                lngBatchAmount = lngBatchAmount + dblTemp

                                                strDetail = strDetail & Format(dblTemp, "0000000000")
                                                C1FlexGrid4((C1FlexGrid4.Rows.Count - 1), 4) = FormatNumber(dblTemp / 100, 2)
                                            End If
                                        End If
                                    End If

                                    ' The fixed-width tail follows: a 15-character ID, a
                                    ' 22-character name, a one-character field, the originating
                                    ' DFI ID and a 7-digit trace number, ending with CRLF.
                                    strDetail = strDetail & C1FlexGrid1(vlngcounter, 4).ToString.PadRight(15) 'Employee ID (Dynamic)
                                    vstrType = CStr(C1FlexGrid1(vlngcounter, 5))

                                    ' Names of two characters or fewer are written as blanks.
                                    ' Longer names are cut to 22 characters.
                                    If vstrType.Length > 2 Then
                                        strDetail = strDetail & Mid(vstrType, 1, 22).ToString.PadRight(22)
                                    Else
                                        strDetail = strDetail & Space(22)
                                    End If

                                    strDetail = strDetail & "0" 'Area Validate or Blank
                                    strDetail = strDetail & strOriginatingDFIIdendification
                                    strDetail = strDetail & Format(lngTraceNumber, "0000000")
                                    strDetail = strDetail & vbCrLf
                                    ACHFileText.Text = ACHFileText.Text & strDetail

                                    ' Each entry line gets its own trace number, and the next line
                                    ' continues from the incremented value.
                                    lngTraceNumber = lngTraceNumber + 1
                                    ' The entry hash adds the first 8 digits of the routing number
                                    ' for every line written.
                                    dblEntryHash = CDbl(dblEntryHash) + Val(Mid(vstrABANumber, 1, 8))
                                    lngCountLine = lngCountLine + 1


                                End If
                            End If
                    Next
                End If
            Next
            ' The context is disposed only after all rows are done, because each per-employee
            ' query above still needs it open.
            dbContext.Dispose()
        Catch ex As Exception
            ' Passed on to CreateACHFile, which shows it and clears the text so no partial file
            ' is saved.
            Throw
        End Try
    End Sub
End Class
