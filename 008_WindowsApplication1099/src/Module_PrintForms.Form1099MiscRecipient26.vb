' Fills a C1 PDF document with 1099-MISC recipient forms, one page for each ticked grid row. For
' each row it loads the Main_1099 record and its Main_Vendors record through one database context.
' It then draws amounts, payer details from the company hashtable and recipient details at fixed
' offsets from (x, y). Each page has two placements: the first set of fields is positioned with
' nCount, which is 0 whenever drawing happens, and the rest add nStep once, putting them 396 units
' lower. For 2025 the form background is drawn on each page before any text.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.C1Preview
Partial Module Module_PrintForms


    ''' <summary>
    ''' Draws on the document's current page and adds pages as rows need them. x and y shift every
    ''' field. Grid column 1 gives the Main_1099 Id and column 2 the tick. ht_company is read by the
    ''' integer keys 0 through 8 and 12.
    ''' </summary>
    Friend Sub PrintForm_1099_MISC_B_2_26(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As System.Collections.Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim strMemo As String = ""
        ' The font family comes from the eHJNYN113 lookup; the size is 11 points even though the
        ' variable is named RFont12.
        Dim RFont12 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(27882), 11)
        Dim nCount As Integer = 0
        ' With one row per page, nCount reaches 1 after the first counted row. Every later row
        ' therefore opens a new page and resets nCount to 0 before its fields are drawn.
        Dim nRowsPerPage As Integer = 1
        ' This is the vertical distance to the lower placement, which adds it once. For example,
        ' the tax year line lands at y + 85 + 396 = y + 481.
        Dim nStep As Integer = 396
        Dim bAddX As Boolean = False
        Dim bAddY As Boolean = False

        Dim myImage As Image = Nothing

        ' g_strYear is compared as a number. Only 2025 loads a background, so for any other year
        ' myImage stays Nothing and the fields are drawn on a blank page.
        If Utility.g_strYear = 2025 Then
            myImage = My.Resources.f1099msc_b2_25
        End If

        ' This background covers the first page before any row is read, so the document always has
        ' one form page even when no row is ticked. A year with no image draws none.
        If myImage IsNot Nothing Then C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
        ' Before the first row this is reset to a 1000 by 25 box at (x, y), and later only its X
        ' and Y move. Every field therefore shares that width and height.
        Dim currentRectangle1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat

        ' Used only to decrypt the vendor's FederalID before it is printed.
        Dim objSecurity As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {RFont12, myImage})
        Try
            Dim nMyID As Long
            Dim SMID As String = ""

            ' Text is centred vertically inside the 25-unit box height and starts at the box's
            ' left edge, so each X offset marks where a field begins.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' One context serves every row. The Using block disposes it when the loop ends, and
            ' also when an exception leaves the loop on its way to the Catch.
            Using context As New MyDatabaseContext(Utility.g_strConnectionString)
            currentRectangle1 = New RectangleF(x, y, 1000, 25)
            nMyID = 0
            For ii As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Rows that are hidden, or whose tick cell converts to False, are skipped. An
                ' empty cell (Nothing) converts to False, so it is skipped as well.
                If (C1FlexGrid1.Rows(ii).Visible = False OrElse Not CBool(C1FlexGrid1(ii, 2))) Then Continue For
                nMyID = C1FlexGrid1(ii, 1)
                ' First throws when no Main_1099 record has this Id. The Catch then reports the
                ' error, and no further rows are printed.
                Dim item As Object = (From d In context.Main_1099 Where d.Id.Equals(nMyID)).First
                If item Is Nothing Then Continue For

                ' The vendor key is read from VendorID and matched against Main_Vendors.Id.
                Dim strVendorID As String = item.VendorID.ToString

                ' FirstOrDefault gives Nothing when no vendor matches the string key. In that case
                ' nothing is drawn for the row, but nCount is still incremented after the If.
                Dim itemVendor As Main_Vendors = (From d In context.Main_Vendors Where d.Id.Equals(strVendorID)).FirstOrDefault
                If itemVendor IsNot Nothing Then

                    ' The page break comes before drawing, not after, so the last row never leaves
                    ' an empty trailing page. The background goes on the new page first so the
                    ' text sits on top of it.
                    If nCount = nRowsPerPage Then
                        nCount = 0
                        C1PdfDocument1.NewPage()
                        currentRectangle1 = New RectangleF(x, y, 1000, 25)
                        If myImage IsNot Nothing Then C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
                    End If
                    ' Field2 is printed only for years before 2025. For the first row, or right
                    ' after a page break, Y is still the y from the reset box.
                    If (Utility.g_strYear < 2025) Then
                        currentRectangle1.X = x + 305
                        ' ToDecimal gives 0 for empty or non-numeric text, so only positive amounts are
                        ' drawn; zero and negative boxes stay blank. The format adds grouping and
                        ' two decimals: 1234.5 prints as "1,234.50", and 0.5 prints as ".50"
                        ' because every integer place is optional.
                        If (ToDecimal(item.Field2) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field2), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    End If
                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field3) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field3), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    ' Because nCount is 0 here, this row lands at y + 326. The line below it sits
                    ' 12 units lower at y + 338.
                    currentRectangle1.Y = y + 326 + (nStep) * nCount
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field4) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field4), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    C1PdfDocument1.DrawString("", RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 460
                    If (ToDecimal(item.Field5) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field5), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.Y = y + 338 + (nStep) * nCount
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field6) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field6), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    C1PdfDocument1.DrawString("", RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 460
                    If (ToDecimal(item.Field7) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field7), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    ' Field1 and later text fields are drawn as they are, without the
                    ' positive-amount check that the numeric boxes use.
                    currentRectangle1.Y = y + 305 + (nStep) * nCount
                    currentRectangle1.X = x + 45 + 205
                    strMemo = item.Field1
                    C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 333 + (nStep) * nCount
                    C1PdfDocument1.DrawString(itemVendor.VendorID, RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 205
                    strMemo = item.Field8
                    If (bAddY) Then C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)

                    ' From here the offset is fixed at nStep times 1, which places the lower copy.
                    ' For example, this line is at y + 17 + 396 = y + 413.
                    currentRectangle1.Y = y + 17 + (nStep) * 1
                    currentRectangle1.X = x + 173
                    ' IIf evaluates both branches and returns an Object, which is converted to the
                    ' String strMemo. A false flag yields empty text, so nothing shows.
                    strMemo = IIf(item.Corrected, "CORRECTED", "")
                    If (bAddX) Then C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 231
                    strMemo = IIf(item.Void, "VOID", "")
                    C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 45 + (nStep) * 1
                    ' The payer block uses keys 1 to 4, stacked 10 units apart at y + 45 through y
                    ' + 75 plus nStep. Keys 5, 6 and 7 follow at y + 85, joined by two lookup
                    ' strings.
                    C1PdfDocument1.DrawString(ht_company.Item(1), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field9) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field9), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 55 + (nStep) * 1
                    C1PdfDocument1.DrawString(ht_company.Item(2), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.Y = y + 65 + (nStep) * 1
                    C1PdfDocument1.DrawString(ht_company.Item(3), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.Y = y + 75 + (nStep) * 1
                    C1PdfDocument1.DrawString(ht_company.Item(4), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.Y = y + 85 + (nStep) * 1
                    C1PdfDocument1.DrawString(ht_company(5) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(28380) + ht_company(6) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(28388) + ht_company(7), RFont12, Brushes.Black, currentRectangle1, sf)
                    ' The tax year shares the Y of the payer city line and is printed further
                    ' right at x + 400.
                    currentRectangle1.Y = y + 85 + (nStep) * 1
                    currentRectangle1.X = x + 400
                    C1PdfDocument1.DrawString(Utility.g_strYear.ToString, RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field10) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field10), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 110 + (nStep) * 1
                    C1PdfDocument1.DrawString(ht_company.Item(8), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field11) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field11), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field12) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field12), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 158 + (nStep) * 1
                    ' Key 12 has one lookup substring removed and is trimmed. If anything is left,
                    ' the untrimmed key 12 value is printed; otherwise key 0 is printed. A key 12
                    ' value made only of that substring and spaces falls back to key 0.
                    SMID = ht_company.Item(12)
                    SMID = SMID.Replace(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(28508), "").Trim
                    If SMID.Length > 0 Then
                        C1PdfDocument1.DrawString(ht_company.Item(12), RFont12, Brushes.Black, currentRectangle1, sf)
                    Else
                        C1PdfDocument1.DrawString(ht_company.Item(0), RFont12, Brushes.Black, currentRectangle1, sf)
                    End If
                    currentRectangle1.X = x + 165
                    ' FederalID is stored encrypted and is decrypted here with g_MSGText. It is
                    ' printed on the same line as the payer identifier, starting at x + 165.
                    C1PdfDocument1.DrawString(objSecurity.StringDecrypt(itemVendor.FederalID, g_MSGText), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field13) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field13), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field14) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field14), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 193 + (nStep) * 1
                    C1PdfDocument1.DrawString(itemVendor.VendorName, RFont12, Brushes.Black, currentRectangle1, sf)
                    ' Field22 is printed as text at x + 363, two units lower than the vendor name
                    ' line (195 against 193).
                    currentRectangle1.X = x + 363
                    currentRectangle1.Y = y + 195 + (nStep) * 1
                    strMemo = item.Field22
                    C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field15) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field15), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.Y = y + 225 + (nStep) * 1
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field16) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field16), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field17) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field17), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    ' A one-line address prints Address1 on the y + 235 line. With a second line,
                    ' Address1 stays on the y + 225 line set above for Field16 and Field17, and
                    ' Address2 takes y + 235.
                    If (itemVendor.Main_AddressInfo.Address2.Length = 0) Then
                        currentRectangle1.X = x + 45
                        currentRectangle1.Y = y + 235 + (nStep) * 1
                        C1PdfDocument1.DrawString(itemVendor.Main_AddressInfo.Address1, RFont12, Brushes.Black, currentRectangle1, sf)
                    Else
                        currentRectangle1.X = x + 45
                        C1PdfDocument1.DrawString(itemVendor.Main_AddressInfo.Address1, RFont12, Brushes.Black, currentRectangle1, sf)
                        currentRectangle1.Y = y + 235 + (nStep) * 1
                        C1PdfDocument1.DrawString(itemVendor.Main_AddressInfo.Address2, RFont12, Brushes.Black, currentRectangle1, sf)
                    End If

                    currentRectangle1.Y = y + 266 + (nStep) * 1
                    ' City, State and Zip are joined with two lookup separators and printed at y +
                    ' 266 + 396 = y + 662.
                    C1PdfDocument1.DrawString(itemVendor.Main_AddressInfo.City + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(28750) + itemVendor.Main_AddressInfo.State + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(28758) + itemVendor.Main_AddressInfo.Zip, RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field18) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field18), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field19) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field19), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.Y = y + 301 + (nStep) * 1
                    ' Like Field2 in the upper placement, Field20 is printed only for years before
                    ' 2025. Field21 beside it prints for every year.
                    If (Utility.g_strYear < 2025) Then
                        currentRectangle1.X = x + 305
                        If (ToDecimal(item.Field20) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field20), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    End If
                    currentRectangle1.X = x + 405
                    If (ToDecimal(item.Field21) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field21), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    ' The lower placement repeats the upper rows at y + 326 and y + 338, now
                    ' offset by 396. It draws Field23 to Field25 in the boxes where the upper
                    ' placement drew Field4 to Field7.
                    currentRectangle1.Y = y + 326 + (nStep) * 1
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field23) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field23), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    C1PdfDocument1.DrawString("", RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 460
                    If (ToDecimal(item.Field24) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field24), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.Y = y + 338 + (nStep) * 1
                    currentRectangle1.X = x + 305
                    If (ToDecimal(item.Field25) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(item.Field25), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 405
                    C1PdfDocument1.DrawString("", RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 460
                    If (Val("") > 0) Then C1PdfDocument1.DrawString(Format(Val(""), "###,###,###.00"), RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.Y = y + 305 + (nStep) * 1
                    currentRectangle1.X = x + 45 + 205
                    strMemo = ""
                    C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)

                    currentRectangle1.X = x + 45
                    currentRectangle1.Y = y + 333 + (nStep) * 1
                    ' The vendor's VendorID is printed again in the lower placement at y + 333 +
                    ' 396 = y + 729, matching the upper account line at y + 333.
                    C1PdfDocument1.DrawString(itemVendor.VendorID, RFont12, Brushes.Black, currentRectangle1, sf)
                    currentRectangle1.X = x + 45 + 205
                    strMemo = ""
                    If (bAddY) Then C1PdfDocument1.DrawString(strMemo, RFont12, Brushes.Black, currentRectangle1, sf)

                End If

                ' Every ticked row that found a Main_1099 record is counted, whether or not a
                ' vendor matched. A row with no vendor still decides whether the next row starts a
                ' new page.
                nCount = nCount + 1
            Next
            End Using
        Catch ex As Exception
            ' The message text starts with a lookup prefix followed by the exception text. Pages
            ' drawn before the failure stay in the document, and the exception is not rethrown, so
            ' the caller carries on.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(29216) + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


End Module
