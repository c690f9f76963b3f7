' Draws 1099-MISC forms into a C1 PDF document, two forms to a page, one for each visible and
' checked row of the flex grid. The copy setting g_My1099Copy chooses between two layouts. The
' three named copies draw a full-page background image. Any other value draws no background and
' uses slightly different plain-paper offsets. For each selected row the method loads the
' Main_1099 record and its vendor, then draws payer data from ht_company, the record's amounts and
' the vendor's details at fixed offsets from (x, y), shifted down by yDistance for the second form
' on a page.
Partial Module Module_PrintForms

    ''' <summary>
    ''' x and y give the top-left origin of the first form on every page. ht_company supplies payer
    ''' values under keys 0 through 8. Grid column 1 holds the Main_1099 Id and column 2 the print
    ''' checkbox, and rows are read from Rows.Fixed onward.
    ''' </summary>
    Friend Sub PrintForm_1099_MISC_26(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, _
                                        ByVal y As Integer, _
                                        ByVal ht_company As Hashtable, _
                                        ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim strTemp As String = ""
        ' One font is used for every string the method draws.
        Dim f12 As Font = New System.Drawing.Font("OCR", 11)
        Dim rect As RectangleF
        Dim imageBackground As Image = Nothing
        ' This is the number of forms per page: once intCounter reaches 2, the next record starts
        ' a new page.
        Dim MylimitLine As Integer = 2
        ' Vertical gap between the two form slots on a page. For example, with y = 0, Field1 of
        ' the second form on a background copy lands at 17 + 396 * 1 = 413.
        Dim yDistance As Integer = 396
        ' Despite the name, this shift is added to y, and only in the plain-paper branch.
        Dim xFirstDistance As Integer = -5
        ' Gates the two empty-string draws near the end of each form.
        Dim bFirstText As Boolean = False
        ' When set, Field1 is drawn. This happens for VENDOR COPY B and for the plain-paper
        ' layout.
        Dim fPrintRef As Boolean = False
        ' Selects the plain-paper offsets and stops the background from being redrawn on new
        ' pages.
        Dim fPrintPaperA As Boolean = False

        If g_My1099Copy = "COPY D FOR YOUR RECORDS" Then
            If g_strYear = 2026 Then
                imageBackground = Image.FromFile(g_strReportingImagePath & "/Copy B_Federal Copy_COPY D.bmp")
            End If
            ' The background covers the whole page and is drawn before any text, so every string
            ' lands on top of it.
            C1PdfDocument1.DrawImage(imageBackground, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "VENDOR COPY B" Then
            If g_strYear = 2026 Then
                imageBackground = Image.FromFile(g_strReportingImagePath & "/Copy B_Federal Copy_COPY B.bmp")
            End If
            C1PdfDocument1.DrawImage(imageBackground, C1PdfDocument1.PageRectangle)
            fPrintRef = True

        ElseIf g_My1099Copy = "COPY C, FOR PAYER" Then
            If g_strYear = 2026 Then
                imageBackground = Image.FromFile(g_strReportingImagePath & "/Copy B_Federal Copy_COPY C.bmp")
            End If
            C1PdfDocument1.DrawImage(imageBackground, C1PdfDocument1.PageRectangle)
        Else
            ' In the plain-paper layout the origin moves up 5 and the slot gap grows to 398. For
            ' example, y = 0 puts the second slot's base at -5 + 398 = 393.
            y = y + xFirstDistance
            yDistance = 398
            bFirstText = True
            fPrintRef = True
            fPrintPaperA = True
        End If
        rect = C1PdfDocument1.PageRectangle
        Dim printPDFFormat As StringFormat = New StringFormat()
        ' Used to decrypt each vendor's FederalID before it is drawn.
        Dim securityManager As New WELSANOR.MainSecurityManager()
        Dim obj As Object
        Dim obj2 As Main_Vendors
        Dim street As String
        Dim room As String
        ' Slot index of the current form on the page, either 0 or 1.
        Dim intCounter As Integer = 0

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {f12, imageBackground})
        Try
            Dim lngId1099 As Long
            ' Every string is centred vertically in a 25-unit-high band and left-aligned, so each
            ' rect.Y below is the top of that band.
            printPDFFormat.LineAlignment = StringAlignment.Center
            printPDFFormat.Alignment = StringAlignment.Near
            ' One context serves every grid row and is disposed when the loop finishes.
            Using dbContext As New MyDatabaseContext(g_strConnectionString)
            rect = New RectangleF(x, y, 1000, 25)
            lngId1099 = 0
            '*****************Company information**************
            For nRowIndex As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden rows (for example, filtered out) and rows whose column-2 checkbox is
                ' unchecked are skipped.
                If C1FlexGrid1.Rows(nRowIndex).Visible = False OrElse CBool(C1FlexGrid1.Item(nRowIndex, 2)) = False Then Continue For

                lngId1099 = C1FlexGrid1.Item(nRowIndex, 1)
                ' First throws when no record has this Id. The Catch below then ends the whole
                ' run.
                obj = dbContext.Main_1099.Where(Function(f) f.Id.Equals(lngId1099)).First()
                If Not obj Is Nothing Then
                    Dim id As String = obj.VendorID.ToString()
                    ' street and room are cleared for each record before the address calls use them.
                    street = String.Empty
                    room = String.Empty
                    ' The vendor is looked up by the 1099 record's VendorID, converted to a
                    ' string.
                    obj2 = dbContext.Main_Vendors.Where(Function(v) v.Id.Equals(id)).FirstOrDefault()
                    ' When no vendor matches, nothing is drawn for this record, but the slot still
                    ' counts toward the page, because intCounter advances below.
                    If Not obj2 Is Nothing Then

                        ' The page break happens just before the third form is drawn. The counter
                        ' resets to slot 0 and the background is redrawn unless the plain-paper
                        ' layout is active. The first page's background was already drawn above.
                        If intCounter = MylimitLine Then
                            intCounter = 0
                            C1PdfDocument1.NewPage()
                            rect = New RectangleF(x, y, 1000, 25)
                            If fPrintPaperA = False Then
                                C1PdfDocument1.DrawImage(imageBackground, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        If fPrintPaperA Then
                            ' Every Y below follows the pattern y + row offset + yDistance *
                            ' intCounter. The plain-paper layout shifts some rows by a few units.
                            rect.Y = y + 21 + yDistance * intCounter
                        Else
                            rect.Y = y + 17 + yDistance * intCounter
                        End If
                        rect.X = x + 173
                        strTemp = obj.Field1
                        ' Field1 is drawn only for copies that set fPrintRef. Field22 is always
                        ' drawn beside it.
                        If fPrintRef Then C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 230
                        strTemp = obj.Field22
                        C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 45
                        rect.Y = y + 40 + yDistance * intCounter
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(1)), f12, Brushes.Black, rect, printPDFFormat)
                        rect.Y = y + 50 + yDistance * intCounter
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(2)), f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 305
                        ' An amount is drawn only when it is above zero, so zero, negative and
                        ' non-numeric values (ToDecimal gives 0) leave the box blank. "0,000.00" turns
                        ' 1234.5 into "1,234.50".
                        If ToDecimal(obj.Field2) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field2), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If
                        ' Splits payer values 3 and 4 into street and room through the ByRef
                        ' arguments.
                        RetrieveRoomFromAddressLine(street, room, CStr(ht_company.Item(3)), CStr(ht_company.Item(4)))
                        rect.X = x + 45
                        rect.Y = y + 75 + yDistance * intCounter
                        C1PdfDocument1.DrawString(street, f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 195
                        C1PdfDocument1.DrawString(room, f12, Brushes.Black, rect, printPDFFormat)

                        If fPrintPaperA Then
                            rect.Y = y + 88 + yDistance * intCounter
                            rect.X = x + 305
                        Else
                            rect.Y = y + 85 + yDistance * intCounter
                            rect.X = x + 305
                        End If
                        If ToDecimal(obj.Field3) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field3), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If
                        rect.X = x + 405
                        ' The year is printed beside the Field3 amount on the same row.
                        C1PdfDocument1.DrawString(CStr(g_strYear), f12, Brushes.Black, rect, printPDFFormat)


                        rect.X = x + 45
                        rect.Y = y + 100 + yDistance * intCounter
                        ' Payer values 5 and 8 share one row, and 6 and 7 the next. Value 7 passes
                        ' through RetrieveZipCode.
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(5)), f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 195
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(8)), f12, Brushes.Black, rect, printPDFFormat)


                        rect.X = x + 45
                        rect.Y = y + 125 + yDistance * intCounter
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(6)), f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(CStr(ht_company.Item(7))), f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 305
                        If ToDecimal(obj.Field4) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field4), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If
                        rect.X = x + 405
                        If ToDecimal(obj.Field5) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field5), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If
                        '*****************1099 Vendor information**************
                        rect.X = x + 45
                        rect.Y = y + 148 + yDistance * intCounter
                        ' Payer value 0 goes at x + 45, and the decrypted vendor FederalID at x +
                        ' 170. g_MSGText is passed as the second argument of StringDecrypt.
                        C1PdfDocument1.DrawString(CStr(ht_company.Item(0)), f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 45 + 125
                        C1PdfDocument1.DrawString(securityManager.StringDecrypt(obj2.FederalID, g_MSGText), f12, Brushes.Black, rect, printPDFFormat)
                        rect.Y = y + 155 + yDistance * intCounter
                        rect.X = x + 305
                        If ToDecimal(obj.Field6) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field6), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.X = x + 405
                        If ToDecimal(obj.Field7) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field7), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If


                        rect.X = x + 45
                        rect.Y = y + 177 + yDistance * intCounter
                        C1PdfDocument1.DrawString(obj2.VendorName, f12, Brushes.Black, rect, printPDFFormat)
                        If fPrintPaperA Then
                            rect.Y = y + 194 + yDistance * intCounter
                            rect.X = x + 369
                        Else
                            rect.Y = y + 190 + yDistance * intCounter
                            rect.X = x + 367
                        End If
                        ' Field8 is drawn as raw text, without the amount check, at a position
                        ' that differs slightly between the layouts.
                        strTemp = obj.Field8
                        C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        '********************
                        rect.Y = y + 190 + yDistance * intCounter
                        rect.X = x + 405
                        If ToDecimal(obj.Field9) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field9), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        ' The vendor address overwrites the street and room values left over from
                        ' the payer address.
                        RetrieveRoomFromAddressLine(street, room, obj2.Main_AddressInfo.Address1, obj2.Main_AddressInfo.Address2)
                        rect.Y = y + 213 + yDistance * intCounter
                        rect.X = x + 45
                        C1PdfDocument1.DrawString(street, f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 228
                        C1PdfDocument1.DrawString(room, f12, Brushes.Black, rect, printPDFFormat)

                        rect.Y = y + 220 + yDistance * intCounter
                        rect.X = x + 305
                        If ToDecimal(obj.Field10) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field10), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.X = x + 405
                        If ToDecimal(obj.Field11) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field11), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.Y = y + 243 + yDistance * intCounter
                        rect.X = x + 45
                        C1PdfDocument1.DrawString(obj2.Main_AddressInfo.City, f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 305
                        If ToDecimal(obj.Field12) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field12), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.X = x + 405
                        If ToDecimal(obj.Field13) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field13), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.Y = y + 267 + yDistance * intCounter
                        rect.X = x + 45
                        C1PdfDocument1.DrawString(obj2.Main_AddressInfo.State, f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 195
                        ' The vendor zip is passed through the same RetrieveZipCode helper as the
                        ' payer zip.
                        C1PdfDocument1.DrawString(RetrieveZipCode(obj2.Main_AddressInfo.Zip), f12, Brushes.Black, rect, printPDFFormat)

                        rect.X = x + 305
                        If ToDecimal(obj.Field23) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field23), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If
                        rect.X = x + 390
                        ' Field14 and Field15 are converted with CStr and drawn unconditionally,
                        ' with no amount check.
                        C1PdfDocument1.DrawString(CStr(obj.Field14), f12, Brushes.Black, rect, printPDFFormat)
                        rect.X = x + 440
                        C1PdfDocument1.DrawString(CStr(obj.Field15), f12, Brushes.Black, rect, printPDFFormat)
                        rect.Y = y + 301 + yDistance * intCounter
                        rect.X = x + 305
                        If ToDecimal(obj.Field24) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field24), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        rect.X = x + 405
                        If ToDecimal(obj.Field25) > 0 Then
                            strTemp = Format(ToDecimal(obj.Field25), "0,000.00")
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                        End If

                        ' From here the two layouts use different row sets. Plain paper uses rows
                        ' 333 and 348 for Field16 to Field21, while the background layout uses
                        ' rows 326 and 340, with Field17 drawn as an amount in the first row.
                        If fPrintPaperA Then
                            rect.Y = y + 333 + yDistance * intCounter
                            rect.X = x + 305
                            If ToDecimal(obj.Field16) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field16), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If

                            rect.X = x + 405
                            C1PdfDocument1.DrawString(CStr(obj.Field17), f12, Brushes.Black, rect, printPDFFormat)

                            ' x + 505 is the rightmost amount column, used only in these last two
                            ' rows.
                            rect.X = x + 45 + 460
                            If ToDecimal(obj.Field18) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field18), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If


                            rect.Y = y + 348 + yDistance * intCounter
                            rect.X = x + 305
                            If ToDecimal(obj.Field19) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field19), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If

                            rect.X = x + 405
                            C1PdfDocument1.DrawString(CStr(obj.Field20), f12, Brushes.Black, rect, printPDFFormat)

                            rect.X = x + 45 + 460
                            If ToDecimal(obj.Field21) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field21), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If
                        Else
                            rect.Y = y + 326 + yDistance * intCounter
                            rect.X = x + 305
                            If ToDecimal(obj.Field17) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field17), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If

                            rect.X = x + 405
                            C1PdfDocument1.DrawString(CStr(obj.Field20), f12, Brushes.Black, rect, printPDFFormat)

                            rect.X = x + 45 + 460
                            If ToDecimal(obj.Field21) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field21), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If

                            rect.Y = y + 340 + yDistance * intCounter
                            rect.X = x + 305
                            If ToDecimal(obj.Field19) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field19), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If

                            rect.X = x + 405
                            C1PdfDocument1.DrawString(CStr(obj.Field20), f12, Brushes.Black, rect, printPDFFormat)

                            rect.X = x + 45 + 460
                            If ToDecimal(obj.Field21) > 0 Then
                                strTemp = Format(ToDecimal(obj.Field21), "0,000.00")
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If
                        End If

                        If fPrintPaperA Then
                            rect.Y = y + 308 + yDistance * intCounter
                            rect.X = x + 255
                            strTemp = ""
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)

                            rect.X = x + 45
                            rect.Y = y + 333 + yDistance * intCounter
                            ' VendorID is drawn at the left of row 333 in both layouts.
                            C1PdfDocument1.DrawString(obj2.VendorID, f12, Brushes.Black, rect, printPDFFormat)
                            rect.X = x + 255
                            '12-2011 spec chg
                            strTemp = ""
                            If bFirstText Then
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If
                        Else
                            rect.Y = y + 302 + yDistance * intCounter
                            rect.X = x + 250
                            strTemp = ""
                            C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)

                            rect.X = x + 45
                            rect.Y = y + 333 + yDistance * intCounter
                            C1PdfDocument1.DrawString(obj2.VendorID, f12, Brushes.Black, rect, printPDFFormat)
                            rect.X = x + 45 + 205
                            strTemp = ""
                            If bFirstText Then
                                C1PdfDocument1.DrawString(strTemp, f12, Brushes.Black, rect, printPDFFormat)
                            End If
                        End If
                    End If

                    ' The slot advances once for each record loaded, whether or not its vendor was
                    ' found.
                    intCounter = intCounter + 1
                End If
            Next
            End Using
        Catch ex As Exception
            ' The message names the method. Pages already drawn stay in the document, and the
            ' remaining rows are not printed.
            MsgBox("PrintForm_1099_MISC_26 : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Module
