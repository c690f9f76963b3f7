
' Saves one quick-entry amount as a new Main_1099 row for a vendor, form type and box in the
' globally selected year. The amount is first turned into two-decimal text, and the box number is
' upper-cased. A record is then built with fixed defaults, and a nested Select on form type and
' box picks which Field column receives that text and whether it also feeds TotalAmount or
' FederalAmount. The record is inserted through a context built from g_strConnectionString, and
' errors are reported with g_MSGText as the caption. The formatting step must come before the
' mapping, because every Field assignment copies the formatted string rather than the Decimal.
Partial Module Module_1099

    ''' <summary>
    ''' Each call inserts a new row for this vendor, form and box in the current year and never
    ''' checks for an existing one. An unknown form type or box is still saved, with no Field set
    ''' and both amounts left at 0.
    ''' </summary>
    Friend Sub AddQuickEntry1099(ByVal VendorID As Long, ByVal str1099Form As String, ByVal strBoxNumber As String, ByVal dblBoxValue As Decimal)

        ' Holds the one formatted text that whichever Field the form and box select will receive;
        ' when no box Case matches, it is computed but never stored.
        Dim strConvertedValue As String

        Try
            ' Rounds to two decimals with no thousands separator, so the CDec calls below can read
            ' it back. For example, 1234.567 becomes "1234.57".
            strConvertedValue = Format(dblBoxValue, "0.00")
            ' Box numbers are matched in upper case, so "2a" finds "2A". The form type is not
            ' converted, so str1099Form must already match the Case labels exactly.
            strBoxNumber = UCase(strBoxNumber)

            ' A new context per call means this insert does not depend on objects tracked
            ' elsewhere.
            Dim Db As New MyDatabaseContext(g_strConnectionString)

            ' NewRecord is a plain entity object until InsertOnSubmit attaches it to Db, so
            ' setting its properties below changes no database state by itself.
            Dim NewRecord As New Main_1099
            ' VendorID is stored as given, with no lookup here, so an ID that names no vendor is
            ' written as is unless SubmitChanges rejects it.
            NewRecord.VendorID = VendorID
            ' The year comes from the global selection, not from the caller.
            NewRecord.Year = g_strYear
            ' Type1099 keeps the caller's text unchanged, so "1099-misc" in lower case would be
            ' saved under that text yet match none of the form Cases below, giving a row with no
            ' Field set.
            NewRecord.Type1099 = str1099Form
            ' The stored box number is the upper-cased one, so a caller passing "9b" produces a
            ' row whose BoxNumber is "9B".
            NewRecord.BoxNumber = strBoxNumber
            ' Payroll, Void and Corrected are fixed at False for every quick entry; this routine
            ' has no parameter that lets a caller set them.
            NewRecord.Payroll = False
            ' TotalAmount and FederalAmount stay 0 unless the form and box below set them.
            NewRecord.TotalAmount = 0
            NewRecord.FederalAmount = 0
            ' This keeps the caller's unrounded value, while the Field text and TotalAmount hold
            ' the two-decimal form. For example, 1234.567 is stored here, and 1234.57 goes into
            ' the Field and TotalAmount.
            NewRecord.VendorBoxAmount = dblBoxValue
            NewRecord.Void = False
            ' CreateDate comes from the local clock through Now, not from g_strYear, so a row
            ' entered for an earlier year still carries the current date and time.
            NewRecord.CreateDate = Now
            NewRecord.Corrected = False

            ' Exactly one form Case and at most one box Case can match, so each call writes at
            ' most one Field and sets each amount at most once. Form types such as 1098, 1099-K or
            ' 1099-S in list1099_2020 have no Case here and are saved with no Field set.
            With NewRecord
                ' Field numbers follow each form's own layout, not the box number. For example,
                ' DIV box 5 goes to Field10 and G box 16 to Field12, as each form's entry screen stores them.
                ' Each box writes one Field, and only some boxes also set TotalAmount or FederalAmount.
                Select Case str1099Form
                    ' The box Cases here are exactly the entries of listBox1099_MISC, and each one
                    ' sets TotalAmount. The Field is the box number plus one, except box 14, which
                    ' goes to Field14. For example, box 1 with 1234.567 gives Field2 "1234.57" and
                    ' TotalAmount 1234.57.
                    Case "1099-MISC"
                        Select Case strBoxNumber
                            Case "1"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field3 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "3"
                                .Field4 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "5"
                                .Field6 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "6"
                                .Field7 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "8"
                                .Field9 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "9"
                                .Field10 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "10"
                                .Field11 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "14"
                                .Field14 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                        End Select
                    ' Box 2 goes to Field4 and box 3 to Field3, so Field order does not follow box
                    ' order here. listBox1099_NEC offers box 4, which has no Case and so saves no
                    ' Field, while listBox1099_NEC_25's boxes 1, 2 and 3 are all handled.
                    Case "1099-NEC"
                        Select Case strBoxNumber
                            Case "1"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field4 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "3"
                                .Field3 = strConvertedValue
                                .FederalAmount = CDec(strConvertedValue)
                        End Select
                    ' These Cases match listBox1099_INT_15. The Field is the box number plus two
                    ' up to box 11, and box 13 goes to Field14. Boxes 2, 5, 6 and 9 store only the
                    ' Field, box 4 sets FederalAmount, and the rest set TotalAmount.
                    Case "1099-INT"
                        Select Case strBoxNumber
                            Case "1"
                                .Field3 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field4 = strConvertedValue
                            Case "3"
                                .Field5 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "4"
                                .Field6 = strConvertedValue
                                .FederalAmount = CDec(strConvertedValue)
                            Case "5"
                                .Field7 = strConvertedValue
                            Case "6"
                                .Field8 = strConvertedValue
                            Case "8"
                                .Field10 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "9"
                                .Field11 = strConvertedValue
                            Case "10"
                                .Field12 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "11"
                                .Field13 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "13"
                                .Field14 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                        End Select
                    ' These Cases match listBox1099_DIV. Boxes 1A through 6 fill Field2 through
                    ' Field11 in order, then box 7 skips to Field13, and 9, 10 and 12 take Field14
                    ' to Field16. Only box 4 sets FederalAmount.
                    Case "1099-DIV"
                        Select Case strBoxNumber
                            Case "1A"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "1B"
                                .Field3 = strConvertedValue
                            Case "2A"
                                .Field4 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2B"
                                .Field5 = strConvertedValue
                            Case "2E"
                                .Field6 = strConvertedValue
                            Case "2F"
                                .Field7 = strConvertedValue
                            Case "3"
                                .Field8 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "4"
                                .Field9 = strConvertedValue
                                .FederalAmount = CDec(strConvertedValue)
                            Case "5"
                                .Field10 = strConvertedValue
                            Case "6"
                                .Field11 = strConvertedValue
                            Case "7"
                                .Field13 = strConvertedValue
                            Case "9"
                                .Field14 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "10"
                                .Field15 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "12"
                                .Field16 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                        End Select

                    ' These Cases match listBox1099_B. Unlike the other forms, box "1" here sets
                    ' FederalAmount rather than TotalAmount, while both 1D and 6 set TotalAmount,
                    ' so the last of those on a call is the only one that applies.
                    Case "1099-B"
                        Select Case strBoxNumber
                            Case "1D"
                                .Field6 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "1E"
                                .Field9 = strConvertedValue
                            Case "1G"
                                .Field11 = strConvertedValue
                            Case "1"
                                .Field12 = strConvertedValue
                                .FederalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field13 = strConvertedValue
                            Case "3"
                                .Field14 = strConvertedValue
                            Case "4"
                                .Field15 = strConvertedValue
                            Case "5"
                                .Field16 = strConvertedValue
                            Case "6"
                                .Field17 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                        End Select
                    ' OTH, G, DS and LTC are not in list1099_2020, so these branches run only when
                    ' a caller passes one of those exact texts as the form type.
                    Case "OTH"
                        Select Case strBoxNumber
                            Case "1"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field3 = strConvertedValue
                            Case "5"
                                .Field9 = strConvertedValue
                        End Select
                    ' On form G, boxes 1 and 2 go to the box number plus one, boxes 4 through 11
                    ' go to the Field with the same number, and boxes 12 to 15 go to Field13
                    ' through Field16. Box 16 goes back to Field12, and box 3 has no Case.
                    Case "G"
                        Select Case UCase(strBoxNumber)
                            Case "1"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2"
                                .Field3 = strConvertedValue
                            Case "4"
                                .Field4 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "5"
                                .Field5 = strConvertedValue
                            Case "6"
                                .Field6 = strConvertedValue
                            Case "7"
                                .Field7 = strConvertedValue
                            Case "8"
                                .Field8 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "9"
                                .Field9 = strConvertedValue
                                ' On form G, box 9 sets the withholding amount, and several other
                                ' boxes set TotalAmount.
                                .FederalAmount = CDec(strConvertedValue)
                            Case "10"
                                .Field10 = strConvertedValue
                            Case "11"
                                .Field11 = strConvertedValue
                            Case "12"
                                .Field13 = strConvertedValue
                            Case "13"
                                .Field14 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "14"
                                .Field15 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "15"
                                .Field16 = strConvertedValue
                            Case "16"
                                .Field12 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                        End Select

                    ' On form DS, lettered boxes map in sequence. 2A through 2I fill Field2 to
                    ' Field10, 3 and 4 take Field11 and Field12, 5A through 5H take Field13 to
                    ' Field20, then 6 takes Field21 and 8 takes Field22.
                    Case "DS"
                        Select Case strBoxNumber
                            Case "2A"
                                .Field2 = strConvertedValue
                            Case "2B"
                                .Field3 = strConvertedValue
                            Case "2C"
                                .Field4 = strConvertedValue
                            Case "2D"
                                .Field5 = strConvertedValue
                            Case "2E"
                                .Field6 = strConvertedValue
                            Case "2F"
                                .Field7 = strConvertedValue
                            Case "2G"
                                .Field8 = strConvertedValue
                            Case "2I"
                                .Field10 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2H"
                                .Field9 = strConvertedValue
                                ' On form DS, box 2H feeds FederalAmount, and boxes 2I and 9A feed
                                ' TotalAmount.
                                .FederalAmount = CDec(strConvertedValue)
                            Case "3"
                                .Field11 = strConvertedValue
                            Case "4"
                                .Field12 = strConvertedValue
                            Case "5A"
                                .Field13 = strConvertedValue
                            Case "5B"
                                .Field14 = strConvertedValue
                            Case "5C"
                                .Field15 = strConvertedValue
                            Case "5D"
                                .Field16 = strConvertedValue
                            Case "5E"
                                .Field17 = strConvertedValue
                            Case "5F"
                                .Field18 = strConvertedValue
                            Case "5G"
                                .Field19 = strConvertedValue
                            Case "5H"
                                .Field20 = strConvertedValue
                            Case "8"
                                .Field22 = strConvertedValue
                            Case "6"
                                .Field21 = strConvertedValue
                            Case "9A"
                                .Field14 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "9B"
                                .Field14 = strConvertedValue
                        End Select

                    ' On form LTC, box 1 uses Field1 itself rather than Field2. Boxes 2 and 3
                    ' match their Field numbers, and 4, 5 and 7 shift up by one to Field5, Field6
                    ' and Field8.
                    Case "LTC"
                        Select Case strBoxNumber
                            Case "1"
                                .Field1 = strConvertedValue
                            Case "2"
                                .Field2 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "3"
                                .Field3 = strConvertedValue
                            Case "4"
                                .Field5 = strConvertedValue
                            Case "5"
                                .Field6 = strConvertedValue
                                ' On form LTC, box 5 sets the withholding amount.
                                .FederalAmount = CDec(strConvertedValue)
                            Case "7"
                                .Field8 = strConvertedValue
                        End Select
                    ' These Cases match listBox1099_R. Only box 1 sets TotalAmount and only box 4
                    ' sets FederalAmount. The Field numbers jump, for example box 3 to Field5 and
                    ' box 8 to Field11.
                    Case "1099-R"
                        Select Case strBoxNumber
                            Case "1"
                                .Field1 = strConvertedValue
                                .TotalAmount = CDec(strConvertedValue)
                            Case "2A"
                                .Field2 = strConvertedValue
                            Case "3"
                                .Field5 = strConvertedValue
                            Case "4"
                                .Field6 = strConvertedValue
                                .FederalAmount = CDec(strConvertedValue)
                            Case "5"
                                .Field7 = strConvertedValue
                            Case "6"
                                .Field8 = strConvertedValue
                            Case "8"
                                .Field11 = strConvertedValue
                            Case "9B"
                                .Field14 = strConvertedValue
                            ' Box 10 lands in Field27, far from the other 1099-R columns, so any
                            ' change to the R layout must keep this distant column in step with
                            ' the form's entry screen.
                            Case "10"
                                .Field27 = strConvertedValue
                        End Select
                End Select
            End With

            ' The row is only queued here. Nothing reaches the database until SubmitChanges
            ' succeeds, so an exception anywhere earlier leaves no record.
            Db.Main_1099.InsertOnSubmit(NewRecord)
            Db.SubmitChanges()
        Catch ex As Exception
            ' Any failure, from formatting, mapping or saving, is only shown to the user. The
            ' exception is not rethrown, so the caller cannot tell whether the row was saved.
            MsgBox("Add Quick Entry Record 1099 Error." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Module
