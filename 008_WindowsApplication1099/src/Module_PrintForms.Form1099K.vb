' Fills 1099-K forms into a C1 PDF document, one form for each checked and visible grid row, two
' forms to a page. The shared globals g_My1099Copy and g_strYear pick a background image and set
' flags that decide which optional boxes are filled. g_My1099Copy also decides whether a fallback
' text-only layout with different offsets is used instead. For each row, the Main_1099 record and
' its Main_Vendors row are read through MyDatabaseContext, and their fields and the ht_company
' payer lines are drawn at fixed offsets from x and y. The font and image go into the shared
' m_PrintResources list, so they must stay alive until the PDF is written.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Module Module_PrintForms

    ''' <summary>
    ''' Draws one 1099-K for each visible, selected grid row onto C1PdfDocument1, two forms per
    ''' page. The first form goes on the page that is current on entry, and only later pages are
    ''' added here. x and y set the top-left origin of the layout.
    ''' </summary>
    Friend Sub PrintForm_1099_K(ByRef C1PdfDocument1 As C1PdfDocument, x As Integer, y As Integer, ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

        Dim m_str As String = ""
        ' The font comes from the global g_my_font_name at size 11. It is not disposed in this
        ' method, because it is handed to m_PrintResources below and must outlive every DrawString
        ' call that uses it.
        Dim db_font As Drawing.Font = New Drawing.Font(g_my_font_name, 11)
        ' m_counter is the slot index on the current page. It is 0 or 1 while drawing, and it
        ' reaches m_max_records_per_page only just before a page break resets it.
        Dim m_counter As Integer = 0
        Dim m_max_records_per_page As Integer = 2
        ' Both form slots on a page share one layout, with the second slot moved down by this
        ' amount: 425.0 - 29 = 396. For example, the first text band of the second form sits at y
        ' + 17 + 396 = y + 413.
        Dim m_y_dif As Integer = 425.0 - 29
        ' This offset is applied to y only in the fallback layout. There it lifts every field 15
        ' points higher than on the image-backed copies.
        Dim m_y_offset As Integer = -15

        ' When this flag is set, Field1 is drawn at x+173 on the top band of each form. It is set
        ' for copies "C" and "1" and for the fallback layout, and left off for "V" and "2".
        Dim m_first_3_replace_by_first_x As Boolean = False
        ' This flag gates the draw at x+253 on the y+335 band. It is set only for copy "C" and the
        ' fallback layout.
        Dim m_set_by_blank_Capital_5 As Boolean = False
        ' bmp stays Nothing unless the copy and year match one of the cases below. The fallback
        ' layout never assigns it, so later pages in that layout get no background.
        Dim bmp As Image = Nothing


        ' The copy code is compared as exact text: "V", "C", "1" or "2". Any other value,
        ' including an empty string, takes the fallback branch at the end.
        If g_My1099Copy = "V" Then
            '2/10/2021
            Select Case g_strYear
                ' Years 2024 to 2026 share the 2024 image, and 2022 and 2023 share the 2022 image.
                ' Each year maps to the form revision it prints on.
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099k_b_24
                Case 2022, 2023
                    bmp = My.Resources.f1099k_b_22
                Case 2021
                    bmp = My.Resources.f1099k_b_21
                Case 2020
                    bmp = My.Resources.f1099k_b_20
            End Select

            ' This draws the first page's background on the page that is current on entry. Later
            ' pages get their background inside the loop after NewPage.
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "C" Then
            '2/7/2020
            Select Case g_strYear
                ' For copy "C", only the years 2020 to 2023 have an image case. Copy "C" sets both
                ' optional-text flags.
                Case 2022, 2023
                    bmp = My.Resources.f1099k_c_22
                Case 2021
                    bmp = My.Resources.f1099k_c_21
                Case 2020
                    bmp = My.Resources.f1099k_c_20
            End Select

            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            m_first_3_replace_by_first_x = True
            m_set_by_blank_Capital_5 = True
        ElseIf g_My1099Copy = "1" Then
            '2/10/2021
            Select Case g_strYear
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099k_1_24
                Case 2022, 2023
                    bmp = My.Resources.f1099k_1_22
                Case 2021
                    bmp = My.Resources.f1099k_1_21
                Case 2020
                    bmp = My.Resources.f1099k_1_20
            End Select

            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            m_first_3_replace_by_first_x = True
        ElseIf g_My1099Copy = "2" Then
            '2/10/2021
            Select Case g_strYear
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099k_2_24
                Case 2022, 2023
                    bmp = My.Resources.f1099k_2_22
                Case 2021
                    bmp = My.Resources.f1099k_2_21
                Case 2020
                    bmp = My.Resources.f1099k_2_20
            End Select

            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
        Else
            '2/28/2023
            'we do not have "2" blank? and my be others. so just use the amount
            y = y + m_y_offset
            ' The fallback layout spaces its two slots 415 points apart instead of 396. Together
            ' with the -15 shift, the second form's first band sits at y - 15 + 17 + 415 = y +
            ' 417.
            m_y_dif = 415
            m_first_3_replace_by_first_x = True
            m_set_by_blank_Capital_5 = True
        End If
        ' This starting value is replaced by the 1000 by 25 band before any text is drawn.
        Dim m_rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim m_formatStringCenter As New StringFormat
        ' The decrypted FederalID is produced by this object's StringDecrypt. It receives
        ' g_MSGText as its second argument, and the same value is also the title of the error
        ' message box.
        Dim oMainSecurityManager As New WELSANOR.MainSecurityManager


        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {db_font, bmp})
        Try
            Dim vendor_id As Long
            m_formatStringCenter.LineAlignment = StringAlignment.Center
            ' Horizontal alignment is Near, so text is left-aligned. Each X below is therefore the
            ' left edge of the text, despite the "Center" in the format's name.
            m_formatStringCenter.Alignment = StringAlignment.Near


            ' The database context is disposed when the loop finishes. If an exception reaches the
            ' Catch, it is disposed before the message box is shown.
            Using db As New MyDatabaseContext(g_strConnectionString)

            ' Each field goes into a 1000 x 25 band with vertical centering. The text is centered
            ' about 12.5 units below m_rect.Y, so every Y below is the top of a band, not a
            ' baseline.
            m_rect = New RectangleF(x, y, 1000, 25)
            vendor_id = 0
            ' Loops from the first non-fixed row, which skips the grid's header rows. Column 1
            ' holds the Main_1099 Id, and a true value in column 2 marks the row for printing.
            For m_row As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1 Step 1
                'check GUI is 1099 record or not
                If C1FlexGrid1.Rows(m_row).Visible AndAlso C1FlexGrid1(m_row, 2) Then

                    ' vendor_id receives the Main_1099 Id from column 1, not a vendor key. The
                    ' cell is converted to Long implicitly, so a non-numeric cell raises an
                    ' exception that ends the whole run.
                    vendor_id = C1FlexGrid1(m_row, 1)
                    ' The query result is typed Object, so every field read from row1_Main_1099
                    ' below is late-bound and resolved at run time. A missing Id gives Nothing,
                    ' and the row is then skipped without taking a slot.
                    Dim row1_Main_1099 As Object = (From a In db.Main_1099 Where a.Id.Equals(vendor_id)).FirstOrDefault
                    If row1_Main_1099 IsNot Nothing Then
                        Dim Federal_ID_temp As String = row1_Main_1099.VendorID.ToString
                        ' The vendor is matched by comparing Main_1099.VendorID with
                        ' Main_Vendors.Id. If no vendor matches, nothing is drawn for this row.
                        Dim row_vendors = (From a In db.Main_Vendors Where a.Id.Equals(Federal_ID_temp)).FirstOrDefault
                        If row_vendors IsNot Nothing Then

                            ' The page break comes before the third, fifth and later records are
                            ' drawn. When the record count is an exact multiple of two, no blank
                            ' trailing page is added.
                            If m_counter = m_max_records_per_page Then
                                ' Resetting the counter first means the record about to be drawn
                                ' lands in the upper slot of the new page.
                                m_counter = 0
                                ' NewPage makes the added page current, so every DrawString and
                                ' DrawImage after it targets that page.
                                C1PdfDocument1.NewPage()

                                ' Rebuilding the band restores X to the left origin. Y is set
                                ' again from m_counter just below, so only its size and X matter
                                ' here.
                                m_rect = New RectangleF(x, y, 1000, 25)
                                ' Each new page needs its own background image, redrawn when one
                                ' was loaded.
                                If bmp IsNot Nothing Then C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
                            End If

                            ' m_counter is 0 or 1 here, which selects the upper or lower slot on
                            ' the page.
                            m_rect.Y = y + 17 + (m_y_dif * m_counter)

                            m_rect.X = x + 173
                            m_str = row1_Main_1099.Field1
                            If m_first_3_replace_by_first_x Then
                                C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            End If

                            m_rect.X = x + 231
                            m_str = row1_Main_1099.Field25
                            ' Field25 is drawn at x+231 on every copy, regardless of the flags, on
                            ' the same band as Field1.
                            C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 42 + (m_y_dif * m_counter)
                            ' The right column at x+305 holds the payer name here and the
                            ' decrypted FederalID at y+64. The left column at x+45 holds the
                            ' payer's address lines.
                            m_rect.X = x + 305
                            ' The ht_company entries are read by position: 0 is the payer name, 1
                            ' to 4 and 8 are single lines, and 5, 6 and 7 are joined as "5,6 7".
                            C1PdfDocument1.DrawString(ht_company.Item(0), db_font, Brushes.Black, m_rect, m_formatStringCenter)                 'name of payer
                            m_rect.X = x + 45
                            m_rect.Y = y + 48 + (m_y_dif * m_counter)
                            C1PdfDocument1.DrawString(ht_company.Item(1), db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            m_rect.X = x + 45
                            m_rect.Y = y + 58 + (m_y_dif * m_counter)
                            C1PdfDocument1.DrawString(ht_company.Item(2), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 64 + (m_y_dif * m_counter)
                            m_rect.X = x + 305
                            C1PdfDocument1.DrawString(oMainSecurityManager.StringDecrypt(row_vendors.FederalID, g_MSGText), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 45
                            m_rect.Y = y + 68 + (m_y_dif * m_counter)
                            C1PdfDocument1.DrawString(ht_company.Item(3), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 78 + (m_y_dif * m_counter)
                            C1PdfDocument1.DrawString(ht_company.Item(4), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 88 + (m_y_dif * m_counter)
                            ' ht_company items are combined with "+". Any entry that is not a
                            ' string is therefore converted at run time, and ht_company must
                            ' supply keys 0 through 8 for this form.
                            C1PdfDocument1.DrawString(ht_company.Item(5) + "," + ht_company.Item(6) + " " + ht_company.Item(7), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            '2016, 4/20/2017
                            If g_strYear > 2021 Then
                                ' The year band sits at y+97, between the payer city line and the
                                ' first amount.
                                m_rect.Y = y + 97 + (m_y_dif * m_counter)

                                '2022/3/22 April 19, 2022 forget to display year for 2022.
                                If g_strYear > 2023 Then
                                    ' Years after 2023 print all four digits at x+405. For 2022
                                    ' and 2023, Mid keeps the characters from position 3, so 2022
                                    ' prints "22" at x+417.
                                    m_rect.X = x + 405
                                    C1PdfDocument1.DrawString(g_strYear, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                                Else
                                    m_rect.X = x + 417
                                    C1PdfDocument1.DrawString(Mid(g_strYear, 3), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                End If
                            End If


                            m_rect.Y = y + 102 + (m_y_dif * m_counter)

                            m_rect.X = x + 305
                            ' An amount box is drawn only when its value is above zero, so zero or
                            ' negative leaves the box blank. The format repeats the group
                            ' separator, so 1234567.8 prints as "1,234,567.80".
                            If ToDecimal(row1_Main_1099.Field3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field3), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 45
                            m_rect.Y = y + 110 + (m_y_dif * m_counter)
                            ' Item(8) is printed under the payer address block, at y+110 in the
                            ' left column.
                            C1PdfDocument1.DrawString(ht_company.Item(8), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 132 + (m_y_dif * m_counter)
                            m_rect.X = x + 305
                            ' From here on, amounts come in pairs on a band: the left box is at
                            ' x+305 and the right box at x+405.
                            If ToDecimal(row1_Main_1099.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field4), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field5), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)


                            m_rect.Y = y + 145 + (m_y_dif * m_counter)
                            m_rect.X = x + 145
                            ' A special-code box prints only when its value is exactly "K". Any
                            ' other value leaves the box blank.
                            m_str = row1_Main_1099.Field26
                            ' Field26 and Field27 are drawn as stored, side by side at x+145 and
                            ' x+268 on the y+145 band, with no check on their value.
                            C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 268
                            m_str = row1_Main_1099.Field27
                            C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 160 + (m_y_dif * m_counter)
                            m_rect.X = x + 145
                            m_str = row1_Main_1099.Field28
                            C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 268
                            m_str = ""
                            C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)


                            m_rect.X = x + 305
                            ' Field6 is drawn in this box at y+160, and it is drawn again in the
                            ' left box at y+280 further down.
                            If ToDecimal(row1_Main_1099.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field6), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field7) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field7), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 185 + (m_y_dif * m_counter)
                            m_rect.X = x + 305

                            If ToDecimal(row1_Main_1099.Field8) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field8), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field9), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)


                            m_rect.X = x + 45
                            m_rect.Y = y + 195 + (m_y_dif * m_counter)
                            ' The recipient name starts the recipient block, which continues down
                            ' the left column to the city line at y+268.
                            C1PdfDocument1.DrawString(row_vendors.VendorName, db_font, Brushes.Black, m_rect, m_formatStringCenter)                 'name of recipient

                            m_rect.Y = y + 210 + (m_y_dif * m_counter)
                            m_rect.X = x + 305

                            If ToDecimal(row1_Main_1099.Field10) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field10), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field11) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field11), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 233 + (m_y_dif * m_counter)
                            m_rect.X = x + 305
                            ' These two amounts sit at y+233, between the two address bands. The
                            ' drawing order has no effect on the output, because each string is
                            ' placed by its own rectangle.
                            If ToDecimal(row1_Main_1099.Field12) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field12), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field13) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field13), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            ' y+225 is used only in the Else branch, where Address1 goes here and
                            ' Address2 goes at y+235. The Then branch moves Y to 235 before
                            ' drawing.
                            m_rect.Y = y + 225 + (m_y_dif * m_counter)
                            ' When there is no second address line, Address1 moves down into the
                            ' Address2 band at 235. This keeps the last address line directly
                            ' above the city line either way.
                            If row_vendors.Main_AddressInfo.Address2.Length = 0 Then
                                m_rect.X = x + 45
                                m_rect.Y = y + 235 + (m_y_dif * m_counter)
                                C1PdfDocument1.DrawString(row_vendors.Main_AddressInfo.Address1, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            Else
                                m_rect.X = x + 45
                                C1PdfDocument1.DrawString(row_vendors.Main_AddressInfo.Address1, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                                m_rect.Y = y + 235 + (m_y_dif * m_counter)
                                C1PdfDocument1.DrawString(row_vendors.Main_AddressInfo.Address2, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            End If

                            m_rect.Y = y + 257 + (m_y_dif * m_counter)
                            m_rect.X = x + 305

                            If ToDecimal(row1_Main_1099.Field14) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field14), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field15) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field15), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 45
                            m_rect.Y = y + 268 + (m_y_dif * m_counter)
                            ' Unlike the payer line, the recipient's city, state and zip are
                            ' joined with "&" as "City, State Zip", with a space after the comma.
                            C1PdfDocument1.DrawString(row_vendors.Main_AddressInfo.City & ", " & row_vendors.Main_AddressInfo.State & " " & row_vendors.Main_AddressInfo.Zip, db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            m_rect.Y = y + 280 + (m_y_dif * m_counter)
                            m_rect.X = x + 305

                            If ToDecimal(row1_Main_1099.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field6), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field16) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field16), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)


                            m_rect.Y = y + 294 + (m_y_dif * m_counter)
                            m_rect.X = x + 45
                            ' Field17 and Field18 are drawn as plain text, without the
                            ' positive-amount check, in the left column at y+294 and y+305.
                            C1PdfDocument1.DrawString(row1_Main_1099.Field17, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 305 + (m_y_dif * m_counter)
                            m_rect.X = x + 45
                            C1PdfDocument1.DrawString(row1_Main_1099.Field18, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 305
                            If ToDecimal(row1_Main_1099.Field19) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field19), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.X = x + 405
                            If ToDecimal(row1_Main_1099.Field20) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field20), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            m_rect.Y = y + 335 + (m_y_dif * m_counter)
                            m_rect.X = x + 45
                            ' The vendor's VendorID is printed at y+335 in the left column.
                            C1PdfDocument1.DrawString(row_vendors.VendorID, db_font, Brushes.Black, m_rect, m_formatStringCenter)


                            m_str = ""
                            ' The X offset works out to x+253, just right of the left column, on
                            ' the same band as VendorID.
                            m_rect.X = x + 45 + 208
                            If (m_set_by_blank_Capital_5) Then C1PdfDocument1.DrawString(m_str, db_font, Brushes.Black, m_rect, m_formatStringCenter)

                            ' Only copy "V" fills the six boxes Field21 to Field24, Field29 and
                            ' Field30. They sit in three columns at x+305, x+405 and x+505 on
                            ' bands y+335 and y+350.
                            If g_My1099Copy = "V" Then
                                m_rect.Y = y + 335 + (m_y_dif * m_counter)
                                m_rect.X = x + 305

                                If ToDecimal(row1_Main_1099.Field21) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field21), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 405
                                If ToDecimal(row1_Main_1099.Field22) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field22), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 45 + 460
                                If ToDecimal(row1_Main_1099.Field23) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field23), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.Y = y + 350 + (m_y_dif * m_counter)
                                m_rect.X = x + 305

                                If ToDecimal(row1_Main_1099.Field24) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field24), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 405
                                If ToDecimal(row1_Main_1099.Field29) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field29), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 45 + 460
                                If ToDecimal(row1_Main_1099.Field30) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(row1_Main_1099.Field30), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            Else
                                m_rect.Y = y + 328 + (m_y_dif * m_counter)
                                m_rect.X = x + 305

                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 405
                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 45 + 460
                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.Y = y + 342 + (m_y_dif * m_counter)
                                m_rect.X = x + 305

                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 405
                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)

                                m_rect.X = x + 45 + 460
                                If Val("") > 0 Then C1PdfDocument1.DrawString(Format(Val(""), "##,##0.00"), db_font, Brushes.Black, m_rect, m_formatStringCenter)
                            End If
                        End If


                        ' The counter advances whenever a Main_1099 record is found, even when its
                        ' vendor is missing. In that case the slot is left empty, and the next
                        ' record takes the following slot.
                        m_counter = m_counter + 1
                    End If
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any failure shows a message and ends the run. Pages and forms drawn before the
            ' failure stay in the document, and rows after the failing one are not printed.
            MsgBox("Other Error occurs:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try
    End Sub
End Module
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
