' Fills 1099-MISC forms into a PDF in the 2020 and 2021 layouts, one form per selected grid row.
' Before the loop, the copy setting and the year pick a background image and two flags, and for
' one copy the setting also shifts the whole layout. Each selected row's Id loads a Main_1099
' record and then its Main_Vendors record from the database. The record's fields, the vendor's
' name, decrypted federal ID and address, and the ht_company values are then drawn at fixed
' offsets from x and y inside a 396- or 415-point slot.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Reflection

Partial Module Module_PrintForms

    ''' <summary>
    ''' Draws one 1099-MISC per selected grid row onto C1PdfDocument1, starting on its current page,
    ''' two forms per page offset by x and y. Any error ends the run with a message box, and pages
    ''' already drawn stay in the document.
    ''' </summary>
    Friend Sub PrintForm_1099_MISC_20(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim text As String = ""
        ' The family name comes from eHJNYN113(14320), and this one 11-point font serves every
        ' string on every form.
        Dim printFont As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14320), 11)
        Dim nCount As Integer = 0
        ' nTotalNum is the number of forms per page, and nCount is checked against it before each
        ' form is placed.
        Dim nTotalNum As Integer = 2
        ' nHeight is the distance between the two slots on a page, and every Y below multiplies it
        ' by nCount.
        Dim nHeight As Integer = 396
        ' Only Case Else applies this shift, adding it to y before any form is drawn.
        Dim nHeight_i As Integer = -15
        ' isDraw gates Field1 at x + 173 on the top row, and isDraw_2 gates the text drawn at x +
        ' 253 on the 301 row. Both start off, so a copy that does not set them leaves those two
        ' strings out.
        Dim isDraw As Boolean = False
        Dim isDraw_2 As Boolean = False
        Dim img As Image = Nothing
        ' The copy and year pick the background image. It is drawn on the current page here and
        ' kept in img for later pages. Only 2020 and 2021 have images.
        Select Case Utility.g_My1099Copy
            ' This copy sets neither flag, so it prints neither Field1 at the top nor the text on
            ' the 301 row.
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14334)
                Select Case Utility.g_strYear
                    Case 2021
                        img = My.Resources.f1099msc_b_21
                    Case 2020
                        img = My.Resources.f1099msc_b_20
                End Select
                ' The image is scaled to the full PageRectangle and drawn before any text, so all
                ' text lands on top of it.
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Only this copy and Case Else turn on both flags.
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14350)
                Select Case Utility.g_strYear
                    Case 2021
                        img = My.Resources.f1099msc_c_21
                    Case 2020
                        img = My.Resources.f1099msc_c_20
                End Select
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                isDraw = True
                isDraw_2 = True
            ' This copy turns on isDraw only, so Field1 prints but the 301-row text does not.
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14366)
                Select Case Utility.g_strYear
                    Case 2021
                        img = My.Resources.f1099msc_1_21
                    Case 2020
                        img = My.Resources.f1099msc_1_20
                End Select
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                isDraw = True

            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14382)
                Select Case Utility.g_strYear
                    Case 2021
                        img = My.Resources.f1099msc_2_21
                    Case 2020
                        img = My.Resources.f1099msc_2_20
                End Select
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Any other copy draws no form image, so img stays Nothing. It shifts everything 15
            ' points up and uses a 415-point slot instead of 396.
            Case Else
                ' With y = 0, y becomes -15, so the first form's top row sits at -15 + 17 = 2 and
                ' the second at -15 + 17 + 415 = 417.
                y += nHeight_i
                nHeight = 415
                isDraw = True
                isDraw_2 = True
        End Select

        Dim t_pdfRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        ' sec is used only to decrypt each vendor's FederalID inside the loop.
        Dim sec As New WELSANOR.MainSecurityManager()

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {printFont, img})
        Try
            Dim recordId As Long

            ' Centring vertically in a 25-point band and aligning to the near side puts each
            ' string's left edge at the band's X.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' r_adj places Field1 at x + 173. Added to 45 and 35, it places the 301-row text at x
            ' + 253.
            Const r_adj As Integer = 173
            ' The context lives only for the loop. An exception leaves the Using, which disposes
            ' db before the Catch runs.
            Using db As New MyDatabaseContext(Utility.g_strConnectionString)

            ' Each band is 25 points high and the text is centred vertically, so every Y set below
            ' is the top of a band. The 1000-point width keeps single lines from wrapping.
            t_pdfRect = New RectangleF(x, y, 1000, 25)

            recordId = 0


            ' Starting at Rows.Fixed skips the grid's header rows.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Only visible rows with column 2 set are printed. Column 1 holds the Main_1099
                ' Id.
                If Not (C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1(i, 2)) Then
                    Continue For
                End If

                ' A cell value that cannot be converted to Long throws, and the Catch then ends
                ' the run.
                recordId = C1FlexGrid1(i, 1)

                ' First throws when no row matches, so Nothing never reaches the test below. The
                ' exception lands in the Catch and stops all remaining rows.
                Dim fr_whs As Object = db.Main_1099.Where(Function(o) o.Id.Equals(recordId)).First()

                If fr_whs IsNot Nothing Then

                    ' The vendor key is the record's VendorID as text, matched against
                    ' Main_Vendors.Id.
                    Dim vendorId As String = fr_whs.VendorID.ToString()

                    ' A vendor that no longer exists gives Nothing, and the row is skipped.
                    Dim ven As Main_Vendors = db.Main_Vendors.Where(Function(u) u.Id.Equals(vendorId)).FirstOrDefault()

                    ' A missing vendor still reaches nCount += 1 below, so its slot stays empty on
                    ' the page.
                    If ven IsNot Nothing Then

                        ' Two forms share a page. The third selected record starts a new page and
                        ' resets the slot to 0. The first page's image was drawn before the loop,
                        ' so each new page redraws it here, except for the copy matched by
                        ' eHJNYN113(14430).
                        If nCount = nTotalNum Then
                            ' Every field sets its own X and Y afterwards, so the reset slot value
                            ' nCount = 0 is what moves the next form back to the top.
                            nCount = 0
                            C1PdfDocument1.NewPage()
                            t_pdfRect = New RectangleF(x, y, 1000, 25)
                            ' For the copy matched by eHJNYN113(14430), later pages get text only,
                            ' with no background.
                            If Utility.g_My1099Copy <> eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14430) Then
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        ' Each field's Y is the slot's top plus a fixed offset. With y = 0 and
                        ' nHeight = 396, this row lands at 17 for the first form and at 413 for
                        ' the second.
                        t_pdfRect.Y = y + 17 + nHeight * nCount
                        ' Field1 is drawn only when isDraw is on. text keeps Field1 until the 193
                        ' row overwrites it.
                        t_pdfRect.X = x + r_adj
                        text = fr_whs.Field1
                        If isDraw = True Then
                            C1PdfDocument1.DrawString(text, printFont, Brushes.Black, t_pdfRect, sf)
                        End If

                        ' Field8 shares the top row at x + 231 and is drawn for every copy, unlike
                        ' Field1.
                        t_pdfRect.X = x + 231
                        text = fr_whs.Field8
                        C1PdfDocument1.DrawString(text, printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 45 + nHeight * nCount
                        ' ht_company is read by integer key. Key 1 starts the left-column block of
                        ' lines on rows 45 through 85, 10 points apart.
                        C1PdfDocument1.DrawString(ht_company(1), printFont, Brushes.Black, t_pdfRect, sf)

                        ' Amounts go in two columns, x + 305 and x + 405, with a third at x + 505
                        ' on the bottom rows.
                        t_pdfRect.X = x + 305
                        ' ToDecimal yields 0 for blank or non-numeric text, and negative values fail the
                        ' test, so those boxes are left empty. The same rule applies to every box
                        ' below.
                        If ToDecimal(fr_whs.Field2) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field2), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14546)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 55 + nHeight * nCount
                        C1PdfDocument1.DrawString(ht_company(2), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.Y = y + 65 + nHeight * nCount
                        C1PdfDocument1.DrawString(ht_company(3), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.Y = y + 75 + nHeight * nCount
                        C1PdfDocument1.DrawString(ht_company(4), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.Y = y + 85 + nHeight * nCount

                        ' ht_company keys 5, 6 and 7 are joined on one line with separator strings
                        ' between them. Across the form, keys 0 through 8 are all read.
                        C1PdfDocument1.DrawString(ht_company(5) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14552) + ht_company(6) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14560) + ht_company(7), printFont, Brushes.Black, t_pdfRect, sf)

                        ' Row 85 also carries Field3 at x + 305, beside the joined key 5 to 7
                        ' line.
                        t_pdfRect.X = x + 305
                        If ToDecimal(fr_whs.Field3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field3), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14598)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 110 + nHeight * nCount
                        ' Key 8 sits alone at the left of row 110, the same row as Field4 and
                        ' Field5.
                        C1PdfDocument1.DrawString(ht_company(8), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 305
                        If ToDecimal(fr_whs.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field4), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14636)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 405
                        If ToDecimal(fr_whs.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field5), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14674)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 158 + nHeight * nCount
                        ' Row 158 holds key 0 at x + 45 and the vendor's FederalID at x + 165,
                        ' followed by Field6 and Field7 in the amount columns.
                        C1PdfDocument1.DrawString(ht_company(0), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 165

                        ' The stored FederalID is passed through StringDecrypt with
                        ' Module_MSG.g_MSGText, and the result is what gets drawn.
                        C1PdfDocument1.DrawString(sec.StringDecrypt(ven.FederalID, Module_MSG.g_MSGText), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 305

                        If ToDecimal(fr_whs.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field6), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14712)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 405

                        If ToDecimal(fr_whs.Field7) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field7), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14750)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 193 + nHeight * nCount
                        C1PdfDocument1.DrawString(ven.VendorName, printFont, Brushes.Black, t_pdfRect, sf)

                        ' Both branches place the Void text at x + 363 and Field9 at x + 405 on
                        ' row 193. They differ only in the string Void is compared with and the
                        ' format string given to Format.
                        If Utility.g_My1099Copy = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14756) Then
                            t_pdfRect.X = x + 363
                            ' IIf evaluates both arguments, then keeps Void only when it equals
                            ' the lookup string, and otherwise the empty string. The result stays
                            ' in text and is read again on the 301 row.
                            text = IIf(fr_whs.Void = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14810), fr_whs.Void, "")
                            C1PdfDocument1.DrawString(text, printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field9), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14864)), printFont, Brushes.Black, t_pdfRect, sf)

                        Else

                            t_pdfRect.X = x + 363
                            text = IIf(fr_whs.Void = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14886), fr_whs.Void, "")
                            C1PdfDocument1.DrawString(text, printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field9), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14940)), printFont, Brushes.Black, t_pdfRect, sf)
                        End If

                        ' Row 225 holds Address1 at the left, with Field10 and Field11 in the
                        ' amount columns.
                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 225 + nHeight * nCount
                        C1PdfDocument1.DrawString(ven.Main_AddressInfo.Address1, printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 305

                        If ToDecimal(fr_whs.Field10) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field10), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(14982)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 405

                        If ToDecimal(fr_whs.Field11) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field11), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15024)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 45
                        t_pdfRect.Y = y + 235 + nHeight * nCount
                        C1PdfDocument1.DrawString(ven.Main_AddressInfo.Address2, printFont, Brushes.Black, t_pdfRect, sf)

                        ' X is still x + 45 from the Address2 line, so the city line starts at the
                        ' left margin.
                        t_pdfRect.Y = y + 266 + nHeight * nCount
                        C1PdfDocument1.DrawString(ven.Main_AddressInfo.City + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15030) + ven.Main_AddressInfo.State + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15038) + ven.Main_AddressInfo.Zip, printFont, Brushes.Black, t_pdfRect, sf)

                        ' Field13 prints only for 2021. For any other year, the x + 305 box on row
                        ' 266 stays empty while Field14 still prints at x + 405.
                        If Utility.g_strYear = 2021 Then
                            t_pdfRect.X = x + 305

                            If ToDecimal(fr_whs.Field13) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field13), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15080)), printFont, Brushes.Black, t_pdfRect, sf)
                        End If

                        ' X must be set here because the 2021 branch may not have run, which would
                        ' leave X at x + 45.
                        t_pdfRect.X = x + 405

                        If ToDecimal(fr_whs.Field14) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field14), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15122)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.Y = y + 301 + nHeight * nCount
                        t_pdfRect.X = x + 45 + r_adj + 35
                        ' text still holds the Void-or-empty value set on row 193, so this draws
                        ' that value again at x + 253 when isDraw_2 is on.
                        If isDraw_2 Then C1PdfDocument1.DrawString(text, printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 305

                        If ToDecimal(fr_whs.Field15) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field15), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15164)), printFont, Brushes.Black, t_pdfRect, sf)

                        t_pdfRect.X = x + 405

                        If ToDecimal(fr_whs.Field16) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field16), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15206)), printFont, Brushes.Black, t_pdfRect, sf)

                        ' The bottom rows sit at offsets 333 and 348 for the copy matched by
                        ' eHJNYN113(15212), and at 326 and 338 for every other copy.
                        If Utility.g_My1099Copy = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15212) Then
                            t_pdfRect.Y = y + 333 + nHeight * nCount
                            t_pdfRect.X = x + 305

                            If ToDecimal(fr_whs.Field17) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field17), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15286)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field18) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field18), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15328)), printFont, Brushes.Black, t_pdfRect, sf)

                            ' x + 45 + 460 is x + 505, the third amount column.
                            t_pdfRect.X = x + 45 + 460

                            If ToDecimal(fr_whs.Field19) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field19), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15370)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.Y = y + 348 + nHeight * nCount
                            t_pdfRect.X = x + 305

                            ' Field4 and Field5 were also drawn on row 110. Here they are drawn
                            ' again on the second bottom row, each with its own format string.
                            If ToDecimal(fr_whs.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field4), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15412)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field5), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15454)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 45 + 460

                            If ToDecimal(fr_whs.Field20) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field20), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15496)), printFont, Brushes.Black, t_pdfRect, sf)

                        Else
                            ' For the first slot with y = 0, these rows land at 326 and 338, which
                            ' is 7 and 10 points above the other layout's 333 and 348.
                            t_pdfRect.Y = y + 326 + nHeight * nCount
                            t_pdfRect.X = x + 305

                            If ToDecimal(fr_whs.Field17) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field17), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15538)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field18) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field18), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15580)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 45 + 460

                            If ToDecimal(fr_whs.Field19) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field19), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15622)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.Y = y + 338 + nHeight * nCount
                            t_pdfRect.X = x + 305

                            If ToDecimal(fr_whs.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field4), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15664)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 405

                            If ToDecimal(fr_whs.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field5), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15706)), printFont, Brushes.Black, t_pdfRect, sf)

                            t_pdfRect.X = x + 45 + 460

                            If ToDecimal(fr_whs.Field20) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fr_whs.Field20), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15748)), printFont, Brushes.Black, t_pdfRect, sf)

                        End If
                    End If

                    ' Counting happens after the form is drawn, so nCount is 0 or 1 while a form
                    ' is placed. It reaches 2 only to trigger the page break above.
                    nCount += 1
                End If
            Next
            End Using

        Catch ex As Exception
            ' The message is a lookup prefix followed by ex.Message, with Module_MSG.g_MSGText as
            ' the title. Nothing is rethrown, so the sub returns normally with whatever pages
            ' exist.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(15754) + ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        End Try

    End Sub


End Module
