' Builds PDF pages from a full-page form image by drawing text at fixed offsets from the origin
' (x, y) passed in. It loops over the visible grid rows whose column 2 is ticked and loads each
' row's Main_1099 record and matching Main_Vendors record through one database context. Each
' record is drawn twice on its page: an upper copy and a lower copy placed gap units further down.
' The amounts and text come from the record, the vendor and its address, and the payer lines come
' from ht_company. The template image for the first page is drawn before the loop, and later pages
' get theirs when a new page is started.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports WELSANOR

Partial Module Module_PrintForms

    'Federal Template User Guide page 9
    Friend Sub PrintForm_1099_MISC_B_2(ByRef C1PdfDocument1 As C1PdfDocument,
                                       ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        ' Scratch text shared by the checkbox marks and raw record fields; each use assigns it
        ' before drawing.
        Dim strText As String = ""
        ' Every string on the form uses this single 11-point fixed-pitch font, so the offsets
        ' below assume its character widths.
        Dim normFont As New Font(Utility.const_normal_fixed_font, 11)
        Dim i As Integer = 0
        ' The page-break test compares i with this value, so a value of 1 gives each printed
        ' record its own page.
        Dim iTotalVendor As Integer = 1
        ' Vertical distance between the upper and lower copy: a field at y+17 in the upper copy
        ' lands at y+413 in the lower one.
        Dim gap As Integer = 396
        Dim img As Image = Nothing
        Dim bERFilter_1099 As Boolean = False
        Dim bCorrectionFilter_1099 As Boolean = False
        ' The template is chosen only for 2025; for any other year img stays Nothing.
        If Utility.g_strYear = 2025 Then
            img = My.Resources.f1099msc_b2_25
        End If

        ' The first page's template is drawn here, so the first record in the loop needs no
        ' NewPage call.
        C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

        Dim R As RectangleF = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat()
        ' Used only to decrypt the vendor's FederalID for printing.
        Dim objDAL As New MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {normFont, img})
        Try
            Dim strSelectFilter As String = ""
            ' Each string is centred vertically in a 25-unit-high rectangle, so the text sits
            ' about 12.5 units below the Y that is set, and it is left-aligned at X.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near
            ' One context serves every row, and Using disposes it even when the Catch below is
            ' reached.
            Using DBC1099 As New MyDatabaseContext(Utility.g_strConnectionString)

            ' A single rectangle is moved around the page. Several fields change only X and reuse
            ' the Y left by an earlier field, so reordering these steps moves text to the wrong
            ' line.
            Dim rectTitle As New RectangleF(x, y, 1000, 25)
            Dim Main_1099_Key As Long = 0
            ' Starts after the header rows, so only data rows are read.
            For j As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden rows and rows whose column 2 is not true are skipped. AndAlso means
                ' column 2 is never read for a hidden row.
                If Not (C1FlexGrid1.Rows(j).Visible AndAlso C1FlexGrid1(j, 2)) Then Continue For
                ' Column 1 holds the Main_1099 Id, and it is converted implicitly to Long here.
                Main_1099_Key = C1FlexGrid1(j, 1)
                ' FirstOrDefault gives Nothing when no record matches, so the row is skipped and
                ' the later ticked rows still print.
                Dim obj As Object = DBC1099.Main_1099.Where(Function(M) M.Id.Equals(Main_1099_Key)).FirstOrDefault
                If obj IsNot Nothing Then
                    ' The record's VendorID is turned into a string and matched against
                    ' Main_Vendors.Id. If no vendor matches, nothing is drawn for this record.
                    Dim strVendorId As String = obj.VendorID.ToString
                    Dim objVendor As Main_Vendors = DBC1099.Main_Vendors.Where(Function(M) M.Id.Equals(strVendorId)).FirstOrDefault
                    If objVendor IsNot Nothing Then
                        ' Trace: the first record finds i = 0 and draws on the current page, then
                        ' i becomes 1. The next record finds i = 1, resets it to 0, opens a page
                        ' and draws the template. Because of this, gap * i is 0 whenever drawing
                        ' happens.
                        If i = iTotalVendor Then ' print only 2 forms per page 
                            i = 0
                            C1PdfDocument1.NewPage()
                            rectTitle = New RectangleF(x, y, 1000, 25)
                            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                        End If
                        rectTitle.Y = y + 17 + gap * i 'Box A
                        rectTitle.X = x + 173
                        ' IIf gives "X" for a corrected record and an empty string otherwise.
                        strText = IIf(obj.Corrected, "X", "")
                        If bCorrectionFilter_1099 Then
                            C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 231
                        strText = IIf(obj.Corrected, "X", "")
                        ' This second corrected mark, at x+231, is drawn whatever the filter flag
                        ' holds.
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        'Box 1099
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 45 + gap * i
                        ' Payer lines come from ht_company by index. Item(1) sits at y+45, and
                        ' items 2 to 4 follow in 10-unit steps down to y+75.
                        C1PdfDocument1.DrawString(ht_company.Item(1), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        ' An amount is printed only when ToDecimal gives more than zero, so zero,
                        ' negative or non-numeric values leave the box blank. Format "0.00" turns
                        ' 1234.5 into "1234.50", with no thousands separator.
                        If ToDecimal(obj.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field2), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 55 + gap * i
                        C1PdfDocument1.DrawString(ht_company.Item(2), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 65 + gap * i
                        C1PdfDocument1.DrawString(ht_company.Item(3), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 75 + gap * i
                        C1PdfDocument1.DrawString(ht_company.Item(4), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 85 + gap * i
                        ' Items 5, 6 and 7 share one line with two spaces, then one space, between
                        ' them, for example "A  B C".
                        C1PdfDocument1.DrawString(ht_company.Item(5) + "  " + ht_company.Item(6) + " " + ht_company.Item(7), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 85 + gap * i
                        rectTitle.X = x + 400
                        ' The year is written on the same y+85 line as the payer's last line,
                        ' further right at x+400.
                        C1PdfDocument1.DrawString(Utility.g_strYear.ToString, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        ' Only X changes here, so this amount inherits the y+85 line set for the
                        ' year.
                        If ToDecimal(obj.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field3), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 110 + gap * i
                        ' Item(8) goes on its own line at y+110. The two amounts after it reuse
                        ' that Y at the 305 and 405 columns.
                        C1PdfDocument1.DrawString(ht_company.Item(8), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field4), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field5), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 158 + gap * i
                        ' Asterisks and spaces are stripped only for the test. For example, "**12"
                        ' leaves "12", so Item(12) prints as given with its asterisks. "***"
                        ' leaves nothing, so Item(0) prints instead.
                        strSelectFilter = ht_company.Item(12)
                        strSelectFilter = strSelectFilter.Replace("*", "").Trim
                        If strSelectFilter.Length > 0 Then
                            C1PdfDocument1.DrawString(ht_company.Item(12), normFont, Brushes.Black, rectTitle, fmt)
                        Else
                            C1PdfDocument1.DrawString(ht_company.Item(0), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 165
                        ' FederalID is passed through StringDecrypt with g_MSGText as the second
                        ' argument, and the result is drawn beside the payer value at x+165.
                        C1PdfDocument1.DrawString(objDAL.StringDecrypt(objVendor.FederalID, g_MSGText), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field6), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field7), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 193 + gap * i
                        ' The vendor name line at y+193 also carries the Field6 and Field7 amounts
                        ' set just above on y+158.
                        C1PdfDocument1.DrawString(objVendor.VendorName, normFont, Brushes.Black, rectTitle, fmt)
                        rectTitle.X = x + 363
                        rectTitle.Y = y + 195 + gap * i
                        ' Field1 is drawn as raw text, with no amount check or formatting, 2 units
                        ' lower than the name and at x+363.
                        strText = obj.Field1
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field9) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field9), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        ' This row at y+225 holds two amounts. The Address1 draw in the Else
                        ' branch below also reuses this Y.
                        rectTitle.Y = y + 225 + gap * i
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field10), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field11), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        ' With no Address2, Address1 goes at y+235. Otherwise Address1 keeps the
                        ' y+225 line from above and Address2 takes y+235, so two address lines
                        ' never overlap.
                        If objVendor.Main_AddressInfo.Address2.Length = 0 Then

                            rectTitle.X = x + 45
                            rectTitle.Y = y + 235 + gap * i
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, normFont, Brushes.Black, rectTitle, fmt)
                        Else
                            rectTitle.X = x + 45
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, normFont, Brushes.Black, rectTitle, fmt)
                            rectTitle.Y = y + 235 + gap * i
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address2, normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.Y = y + 266 + gap * i
                        ' City, state and zip are joined as "City, ST 12345" at y+266. The next
                        ' two amounts reuse that line.
                        C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.City + ", " + objVendor.Main_AddressInfo.State + " " + objVendor.Main_AddressInfo.Zip, normFont, Brushes.Black, rectTitle, fmt)
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field13), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field14), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 301 + gap * i
                        ' Field15 is drawn only for years before 2025. Y still moves to y+301, so
                        ' Field16 keeps its place either way.
                        If Utility.g_strYear < 2025 Then
                            rectTitle.X = x + 305
                            If ToDecimal(obj.Field15) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field15), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                            End If
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field16), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 326 + gap * i
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field17), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        ' Field18 is drawn as raw text, so blank or zero values appear as they are
                        ' stored.
                        C1PdfDocument1.DrawString(obj.Field18, normFont, Brushes.Black, rectTitle, fmt)

                        ' x+505 is a third amount column, right of the 305 and 405 columns.
                        rectTitle.X = x + 45 + 460
                        If ToDecimal(obj.Field19) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field19), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 338 + gap * i
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field20) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field20), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        ' Like Field18, Field21 is drawn as text with no check, on the y+338 line.
                        C1PdfDocument1.DrawString(obj.Field21, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45 + 460
                        If ToDecimal(obj.Field23) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field23), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        ' Y moves back up to y+305, a line between the 301 and 326 rows, for the
                        ' text at x+250.
                        rectTitle.Y = y + 305 + gap * i
                        rectTitle.X = x + 45 + 205
                        strText = obj.Field8
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 333 + gap * i
                        C1PdfDocument1.DrawString(objVendor.VendorID, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45 + 205
                        strText = obj.Field22
                        If bERFilter_1099 Then
                            C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        ' The lower copy repeats each step of the upper copy with a fixed gap * 1
                        ' in place of gap * i. Since i is 0 here, the upper copy starts at y+17
                        ' and this one at y+413. Any change to one copy's offsets has to be made
                        ' in the other too.
                        rectTitle.Y = y + 17 + gap * 1 'Box B
                        rectTitle.X = x + 173
                        strText = IIf(obj.Corrected, "X", "")
                        If bCorrectionFilter_1099 Then
                            C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 231
                        strText = IIf(obj.Corrected, "X", "")
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        'Box 1099
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 45 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(1), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        ' The amount columns in the lower copy use the same X values as the upper
                        ' copy, so only Y differs between the two.
                        If ToDecimal(obj.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field2), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 55 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(2), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 65 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(3), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 75 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(4), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 85 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(5) + "  " + ht_company.Item(6) + " " + ht_company.Item(7), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.Y = y + 85 + gap * 1
                        rectTitle.X = x + 400
                        C1PdfDocument1.DrawString(Utility.g_strYear.ToString, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field3), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 45
                        rectTitle.Y = y + 110 + gap * 1
                        C1PdfDocument1.DrawString(ht_company.Item(8), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field4), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field5), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 158 + gap * 1
                        ' The same asterisk test as the upper copy decides between Item(12) and
                        ' Item(0).
                        strSelectFilter = ht_company.Item(12)
                        strSelectFilter = strSelectFilter.Replace("*", "").Trim
                        If strSelectFilter.Length > 0 Then
                            C1PdfDocument1.DrawString(ht_company.Item(12), normFont, Brushes.Black, rectTitle, fmt)
                        Else
                            C1PdfDocument1.DrawString(ht_company.Item(0), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 165
                        ' The same decryption as the upper copy, drawn again for the lower copy.
                        C1PdfDocument1.DrawString(objDAL.StringDecrypt(objVendor.FederalID, g_MSGText), normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field6), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field7), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 193 + gap * 1
                        C1PdfDocument1.DrawString(objVendor.VendorName, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 363
                        rectTitle.Y = y + 195 + gap * 1
                        strText = obj.Field1
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field9) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field9), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If


                        rectTitle.Y = y + 225 + gap * 1
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field10), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field11), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        ' The same one- or two-line address rule as the upper copy, shifted down
                        ' by 396.
                        If objVendor.Main_AddressInfo.Address2.Length = 0 Then

                            rectTitle.X = x + 45
                            rectTitle.Y = y + 235 + gap * 1
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, normFont, Brushes.Black, rectTitle, fmt)
                        Else
                            rectTitle.X = x + 45
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, normFont, Brushes.Black, rectTitle, fmt)

                            rectTitle.Y = y + 235 + gap * 1
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address2, normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 266 + gap * 1
                        C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.City + ", " + objVendor.Main_AddressInfo.State + " " + objVendor.Main_AddressInfo.Zip, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field13), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field14), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 301 + gap * 1
                        ' The same year rule applies, so Field15 is blank on both copies from 2025
                        ' on.
                        If Utility.g_strYear < 2025 Then
                            rectTitle.X = x + 305
                            If ToDecimal(obj.Field15) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field15), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                            End If
                        End If
                        rectTitle.X = x + 405
                        If ToDecimal(obj.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field16), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 326 + gap * 1
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field17), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        C1PdfDocument1.DrawString(obj.Field18, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45 + 460
                        If ToDecimal(obj.Field19) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field19), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 338 + gap * 1
                        rectTitle.X = x + 305
                        If ToDecimal(obj.Field20) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field20), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If
                        rectTitle.X = x + 405
                        C1PdfDocument1.DrawString(obj.Field21, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45 + 460
                        If ToDecimal(obj.Field23) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field23), "0.00"), normFont, Brushes.Black, rectTitle, fmt)
                        End If

                        rectTitle.Y = y + 305 + gap * 1
                        rectTitle.X = x + 45 + 205
                        strText = obj.Field8
                        C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45
                        rectTitle.Y = y + 333 + gap * 1
                        ' The VendorID line at y+333 lies above the Field20 row at y+338.
                        C1PdfDocument1.DrawString(objVendor.VendorID, normFont, Brushes.Black, rectTitle, fmt)

                        rectTitle.X = x + 45 + 205
                        strText = obj.Field22
                        If bERFilter_1099 Then
                            C1PdfDocument1.DrawString(strText, normFont, Brushes.Black, rectTitle, fmt)
                        End If
                    End If
                    ' i advances for every Main_1099 record that is found, even when no vendor was
                    ' found. Keys with no record leave i unchanged, so they never cause a page
                    ' break.
                    i += 1
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any exception shows its message and ends the loop. The pages drawn so far stay in
            ' the document, and the error is not passed on to the caller.
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
