' Appends tax-deposit entry and addenda lines to ACHFileText for each checked row of C1FlexGrid2,
' using routing and account numbers read from PR_TaxDirectDepositInfo. The trace number, entry
' hash, line count and batch amount are passed ByRef, so the caller keeps these totals running
' across batches for its control records. A row whose column-10 code is 27–30, 38 or 39 is paid to
' the federal-flagged account, a code of 31–34 goes to the other account, and any other code
' writes nothing. Each written row adds two lines to the count but advances the trace number once.
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon


Partial Friend Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary> Tax Deposit Direct Deposit ACH.
    ''' </summary>
    Private Sub TaxDepositACHInformation(ByRef lngTraceNumber As Long, ByRef dblEntryHash As Decimal, ByRef lngCountLine As Long, ByRef lngBatchAmount As Long, ByVal strOriginatingDFIIdendification As String, ByVal strImmediateOriginName As String, ByVal strFederalID As String)
        Try
            Dim strFederalTaxRoutingNumberTransmission As String = String.Empty
            Dim strFederalTaxAccountNumber As String = String.Empty
            Dim strStateTaxRoutingNumberTransmission As String = String.Empty
            Dim strStateTaxAccountNumber As String = String.Empty
            Dim strImmediateRoutingNumber As String = String.Empty
            ' This stays 1 for the whole run and is written just before the running trace number
            ' on every addenda line.
            Dim lngTraceNumber_Temp As Long = 1

            ' The context is disposed right after ToList, so the loop below works only on the
            ' records already loaded into memory.
            Dim dbContext As New MyDatabaseContext(g_strConnectionString)

            ' With Id descending and later rows overwriting earlier ones, the lowest-Id record of
            ' each kind wins; for example, if federal records 5 and 2 exist, record 2's numbers
            ' are used.
            Dim sortedTaxBank = (From i In dbContext.PR_TaxDirectDepositInfo Order By i.Id Descending
                               Select New With {i.FederalTax, i.RoutingNumber, i.AccountNumber, i.State}).ToList
            dbContext.Dispose()

            ' With no tax bank records nothing is written and every ByRef total is left unchanged;
            ' if only one kind exists, the other pair stays empty and is later padded with spaces.
            If sortedTaxBank.Count > 0 Then
                For i As Integer = 0 To sortedTaxBank.Count - 1
                    If sortedTaxBank(i).FederalTax Then 'Federal Tax
                        strFederalTaxRoutingNumberTransmission = sortedTaxBank(i).RoutingNumber
                        strFederalTaxAccountNumber = sortedTaxBank(i).AccountNumber
                    Else
                        strStateTaxRoutingNumberTransmission = sortedTaxBank(i).RoutingNumber
                        strStateTaxAccountNumber = sortedTaxBank(i).AccountNumber
                    End If
                Next

                Dim strLineItem As String = String.Empty
                Dim strDetailID As String = String.Empty
                Dim strIdentification As String = String.Empty

                ' Both state IDs are looked up once, before the row loop, rather than once per
                ' row.
                Dim strDFIAccountNumber_SUIID As String = RemoveSpecialCharacters(GetStateID("", PR_StateIDType._SUIID), False)
                Dim strDFIAccountNumber_SWTID As String = RemoveSpecialCharacters(GetStateID("", PR_StateIDType._SWTID), False)
                Dim fTransaction15 As Decimal = 0
                Dim fTransaction16 As Decimal = 0
                Dim fAmountField As Single = 0
                Dim fPaymentAmount As Single = 0
                Dim strAddendaTypeCode As Object

                ' The loop starts at row 1, so row 0 is never read; column 1 must convert to True
                ' for the row to be used.
                For RowIndex As Integer = 1 To C1FlexGrid2.Rows.Count - 1
                    If CBool(C1FlexGrid2(RowIndex, 1)) = True Then
                        strDetailID = ""
                        strIdentification = ""
                        strLineItem = ""
                        strAddendaTypeCode = C1FlexGrid2(RowIndex, 10)

                        ' AndAlso binds tighter than OrElse, so this reads as (27 to 30) or 38 or
                        ' 39.
                        If strAddendaTypeCode >= 27 AndAlso strAddendaTypeCode <= 30 OrElse
                            strAddendaTypeCode = 38 OrElse strAddendaTypeCode = 39 Then
                            Select Case C1FlexGrid2(RowIndex, 10)
                                Case 27, 28, 38 'State
                                    strDetailID = "5223300QTM"
                                Case 29, 39 'Local
                                    strDetailID = "5223300QTM"
                                Case 30 'federal tax 
                                    strDetailID = "5220100QTM"

                            End Select

                            strLineItem = "622"
                            strLineItem &= strFederalTaxRoutingNumberTransmission.PadRight(9)
                            strLineItem &= strFederalTaxAccountNumber.PadRight(17)

                            ' Val reads the leading numeric text and multiplies by 100 to get
                            ' cents; for example, "1234.56" becomes 123456, written as
                            ' "0000123456".
                            fTransaction15 = Val(C1FlexGrid2(RowIndex, 9)) * 100
                            strLineItem &= Format$(fTransaction15, "0000000000")
                            ' The batch amount is a Long, so each cent value is converted as it is
                            ' added.
                            lngBatchAmount += fTransaction15          'For Transmission Header

                            strLineItem &= Space(15)
                            strLineItem &= "P"
                            strLineItem &= Space(21)
                            strLineItem &= "QTM"
                            strLineItem &= strOriginatingDFIIdendification
                            ' The entry line and the addenda line below carry the same trace
                            ' number; it is advanced only after both are written.
                            strLineItem &= Format$(lngTraceNumber, "0000000")
                            strLineItem &= vbNewLine
                            ACHFileText.Text &= strLineItem
                            lngCountLine += 1

                            ' Characters 3–4 of column 6 are followed by a suffix chosen by the
                            ' column-7 code, e.g. "ABCD" with code 2 gives "CDWITQTM"; any other
                            ' code leaves the identification empty.
                            Select Case C1FlexGrid2(RowIndex, 7)
                                Case 1
                                    strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & "DEPQTM"
                                Case 2
                                    strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & "WITQTM"
                                Case 3
                                    strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & "PENQTM"
                                Case 4
                                    strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & "REMQTM"
                            End Select
                            strLineItem = "" & strFederalID & "" & strDetailID & "" & strIdentification & "" & Format$(fTransaction15, "") & ""
                            ' PadRight fills the text to 83 characters but does not cut longer
                            ' text, so a long value pushes the two seven-digit numbers further
                            ' right.
                            ACHFileText.Text &= strLineItem.PadRight(83) &
                                Format$(lngTraceNumber_Temp, "0000000") &
                                Format$(lngTraceNumber, "0000000") & vbNewLine
                            lngTraceNumber += 1  'For Transmission Header
                            ' The entry hash adds the first eight digits of the routing number,
                            ' e.g. "123456789" adds 12345678; an empty routing number adds 0.
                            dblEntryHash += CDbl(Val(Mid(strFederalTaxRoutingNumberTransmission, 1, 8)))
                            lngCountLine += 1
                        Else

                            ' Codes 33 and 34 use the SUI ID as the routing number, while 31 and
                            ' 32 use the SWT ID.
                            If strAddendaTypeCode >= 31 AndAlso strAddendaTypeCode <= 34 Then  ' exclude 35,36,37 co pension matcher
                                If C1FlexGrid2(RowIndex, 10) > 32 Then
                                    strDetailID = ""
                                    strImmediateRoutingNumber = Replace(strDFIAccountNumber_SUIID, "", "")
                                Else
                                    Select Case ComboBox1.SelectedIndex
                                        Case 0
                                            strDetailID = ""
                                        Case 1
                                            strDetailID = ""
                                        Case 2
                                            strDetailID = ""
                                        Case Else
                                            strDetailID = ""
                                    End Select
                                    strImmediateRoutingNumber = Replace(strDFIAccountNumber_SWTID, "", "")
                                End If

                                strLineItem = ""
                                strLineItem &= strStateTaxRoutingNumberTransmission.PadRight(9)
                                strLineItem &= strStateTaxAccountNumber.PadRight(17)

                                ' The cents value goes into the batch amount here, before
                                ' fTransaction15 is reused below for column 11.
                                fTransaction15 = Val(C1FlexGrid2(RowIndex, 9)) * 100
                                strLineItem &= Format$(fTransaction15, "")
                                lngBatchAmount += fTransaction15          'For Transmission Header

                                strLineItem &= strImmediateRoutingNumber.PadRight(15)
                                strLineItem &= Mid(strImmediateOriginName, 1, 22).PadRight(22)
                                strLineItem &= Space(2)
                                strLineItem &= ""
                                strLineItem &= strOriginatingDFIIdendification
                                strLineItem &= Format$(lngTraceNumber, "")
                                strLineItem &= ""
                                ACHFileText.Text &= strLineItem
                                lngCountLine += 1

                                Select Case C1FlexGrid2(RowIndex, 7)
                                    Case 1
                                        strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & ""
                                    Case 2
                                        strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & ""
                                    Case 3
                                        strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & ""
                                    Case 4
                                        strIdentification = Mid(C1FlexGrid2(RowIndex, 6), 3, 2) & ""
                                End Select

                                ' Columns 11 and 12 are also scaled to cents but only appear on
                                ' the addenda line; they are never added to the batch amount.
                                fTransaction15 = Val(C1FlexGrid2(RowIndex, 11)) * 100
                                fTransaction16 = Val(C1FlexGrid2(RowIndex, 12)) * 100
                                strLineItem = "" & strImmediateRoutingNumber.PadRight(8) & "" & strDetailID & "" & strIdentification & "" & Format$(fTransaction15, "") & "" & Format$(fTransaction16, "") & ""
                                ACHFileText.Text &= strLineItem.PadRight(83) &
                                    Format$(lngTraceNumber_Temp, "") &
                                    Format$(lngTraceNumber, "") & ""
                                ' As in the federal branch, the trace number advances once per row
                                ' and the hash uses the first eight digits of this branch's
                                ' routing number.
                                lngTraceNumber += 1  'For Transmission Header
                                dblEntryHash += CDbl(Val(Mid(strStateTaxRoutingNumberTransmission, 1, 8)))
                                lngCountLine += 1
                            End If
                        End If

                    End If


                Next

            End If
        Catch ex As Exception
            ' Passed on to CreateACHFile, which shows it and clears the text so no partial file
            ' is saved.
            Throw

        End Try
    End Sub

End Class
