' Draws filled-in return forms for the selected rows of a C1FlexGrid onto a C1 PDF document, two
' forms per page, each over a background image chosen from g_My1099Copy and g_strYear. For each
' visible checked row, it loads the Main_1099 record whose Id is in column 1 and the Main_Vendors
' record it points to. Payer lines come from ht_company, recipient lines come from the vendor and
' its Main_AddressInfo, and amounts come from the record's Field properties, all at fixed offsets
' from x and y. Drawing starts on the document's current page, and a new page is added only for
' the third form and each later pair. The fonts and image are added to the shared m_PrintResources
' list rather than disposed here.
Imports System.Data.Linq.SqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Text
Imports WELSANOR
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

Partial Module Module_PrintForms
#Region "Printing"
    Friend Sub PrintForm_1099_OID(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

        ' Both fonts stay alive beyond this method through m_PrintResources, and only the
        ' two-digit year uses the 8-point font.
        Dim g_font1 As New Font(Fonts.GetString(34870), 11)
        Dim g_font1_small As New Font(Fonts.GetString(34884), 8)
        Dim strtext As String = ""
        ' Counts the form slots already filled on the current page; it is always 0 or 1 when a
        ' form is drawn, because reaching maxrows starts a new page.
        Dim g_intrust_id As Integer = 0
        Dim maxrows As Integer = 2
        ' Vertical distance between the first and second form on a page; every Y offset below adds
        ' row_height times the slot index.
        Dim row_height As Integer = 396
        ' When True, the corrected mark is drawn; it stays False only for the copy type of the
        ' first Case.
        Dim no_box_borders As Boolean = False
        ' Set for the second copy type and for unmatched copy types; it only gates a draw near the
        ' end of each form.
        Dim box8begins As Boolean = False
        Dim g_improved_image As Image = Nothing

        ' Chooses the first page's background by copy type and year. Only the listed years assign
        ' an image, and for three of the copy types the 2024 artwork serves 2024 through 2026. An
        ' unmatched copy type draws no background and turns on both flags.
        Select Case g_My1099Copy
            Case Fonts.GetString(34898)
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        g_improved_image = My.Resources.f1099oid_b_24
                    Case 2020, 2021, 2022, 2023
                        g_improved_image = My.Resources.f1099oid_b_23
                End Select
                C1PdfDocument1.DrawImage(g_improved_image, C1PdfDocument1.PageRectangle)
            Case Fonts.GetString(34914)
                Select Case g_strYear
                    Case 2020, 2021, 2022, 2023
                        g_improved_image = My.Resources.f1099oid_c_23
                End Select
                C1PdfDocument1.DrawImage(g_improved_image, C1PdfDocument1.PageRectangle)
                box8begins = True
                no_box_borders = True
            Case Fonts.GetString(34930)
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        g_improved_image = My.Resources.f1099oid_1_24
                    Case 2020, 2021, 2022, 2023
                        g_improved_image = My.Resources.f1099oid_1_23
                End Select
                C1PdfDocument1.DrawImage(g_improved_image, C1PdfDocument1.PageRectangle)
                no_box_borders = True
            Case Fonts.GetString(34946)
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        g_improved_image = My.Resources.f1099oid_2_24
                    Case 2020, 2021, 2022, 2023
                        g_improved_image = My.Resources.f1099oid_2_23
                End Select
                C1PdfDocument1.DrawImage(g_improved_image, C1PdfDocument1.PageRectangle)
                no_box_borders = True
            Case Else
                row_height = 396
                no_box_borders = True
                box8begins = True
        End Select
        ' This page-sized value is replaced before any drawing happens; only the rectangles built
        ' at the page start are used.
        Dim g_rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim style As New StringFormat

        ' Used only to decrypt each vendor's FederalID.
        Dim main_sec2 As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {g_font1, g_font1_small, g_improved_image})
        Try
            ' Text is left-aligned from each X and centred vertically in the 25-unit-high
            ' rectangle, so a Y value marks the top of a band whose middle carries the text.
            style.LineAlignment = StringAlignment.Center
            style.Alignment = StringAlignment.Near

            ' The context is disposed when the loop ends, and also when an exception jumps to the
            ' Catch.
            Using g_dbcontext As New MyDatabaseContext(g_strConnectionString)

            g_rect = New RectangleF(x, y, 1000, 25)
            Dim intrust_id As Long = 0L
            ' The loop starts at Rows.Fixed so header rows are never read as data. A row prints
            ' only if it is visible and its column 2 converts to True.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(i).Visible AndAlso CBool(C1FlexGrid1(i, 2)) Then
                    intrust_id = C1FlexGrid1(i, 1)
                    ' FirstOrDefault gives Nothing when no record matches, so the row is skipped
                    ' and the remaining rows still print.
                    Dim obj As Object = (From q In g_dbcontext.Main_1099
                    Where q.Id.Equals(intrust_id)).FirstOrDefault
                    If Not obj Is Nothing Then
                        Dim vendor_key As String = obj.VendorID.ToString
                        ' The vendor is matched by the string form of the record's VendorID; if no
                        ' vendor matches, nothing is drawn for this record but the slot counter
                        ' still advances below.
                        Dim v_obj As Main_Vendors = (From q In g_dbcontext.Main_Vendors
                        Where q.Id.Equals(vendor_key)).FirstOrDefault
                        If Not v_obj Is Nothing Then
                            ' Page break before the third, fifth and later forms. For example,
                            ' after two forms g_intrust_id is 2, so a new page starts, the counter
                            ' resets to 0 and the form lands at the top again. The background is
                            ' redrawn unless the copy type matches the string tested here.
                            If (g_intrust_id = maxrows) Then
                                g_intrust_id = 0
                                C1PdfDocument1.NewPage()
                                g_rect = New RectangleF(x, y, 1000, 25)
                                If g_My1099Copy <> Fonts.GetString(34994) Then C1PdfDocument1.DrawImage(g_improved_image, C1PdfDocument1.PageRectangle)
                            End If

                            ' Worked example with y = 0: slot 0 puts this line at 17 and slot 1
                            ' puts it at 17 + 396 = 413, so the second form repeats the first
                            ' one's layout 396 units lower.
                            g_rect.Y = y + 17 + row_height * g_intrust_id
                            g_rect.X = x + 173

                            ' IIf returns the mark text only when Corrected is true; an empty
                            ' string draws nothing visible.
                            strtext = IIf(obj.Corrected, Fonts.GetString(35044), "")
                            If no_box_borders Then C1PdfDocument1.DrawString(strtext, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 231

                            ' Unlike the corrected mark, the void mark is drawn for every copy
                            ' type.
                            strtext = IIf(obj.Void, Fonts.GetString(35072), "")
                            C1PdfDocument1.DrawString(strtext, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 45
                            g_rect.Y = y + 45 + row_height * g_intrust_id
                            ' ht_company keys 1 to 4 fill the payer block top to bottom, keys 5, 6
                            ' and 7 are joined into one line with two separator strings, and key 0
                            ' is drawn further down beside the vendor's federal ID.
                            C1PdfDocument1.DrawString(CStr(ht_company(1)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 305
                            g_rect.Y = y + 52 + row_height * g_intrust_id
                            ' An amount is drawn only when ToDecimal gives a number above zero. Zero,
                            ' negative, blank or non-numeric values leave the box empty.
                            If ToDecimal(obj.Field1) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field1), Fonts.GetString(35110)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 45
                            g_rect.Y = y + 55 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(ht_company(2)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 65 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(ht_company(3)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 75 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(ht_company(4)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 85 + row_height * g_intrust_id

                            C1PdfDocument1.DrawString(CStr(ht_company(5) + Fonts.GetString(35116) + ht_company(6) + Fonts.GetString(35124) + ht_company(7)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 305
                            g_rect.Y = y + 110 + row_height * g_intrust_id
                            ' The same positive-amount test used above applies to every amount box
                            ' in this method.
                            If ToDecimal(obj.Field2) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field2), Fonts.GetString(35162)), g_font1, Brushes.Black, g_rect, style)
                            ' Chooses how the year is printed: after 2023, all four digits at x +
                            ' 405; from 2019 to 2023, the last two digits in the small font at x +
                            ' 417, except for the copy type tested; up to 2018, nothing.
                            If g_strYear > 2018 Then
                                If g_strYear > 2023 Then
                                    g_rect.Y = y + 110 + row_height * g_intrust_id
                                    g_rect.X = x + 405
                                    C1PdfDocument1.DrawString(CStr(g_strYear), g_font1, Brushes.Black, g_rect, style)
                                ElseIf g_strYear > 2018 AndAlso (g_My1099Copy <> Fonts.GetString(35168)) Then
                                    g_rect.Y = y + 112 + row_height * g_intrust_id
                                    g_rect.X = x + 417
                                    ' Mid takes characters 3 and 4 of the year, so 2022 prints as
                                    ' 22.
                                    strtext = Mid(g_strYear, 3, 2)
                                    C1PdfDocument1.DrawString(strtext, g_font1_small, Brushes.Black, g_rect, style)
                                End If
                            End If

                            g_rect.X = x + 45
                            g_rect.Y = y + 133 + row_height * g_intrust_id

                            ' The Y from the line above, 133 units into the form, is kept for both
                            ' amounts on this row.
                            g_rect.X = x + 305
                            If ToDecimal(obj.Field3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field3), Fonts.GetString(35238)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 405
                            If ToDecimal(obj.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field4), Fonts.GetString(35276)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 45
                            g_rect.Y = y + 160 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(ht_company(0)), g_font1, Brushes.Black, g_rect, style)
                            g_rect.X = x + 165
                            ' FederalID is passed through StringDecrypt with g_MSGText before it
                            ' is drawn, so its plain value never appears in the grid or the
                            ' record.
                            C1PdfDocument1.DrawString(main_sec2.StringDecrypt(v_obj.FederalID, g_MSGText), g_font1, Brushes.Black, g_rect, style)
                            g_rect.X = x + 305
                            g_rect.Y = y + 168 + row_height * g_intrust_id
                            If ToDecimal(obj.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field5), Fonts.GetString(35314)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 405
                            If ToDecimal(obj.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field6), Fonts.GetString(35352)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 45
                            g_rect.Y = y + 193 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(v_obj.VendorName, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 305
                            ' These three values are drawn as raw strings without the ToDecimal check,
                            ' so they print even when empty or zero.
                            C1PdfDocument1.DrawString(CStr(obj.Field7), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 203 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(obj.Field8), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 213 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(CStr(obj.Field9), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 225 + row_height * g_intrust_id
                            ' With no second address line, Address1 moves down to the Address2
                            ' position (235). This keeps a single street line just above the city
                            ' line at 265. Otherwise Address1 sits at 225 and Address2 at 235.
                            ' Length is read directly, so Address2 must not be Nothing.
                            If v_obj.Main_AddressInfo.Address2.Length = 0 Then
                                g_rect.X = x + 45
                                g_rect.Y = y + 235 + row_height * g_intrust_id
                                C1PdfDocument1.DrawString(v_obj.Main_AddressInfo.Address1, g_font1, Brushes.Black, g_rect, style)
                            Else
                                g_rect.X = x + 45
                                C1PdfDocument1.DrawString(v_obj.Main_AddressInfo.Address1, g_font1, Brushes.Black, g_rect, style)
                                g_rect.Y = y + 235 + row_height * g_intrust_id
                                C1PdfDocument1.DrawString(v_obj.Main_AddressInfo.Address2, g_font1, Brushes.Black, g_rect, style)
                            End If

                            g_rect.Y = y + 265 + row_height * g_intrust_id
                            C1PdfDocument1.DrawString(v_obj.Main_AddressInfo.City & Fonts.GetString(35406) & v_obj.Main_AddressInfo.State & Fonts.GetString(35414) & v_obj.Main_AddressInfo.Zip, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 305
                            If ToDecimal(obj.Field10) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field10), Fonts.GetString(35456)), g_font1, Brushes.Black, g_rect, style)
                            ' After 2016, Field18 goes in the text slot, and Field8, Field9 and
                            ' Field6 are drawn again here as formatted amounts besides their
                            ' earlier positions. Up to 2016, Field19, Field11 and Field9 are used
                            ' instead.
                            If g_strYear > 2016 Then
                                g_rect.X = x + 405
                                If ToDecimal(obj.Field8) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field8), Fonts.GetString(35498)), g_font1, Brushes.Black, g_rect, style)

                                g_rect.Y = y + 303 + row_height * g_intrust_id
                                strtext = obj.Field18
                                g_rect.X = x + 255
                                C1PdfDocument1.DrawString(strtext, g_font1, Brushes.Black, g_rect, style)
                                g_rect.X = x + 305
                                If ToDecimal(obj.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field9), Fonts.GetString(35582)), g_font1, Brushes.Black, g_rect, style)
                                g_rect.X = x + 405
                                If ToDecimal(obj.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field6), Fonts.GetString(35624)), g_font1, Brushes.Black, g_rect, style)
                            Else
                                g_rect.Y = y + 303 + row_height * g_intrust_id
                                strtext = obj.Field19
                                g_rect.X = x + 255
                                C1PdfDocument1.DrawString(strtext, g_font1, Brushes.Black, g_rect, style)
                                g_rect.X = x + 305
                                If ToDecimal(obj.Field11) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field11), Fonts.GetString(35708)), g_font1, Brushes.Black, g_rect, style)
                                g_rect.X = x + 405
                                If ToDecimal(obj.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field9), Fonts.GetString(35750)), g_font1, Brushes.Black, g_rect, style)
                            End If

                            ' Field12, Field13, Field15 and Field16 are drawn as raw strings in
                            ' two narrow columns at x + 285 and x + 315, while Field14 and Field17
                            ' go through the amount test at x + 410.
                            g_rect.Y = y + 325 + row_height * g_intrust_id
                            g_rect.X = x + 285
                            C1PdfDocument1.DrawString(CStr(obj.Field12), g_font1, Brushes.Black, g_rect, style)
                            g_rect.X = x + 315
                            C1PdfDocument1.DrawString(CStr(obj.Field13), g_font1, Brushes.Black, g_rect, style)
                            g_rect.X = x + 410
                            If ToDecimal(obj.Field14) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field14), Fonts.GetString(35828)), g_font1, Brushes.Black, g_rect, style)

                            g_rect.Y = y + 328 + row_height * g_intrust_id
                            strtext = ""
                            g_rect.X = x + 255
                            If box8begins Then C1PdfDocument1.DrawString(strtext, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 45
                            g_rect.Y = y + 340 + row_height * g_intrust_id

                            ' The vendor's own VendorID is printed as plain text at the bottom
                            ' left of the form.
                            C1PdfDocument1.DrawString(v_obj.VendorID, g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 285
                            C1PdfDocument1.DrawString(CStr(obj.Field15), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 315
                            C1PdfDocument1.DrawString(CStr(obj.Field16), g_font1, Brushes.Black, g_rect, style)

                            g_rect.X = x + 410
                            If ToDecimal(obj.Field17) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field17), Fonts.GetString(35948)), g_font1, Brushes.Black, g_rect, style)
                        End If
                        ' Advances once per record found in Main_1099, whether or not its vendor
                        ' was found, so a missing vendor leaves an empty slot.
                        g_intrust_id += 1
                    End If
                End If
            Next i
            End Using
        Catch ex As Exception
            ' Any exception ends the whole loop, so later selected rows are not drawn, while pages
            ' already drawn stay in the document. The error text is shown with g_MSGText as the
            ' caption.
            MsgBox(Fonts.GetString(35954) + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region
End Module
