' Builds a combined summary in C1FlexGrid5 from three entry grids: pay lines from C1FlexGrid4,
' pre-tax deductions from C1FlexGrid2 and miscellaneous items from C1FlexGrid3. C1FlexGrid5 holds
' two side-by-side lists that share rows. Columns 0 to 3 take pay and deduction lines and columns
' 5 to 8 take the other side, so one row can carry an entry on each side. The deduction and misc
' methods find the next free row on a side with GetIndexForDescription. They fill that row when it
' exists and call Rows.Add only past the end. GetTotalDeductionAmount then sums a chosen side of
' the filled grid.
Imports C1.Win.C1FlexGrid

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region " Methods Underlying Events"
    ''' <summary>
    ''' Copies pay lines from C1FlexGrid4 into C1FlexGrid5. A row with code "998232" expands into up
    ''' to three lines, and any other row with a positive amount becomes a single line.
    ''' </summary>
    Private Sub AddPayInformationOnScreenTable()

        '----- Table Order ----->>>>
        '0. GTE Code
        '1. PayType
        '2. Hours
        '3. Comments
        '4. PayRecordNumber
        '5. PayConstant
        '6. Amount
        '7. MinimumWageFlag
        '8. FLSAOTFlag
        'Planned  column #   - 9.  Total 
        '.           ### Added to include duration_amount at index 10 ##
        '             10.   Duration
        '.          ##      index 11-channel, 12-room, 13-patient
        '----- Table Order <<<<<-----
        '
        'Added Column #9. Total
        'Total             - 14 #
        '----- Table Order <<<<<-----
        Dim intIndex As Integer = 1
        ' Next left-side row to fill. It starts at row 1 and grows only when a left-side line is
        ' written, whatever tip rows are appended to the right side.
        Dim intFromPayInfo As Integer = 1
        Dim sngPayInfoHoursSub As Single = 0.0R

        Dim blnInsert As Boolean = False

        For intRowIndex As Integer = C1FlexGrid4.Rows.Fixed To C1FlexGrid4.Rows.Count - 1


            ' Rows whose code is one of these three pay types also go to the right side (columns 5
            ' and 6) on a newly appended row, besides any left-side handling below.
            If _
                C1FlexGrid4(intRowIndex, 0) = PR_PayTypeDefault._Tips_Cash Or _
                C1FlexGrid4(intRowIndex, 0) = PR_PayTypeDefault._Allocated_Tips Or _
                C1FlexGrid4(intRowIndex, 0) = PR_PayTypeDefault._Fringe_Benefits_Plus_And_Minus _
            Then
                C1FlexGrid5.Rows.Add()
                intIndex = C1FlexGrid5.Rows.Count - 1
                C1FlexGrid5(intIndex, 5) = C1FlexGrid4(intRowIndex, 0)
                C1FlexGrid5(intIndex, 6) = C1FlexGrid4(intRowIndex, 7)
            End If


            ' A row appended just above raises Rows.Count, so this line's left-side entry can land
            ' in it. With 2 rows and intFromPayInfo 2 this would be False, but one tip row makes 3
            ' rows, so row 2 is filled in place and no further row is appended.
            blnInsert = IIf(intFromPayInfo < C1FlexGrid5.Rows.Count, True, False)


            Select Case C1FlexGrid4(intRowIndex, 1)

                ' The pay code is text ("TC", "REG"); the key is compared as text too, so a
                ' code does not have to convert to a number.
                Case "998232"

                    ' FormatNumber rounds to two decimals and returns text, which is converted
                    ' back into the Single. The split lines below are written only when these
                    ' hours are above zero.
                    sngPayInfoHoursSub = FormatNumber(C1FlexGrid4(intRowIndex, 2), 2)

                    If sngPayInfoHoursSub > 0.0 Then
                        ' Column 3 of the source row holds the first line's text, written with the
                        ' rounded hours and the column 15 value. The line is skipped when that
                        ' text is empty.
                        If C1FlexGrid4(intRowIndex, 3) IsNot Nothing AndAlso C1FlexGrid4(intRowIndex, 3).ToString().Length > 0 Then
                            If blnInsert Then
                                C1FlexGrid5(intFromPayInfo, 0) = C1FlexGrid4(intRowIndex, 0)
                                C1FlexGrid5(intFromPayInfo, 1) = sngPayInfoHoursSub
                                C1FlexGrid5(intFromPayInfo, 2) = C1FlexGrid4(intRowIndex, 3)
                                C1FlexGrid5(intFromPayInfo, 3) = C1FlexGrid4(intRowIndex, 15)
                            Else
                                C1FlexGrid5.Rows.Add()
                                intIndex = C1FlexGrid5.Rows.Count - 1
                                C1FlexGrid5(intIndex, 0) = C1FlexGrid4(intRowIndex, 0)
                                C1FlexGrid5(intIndex, 1) = sngPayInfoHoursSub
                                C1FlexGrid5(intIndex, 2) = C1FlexGrid4(intRowIndex, 3)
                                C1FlexGrid5(intIndex, 3) = C1FlexGrid4(intRowIndex, 15)
                            End If

                            intFromPayInfo += 1
                        End If

                        ' Recomputed because the write above may have appended a row or advanced
                        ' intFromPayInfo.
                        blnInsert = IIf(intFromPayInfo < C1FlexGrid5.Rows.Count, True, False)

                        ' A non-empty column 4 adds a line with code 13 at 1.5 times the hours and
                        ' the column 16 value, so 8 hours gives 12.00.
                        If C1FlexGrid4(intRowIndex, 4) IsNot Nothing AndAlso C1FlexGrid4(intRowIndex, 4).ToString().Length > 0 Then

                            If blnInsert Then
                                C1FlexGrid5(intFromPayInfo, 0) = 13
                                C1FlexGrid5(intFromPayInfo, 1) = FormatNumber(sngPayInfoHoursSub * 1.5, 2)
                                C1FlexGrid5(intFromPayInfo, 2) = C1FlexGrid4(intRowIndex, 4)
                                C1FlexGrid5(intFromPayInfo, 3) = C1FlexGrid4(intRowIndex, 16)
                            Else
                                C1FlexGrid5.Rows.Add()
                                intIndex = C1FlexGrid5.Rows.Count - 1
                                C1FlexGrid5(intIndex, 0) = 13
                                C1FlexGrid5(intIndex, 1) = FormatNumber(sngPayInfoHoursSub * 1.5, 2)
                                C1FlexGrid5(intIndex, 2) = C1FlexGrid4(intRowIndex, 4)
                                C1FlexGrid5(intIndex, 3) = C1FlexGrid4(intRowIndex, 16)
                            End If

                            intFromPayInfo += 1
                        End If

                        blnInsert = IIf(intFromPayInfo < C1FlexGrid5.Rows.Count, True, False)

                        ' A non-empty column 5 adds a line with code 14 at twice the hours and the
                        ' column 17 value, so 8 hours gives 16.00. Each of the three lines is
                        ' optional and advances intFromPayInfo only when written.
                        If C1FlexGrid4(intRowIndex, 5) IsNot Nothing AndAlso C1FlexGrid4(intRowIndex, 5).ToString().Length > 0 Then

                            If blnInsert Then
                                C1FlexGrid5(intFromPayInfo, 0) = 14
                                C1FlexGrid5(intFromPayInfo, 1) = FormatNumber(sngPayInfoHoursSub * 2.0F, 2)
                                C1FlexGrid5(intFromPayInfo, 2) = C1FlexGrid4(intRowIndex, 5)
                                C1FlexGrid5(intFromPayInfo, 3) = C1FlexGrid4(intRowIndex, 17)
                            Else
                                C1FlexGrid5.Rows.Add()
                                intIndex = C1FlexGrid5.Rows.Count - 1
                                C1FlexGrid5(intIndex, 0) = 14
                                C1FlexGrid5(intIndex, 1) = FormatNumber(sngPayInfoHoursSub * 2.0F, 2)
                                C1FlexGrid5(intIndex, 2) = C1FlexGrid4(intRowIndex, 5)
                                C1FlexGrid5(intIndex, 3) = C1FlexGrid4(intRowIndex, 17)
                            End If

                            intFromPayInfo += 1
                        End If
                    End If

                Case Else

                    ' Other pay codes give one line carrying the code and the column 7 amount,
                    ' with the hours and text columns not written. Zero or negative amounts are
                    ' skipped.
                    If C1FlexGrid4(intRowIndex, 7) > 0 Then

                        If blnInsert Then
                            C1FlexGrid5(intFromPayInfo, 0) = C1FlexGrid4(intRowIndex, 0)
                            C1FlexGrid5(intFromPayInfo, 3) = C1FlexGrid4(intRowIndex, 7)
                        Else
                            C1FlexGrid5.Rows.Add()
                            intIndex = C1FlexGrid5.Rows.Count - 1
                            C1FlexGrid5(intIndex, 0) = C1FlexGrid4(intRowIndex, 0)
                            C1FlexGrid5(intIndex, 3) = C1FlexGrid4(intRowIndex, 7)
                        End If

                        ' This advances only when a row was written for this line.
                        intFromPayInfo += 1
                    End If

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Places each pre-tax deduction that has a positive amount according to its column 4 flag.
    ''' Flag 0 writes it on the left side, 2 writes it on the left side negated, and 1 writes it on
    ''' both sides. Any other flag value writes nothing.
    ''' </summary>
    Private Sub AddPreTaxDedInformationOnScreenTable()

        '----- Table Order ----->>>>
        '0. GTE Code
        '1. Type
        '2. Type Lookup
        '3. Amount
        '4. PreTax Flag
        '5. Taxable Side
        'Planned  column #   - 6.  Amount
        'Planned  column #   - 7.  Taxes
        '----- Table Order <<<<<-----
        Dim intIndex As Integer = 0
        ' Each side starts at the first row whose column 0, or column 5, is Nothing, so deductions
        ' follow whatever entries are already in the grid.
        Dim intDeductionIndexAsPayInfo As Integer = Me.GetIndexForDescription(True)
        Dim intDeductionIndexAsMisc As Integer = Me.GetIndexForDescription(False)

        Dim blnINsertPayInfoWise As Boolean = False
        Dim blnINsertMiscWise As Boolean = False

        ' Row count taken before the current deduction is placed. It is refreshed after each
        ' deduction so the append test sees rows added by earlier ones.
        Dim intRowCountUnderUse As Integer = C1FlexGrid5.Rows.Count


        For intRowIndex As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1

            If C1FlexGrid2(intRowIndex, 3) > 0 Then

                Select Case C1FlexGrid2(intRowIndex, 4)

                    Case 0

                        ' A row is appended only when the left-side index has run past the last
                        ' row and is not behind the right-side index. Otherwise the existing row
                        ' at that index is filled.
                        blnINsertPayInfoWise = intDeductionIndexAsPayInfo >= intRowCountUnderUse And intDeductionIndexAsPayInfo >= intDeductionIndexAsMisc

                        If blnINsertPayInfoWise Then C1FlexGrid5.Rows.Add()

                        C1FlexGrid5(intDeductionIndexAsPayInfo, 0) = C1FlexGrid2(intRowIndex, 0)
                        C1FlexGrid5(intDeductionIndexAsPayInfo, 3) = C1FlexGrid2(intRowIndex, 3)
                        intDeductionIndexAsPayInfo += 1

                    Case 1

                        blnINsertPayInfoWise = intDeductionIndexAsPayInfo >= intRowCountUnderUse And intDeductionIndexAsPayInfo >= intDeductionIndexAsMisc

                        If blnINsertPayInfoWise Then C1FlexGrid5.Rows.Add()
                        C1FlexGrid5(intDeductionIndexAsPayInfo, 0) = C1FlexGrid2(intRowIndex, 0)
                        C1FlexGrid5(intDeductionIndexAsPayInfo, 3) = C1FlexGrid2(intRowIndex, 3)

                        intDeductionIndexAsPayInfo += 1

                        intRowCountUnderUse = C1FlexGrid5.Rows.Count
                        ' The right-side copy is placed the same way, using the count refreshed
                        ' after the left-side write. The next right-side slot is then found by
                        ' rescanning, not by adding one.
                        blnINsertMiscWise = intDeductionIndexAsMisc >= intRowCountUnderUse And intDeductionIndexAsMisc >= intDeductionIndexAsPayInfo
                        If blnINsertMiscWise Then C1FlexGrid5.Rows.Add()
                        C1FlexGrid5(intDeductionIndexAsMisc, 5) = C1FlexGrid2(intRowIndex, 0)
                        C1FlexGrid5(intDeductionIndexAsMisc, 6) = C1FlexGrid2(intRowIndex, 3)
                        intDeductionIndexAsMisc = Me.GetIndexForDescription(False)

                    Case 2

                        blnINsertPayInfoWise = intDeductionIndexAsPayInfo >= intRowCountUnderUse And intDeductionIndexAsPayInfo >= intDeductionIndexAsMisc
                        If blnINsertPayInfoWise Then C1FlexGrid5.Rows.Add()
                        C1FlexGrid5(intDeductionIndexAsPayInfo, 0) = C1FlexGrid2(intRowIndex, 0)
                        ' Flag 2 stores the amount negated, so 25 becomes -25 and lowers a column
                        ' 3 total.
                        C1FlexGrid5(intDeductionIndexAsPayInfo, 3) = -1 * C1FlexGrid2(intRowIndex, 3)
                        intDeductionIndexAsPayInfo += 1

                End Select

                intRowCountUnderUse = C1FlexGrid5.Rows.Count

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the first row, starting at the first non-fixed row, whose column 0 (flag True) or
    ''' column 5 (flag False) is Nothing. When every row is filled it returns Rows.Count, the index
    ''' the next Rows.Add creates. Only Nothing counts as free, not an empty string.
    ''' </summary>
    Private Function GetIndexForDescription(Optional blnPayInfoFlag As Boolean = True) As Integer

        Dim intIndex As Integer = C1FlexGrid5.Rows.Count

        For intTraverseDetails As Integer = C1FlexGrid5.Rows.Fixed To C1FlexGrid5.Rows.Count - 1

            If blnPayInfoFlag Then
                If C1FlexGrid5(intTraverseDetails, 0) Is Nothing Then
                    intIndex = intTraverseDetails
                    Exit For
                End If

            Else
                If C1FlexGrid5(intTraverseDetails, 5) Is Nothing Then
                    intIndex = intTraverseDetails
                    Exit For
                End If

            End If

        Next

        GetIndexForDescription = intIndex

    End Function

    ''' <summary>
    ''' With the flag True, adds up column 3 over all non-fixed rows. With False, adds up column 6
    ''' over rows where it is set, skipping rows whose column 5 converts to 5 through Val. For
    ''' example, rows (5, 10) and (7, 20) give 20.
    ''' </summary>
    Private Function GetTotalDeductionAmount(Optional blnFlag As Boolean = True) As Single

        Dim sngRetValue As Single = 0.0R

        For intRowIndex As Integer = C1FlexGrid5.Rows.Fixed To C1FlexGrid5.Rows.Count - 1
            If blnFlag Then
                sngRetValue += C1FlexGrid5(intRowIndex, 3)
            Else
                If Not IsNothing(C1FlexGrid5(intRowIndex, 6)) Then

                    If Val(C1FlexGrid5(intRowIndex, 5)) = 5.0R Then

                    Else
                        sngRetValue += C1FlexGrid5(intRowIndex, 6)
                    End If
                End If


            End If
        Next
        Return sngRetValue

    End Function

    ''' <summary>
    ''' Places each misc item whose column 1 is positive on the right side, taking its column 3
    ''' value as the amount. Items whose displayed description contains Co Match, Co Medicare or
    ''' Medicare get Employer and Cont. in columns 7 and 8.
    ''' </summary>
    Private Sub AddMiscInformationOnScreenTable()

        '----- Table Order ----->>>>
        '0. Description
        '1. Amount
        '2. Comments
        '3. Amount (for DEM. MED.)
        'Planned  column #   - 4.  Amount (for EMPR. MED.)
        '----- Table Order <<<<<-----

        Dim intIndex As Integer = 1
        Dim intDeductionIndex As Integer = Me.GetIndexForDescription(False)

        Dim blnINsert As Boolean = False

        For intRowIndex As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1

            If C1FlexGrid3(intRowIndex, 1) > 0 Then

                ' Fills the free right-side row in place when one exists, otherwise appends a row.
                blnINsert = IIf(intDeductionIndex < C1FlexGrid5.Rows.Count, True, False)
                If blnINsert Then

                    C1FlexGrid5(intDeductionIndex, 5) = C1FlexGrid3(intRowIndex, 0)
                    C1FlexGrid5(intDeductionIndex, 6) = C1FlexGrid3(intRowIndex, 3)
                    ' All three checks set the same two cells, so their order does not change the
                    ' result. A description holding Co Medicare also matches Medicare.
                    If (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Co Match")) Then
                        C1FlexGrid5(intDeductionIndex, 7) = "Employer"
                        C1FlexGrid5(intDeductionIndex, 8) = "Cont."

                    ElseIf (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Co Medicare")) Then
                        C1FlexGrid5(intDeductionIndex, 7) = "Employer"
                        C1FlexGrid5(intDeductionIndex, 8) = "Cont."

                    ElseIf (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Medicare")) Then
                        C1FlexGrid5(intDeductionIndex, 7) = "Employer"
                        C1FlexGrid5(intDeductionIndex, 8) = "Cont."
                    End If
                Else
                    C1FlexGrid5.Rows.Add()
                    intIndex = C1FlexGrid5.Rows.Count - 1
                    C1FlexGrid5(intIndex, 5) = C1FlexGrid3(intRowIndex, 0)
                    C1FlexGrid5(intIndex, 6) = C1FlexGrid3(intRowIndex, 3)

                    If (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Co Match")) Then
                        C1FlexGrid5(intIndex, 7) = "Employer"
                        C1FlexGrid5(intIndex, 8) = "Cont."

                    ElseIf (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Co Medicare")) Then
                        C1FlexGrid5(intIndex, 7) = "Employer"
                        C1FlexGrid5(intIndex, 8) = "Cont."

                    ElseIf (C1FlexGrid3.GetDataDisplay(intRowIndex, 0).Contains("Medicare")) Then
                        ' On this branch intDeductionIndex equaled Rows.Count before the append,
                        ' since GetIndexForDescription never returns more. It therefore names the
                        ' same new row as intIndex.
                        C1FlexGrid5(intDeductionIndex, 7) = "Employer"
                        C1FlexGrid5(intDeductionIndex, 8) = "Cont."
                    End If
                End If
                ' Rescans for the next row with column 5 empty, not adding one to the index.
                intDeductionIndex = Me.GetIndexForDescription(False)
            End If

        Next

    End Sub

#End Region

End Class
