' Fills a preprinted form layout in a C1Pdf document with 1099 records, placing two forms on each
' page, one for each visible and checked row of the supplied grid. The global g_My1099Copy selects
' a background image (Page1, Page2 or Page3). Any other value gives no background and switches
' several boxes to alternate offsets. For each selected row, the Main_1099 record and then its
' vendor are loaded from the database. Every field is then drawn at a fixed offset from (x, y),
' plus 396 points times the form's slot on the current page. The font and image are handed to
' m_PrintResources rather than disposed here.
Imports System.Drawing.Printing
Imports System.Reflection
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

Partial Module Module_PrintForms
    ''' <summary>
    ''' Column 1 of each grid row holds a Main_1099 Id and column 2 a selection flag. The payer
    ''' strings come from ht_company keys 0 to 8, and (x, y) is the top-left origin that every field
    ''' offset is added to. The document is only drawn on, never replaced.
    ''' </summary>
    Friend Sub PrintForm_1099_B_26(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim n_Font_Type As New Font("OCR A Extended", 11)
        Dim Print_String As String = ""
        Dim m_Index_for_1099_Print As Integer = 0
        ' Number of form slots per page. When the slot counter reaches this value, the next record
        ' starts a new page at slot 0.
        Dim m_Index_for_land_portrait As Integer = 2
        ' Vertical distance between the two slots. For example, the Corrected mark sits at y+17 in
        ' slot 0 and at y+17+396 = y+413 in slot 1.
        Dim m_y_space As Integer = 396
        ' Only gates the Corrected mark. It is True for "Page2" and for the default branch, and
        ' False for "Page1" and "Page3".
        Dim m_Double_Copy As Boolean = False
        ' Both layout flags are set only in the final Else branch, not by the "Page2" value.
        ' m_1099b_Page2 picks the alternate box offsets and stops the background from being
        ' redrawn on new pages.
        Dim m_1099b_Page1 As Boolean = False
        Dim m_1099b_Page2 As Boolean = False
        Dim m_image_background As Image = Nothing
        ' The global copy selector is read once here. It decides both the background image and
        ' which offsets are used for the whole run.
        Dim my_copy = g_My1099Copy
        If my_copy = "Page1" Then
            ' Background images are read from a per-year folder, for example
            ' g_strReportingImagePath & "2026/B1.jpg".
            If g_strYear = 2026 Then
                ' The image is loaded only when g_strYear is 2026. The file name within the year
                ' folder depends on the copy selected.
                m_image_background = Image.FromFile(g_strReportingImagePath & "2026/B1.jpg")
            End If
            ' This draws onto the page that is current when the method starts, which holds the
            ' first two forms. Later pages get their background at the page break inside the loop.
            C1PdfDocument1.DrawImage(m_image_background, C1PdfDocument1.PageRectangle)


        ElseIf my_copy = "Page2" Then
            If g_strYear = 2026 Then
                m_image_background = Image.FromFile(g_strReportingImagePath & "2026/B2.jpg")
            End If
            C1PdfDocument1.DrawImage(m_image_background, C1PdfDocument1.PageRectangle)
            m_Double_Copy = True

        ElseIf my_copy = "Page3" Then
            If g_strYear = 2026 Then
                m_image_background = Image.FromFile(g_strReportingImagePath & "2026/B3.jpg")
            End If
            C1PdfDocument1.DrawImage(m_image_background, C1PdfDocument1.PageRectangle)

        Else
            ' Default branch: no image is loaded, so m_image_background stays Nothing, and all
            ' three flags are True. This selects the alternate offsets and draws the Corrected
            ' mark.
            m_y_space = 396
            m_Double_Copy = True
            m_1099b_Page1 = True
            m_1099b_Page2 = True
        End If

        ' Only X and Y of this rectangle change per field. The 1000 by 25 size stays the same for
        ' every DrawString call.
        Dim PageRectangle As RectangleF = C1PdfDocument1.PageRectangle
        Dim format1 As New StringFormat
        Dim objSecurity As New WELSANOR.MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {n_Font_Type, m_image_background})
        Try
            Dim m_Main_1099_Id As Long
            ' With vertical centering, text is centred in the 25-point band. A field set to Y =
            ' y+40 therefore has its text centre at about y+52.5.
            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            ' The context is disposed when the loop ends, or when an exception leaves the block
            ' for the Catch below.
            Using WindowsApplication1_db As New MyDatabaseContext(g_strConnectionString)
            Dim m_main_1099 As Object
            ' The origin is reset before the first record. Later pages reset it again at the page
            ' break.
            PageRectangle = New RectangleF(x, y, 1000, 25)
            m_Main_1099_Id = 0
            ' Starts at Rows.Fixed so header rows are never treated as records.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row is printed only when it is visible and its column 2 value is True. A
                ' hidden row that is checked is skipped, and so is a visible unchecked one.
                If CBool(C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1.Item(i, 2)) = False Then Continue For
                ' Column 1 supplies the Main_1099 key that the query below matches on Id.
                m_Main_1099_Id = C1FlexGrid1.Item(i, 1)
                ' FirstOrDefault gives Nothing when no record matches, so the row is skipped and
                ' later rows are still drawn.
                m_main_1099 = WindowsApplication1_db.Main_1099.Where(Function(a) a.Id.Equals(m_Main_1099_Id)).FirstOrDefault


                If (Not m_main_1099 Is Nothing) Then
                    ' VendorID is turned into a string before the lookup. The vendor query
                    ' compares Id against this string form.
                    Dim m_FEC_Int As String = m_main_1099.VendorID.ToString
                    Dim FirstName_LastName = String.Empty
                    Dim MiddleInit = String.Empty
                    ' The vendor is found through VendorID converted to a string. As with the query
                    ' above, a missing vendor gives Nothing and the row is skipped.
                    Dim m_Main_Vendors = WindowsApplication1_db.Main_Vendors.Where(Function(a) a.Id.Equals(m_FEC_Int)).FirstOrDefault
                    If (Not m_Main_Vendors Is Nothing) Then
                        ' The page check runs before anything is drawn, so a new page appears only
                        ' when a third record needs a slot. Records one and two use slots 0 and 1.
                        ' Record three finds the counter at 2, calls NewPage, and is drawn in slot
                        ' 0.
                        If m_Index_for_1099_Print = m_Index_for_land_portrait Then
                            m_Index_for_1099_Print = 0
                            C1PdfDocument1.NewPage()
                            PageRectangle = New RectangleF(x, y, 1000, 25)
                            If m_1099b_Page2 = True Then
                            Else
                                ' The background is redrawn on each new page for Page1, Page2 and
                                ' Page3. The default layout leaves new pages blank apart from the
                                ' field text.
                                C1PdfDocument1.DrawImage(m_image_background, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        ' Each Y is the origin, plus the box's offset within one form, plus 396
                        ' times the slot. In slot 1, this Corrected row lands at y+413.
                        PageRectangle.Y = y + 17 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 173
                        ' The mark is "X" when Corrected is true and empty otherwise. It is only
                        ' drawn when m_Double_Copy is set.
                        Print_String = IIf(m_main_1099.Corrected, "X", "")
                        If m_Double_Copy Then C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)


                        PageRectangle.X = x + 230
                        Print_String = m_main_1099.Field7
                        C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 40 + m_y_space * m_Index_for_1099_Print
                        ' Payer text comes from ht_company by integer key. Keys 1 and 2 fill the
                        ' first two payer lines, 10 points apart.
                        C1PdfDocument1.DrawString(ht_company(1), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.Y = y + 50 + m_y_space * m_Index_for_1099_Print
                        C1PdfDocument1.DrawString(ht_company(2), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.Y = y + 55 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        ' Field2 goes in the right-hand column at x+305, level with the payer
                        ' lines.
                        C1PdfDocument1.DrawString(m_main_1099.Field2, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        ' The helper receives the two empty locals and ht_company keys 3 and 4.
                        ' Whatever the locals hold afterwards is drawn at x+45 and x+195 on the
                        ' next line of the form.
                        RetrieveRoomFromAddressLine(FirstName_LastName, MiddleInit, ht_company(3), ht_company(4))


                        'FirstName + LastName, along with M.I.
                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 75 + m_y_space * m_Index_for_1099_Print
                        C1PdfDocument1.DrawString(FirstName_LastName, n_Font_Type, Brushes.Black, PageRectangle, format1)


                        PageRectangle.X = x + 195
                        C1PdfDocument1.DrawString(MiddleInit, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.Y = y + 85 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        C1PdfDocument1.DrawString(m_main_1099.Field3, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 100 + m_y_space * m_Index_for_1099_Print
                        ' Payer line from key 5 on the left and key 8 to its right, both at y+100.
                        C1PdfDocument1.DrawString(ht_company(5), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 195
                        C1PdfDocument1.DrawString(ht_company(8), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        'Debtor's Telephone No.
                        PageRectangle.X = x + 305
                        PageRectangle.Y = y + 110 + m_y_space * m_Index_for_1099_Print
                        C1PdfDocument1.DrawString(m_main_1099.Field4, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        'Account On Which Debtor Held Property
                        PageRectangle.X = x + 405
                        C1PdfDocument1.DrawString(m_main_1099.Field5, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 125 + m_y_space * m_Index_for_1099_Print
                        C1PdfDocument1.DrawString(ht_company(6), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 195
                        ' Key 7 is passed through RetrieveZipCode before drawing. Key 6 is printed
                        ' as it stands beside it.
                        C1PdfDocument1.DrawString(RetrieveZipCode(ht_company(7)), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '1a. Date of Cancellation

                        PageRectangle.Y = y + 133 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        ' Nothing is drawn when Field6 converts to zero or less, so an empty value
                        ' leaves the box blank.
                        If ToDecimal(m_main_1099.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field6), "YYYY"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        '2. CUSIP Number 
                        PageRectangle.X = x + 405
                        If ToDecimal(m_main_1099.Field9) > 0 Then
                            ' Padded to nine digits. For example, a Field9 of 12345 prints as
                            ' "000012345". The box stays blank unless the value is positive.
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field9), "000000000"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 148 + m_y_space * m_Index_for_1099_Print
                        ' Key 0 of ht_company goes on the left at y+148. The vendor's Federal ID
                        ' shares that line at x+170.
                        C1PdfDocument1.DrawString(ht_company(0), n_Font_Type, Brushes.Black, PageRectangle, format1)


                        PageRectangle.X = x + 170
                        ' The stored FederalID is decrypted through the security manager, with
                        ' g_MSGText as the second argument, before it is printed.
                        C1PdfDocument1.DrawString(objSecurity.StringDecrypt(m_Main_Vendors.FederalID, g_MSGText), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '4. Shares of Nonrestricted Common Stock Deemed Distributed to You
                        PageRectangle.Y = y + 160 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305

                        ' Field10 is printed as stored, without the positive-value check used for
                        ' the formatted amounts.
                        C1PdfDocument1.DrawString(m_main_1099.Field10, n_Font_Type, Brushes.Black, PageRectangle, format1)


                        '5. Aggregate Amount Realized Upon the Deemed Distribution and Retirement of Shares
                        PageRectangle.X = x + 405
                        If ToDecimal(m_main_1099.Field11) > 0 Then
                            ' Thousands separators and two decimals are used. For example, 1234.5
                            ' prints as "1,234.50". Zero or negative values leave the box empty.
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field11), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        'Recipient's name
                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 175 + m_y_space * m_Index_for_1099_Print
                        C1PdfDocument1.DrawString(m_Main_Vendors.VendorName, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        ' The default layout shifts this amount column by about 3 points. Field8
                        ' goes to x+368, y+173 here, against x+365, y+175 for the Page1, Page2 and
                        ' Page3 backgrounds.
                        If m_1099b_Page2 = True Then
                            '6. Aggregate Cash Distribution
                            PageRectangle.X = x + 368
                            PageRectangle.Y = y + 173 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field8
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            PageRectangle.X = x + 368
                            PageRectangle.Y = y + 184 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field18
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            '7. Capital Gain Distributions 'Long Term Capital Gain Distribution (put in here)
                            PageRectangle.X = x + 469
                            Print_String = m_main_1099.Field19
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)


                            PageRectangle.X = x + 368
                            PageRectangle.Y = y + 195 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field20
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            PageRectangle.X = x + 469
                            Print_String = m_main_1099.Field21
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        Else
                            '6. Aggregate Cash Distribution
                            PageRectangle.X = x + 365
                            ' Background layout: Field18 and Field19 share y+185. Field20 and
                            ' Field21 share y+197, in the x+365 and x+465 columns.
                            PageRectangle.Y = y + 175 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field8
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            PageRectangle.X = x + 365
                            PageRectangle.Y = y + 185 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field18
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            '7. Capital Gain Distributions 'Long Term Capital Gain Distribution (put in here)
                            PageRectangle.X = x + 465
                            PageRectangle.Y = y + 185 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field19
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            PageRectangle.X = x + 365
                            PageRectangle.Y = y + 197 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field20
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                            PageRectangle.X = x + 465
                            Print_String = m_main_1099.Field21
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If


                        'Recipient's street address 
                        RetrieveRoomFromAddressLine(FirstName_LastName, MiddleInit, m_Main_Vendors.Main_AddressInfo.Address1, m_Main_Vendors.Main_AddressInfo.Address2)
                        ' The same two locals are reused for the vendor's Address1 and Address2.
                        ' This replaces the payer values drawn earlier with what the helper leaves
                        ' for the recipient.
                        PageRectangle.Y = y + 208 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        C1PdfDocument1.DrawString(FirstName_LastName, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 228
                        C1PdfDocument1.DrawString(MiddleInit, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.Y = y + 220 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        If ToDecimal(m_main_1099.Field12) > 0 Then
                            ' Padded to twelve digits, so 987 prints as "000000000987". The box is
                            ' blank unless the value is positive.
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field12), "000000000000"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        PageRectangle.X = x + 460
                        Print_String = m_main_1099.Field22
                        C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        'City, state, and ZIP code)
                        PageRectangle.Y = y + 230 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        ' The vendor's address record supplies City here, then State and the ZIP
                        ' below. The ZIP goes through the same RetrieveZipCode helper as the
                        ' payer's.
                        C1PdfDocument1.DrawString(m_Main_Vendors.Main_AddressInfo.City, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        ' Field23 moves to x+368, y+243 in the default layout, and to x+365, y+245
                        ' over a background.
                        If m_1099b_Page2 = True Then
                            PageRectangle.X = x + 368
                            PageRectangle.Y = y + 243 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field23
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        Else
                            PageRectangle.X = x + 365
                            PageRectangle.Y = y + 245 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field23
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If


                        PageRectangle.Y = y + 257 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        C1PdfDocument1.DrawString(m_Main_Vendors.Main_AddressInfo.State, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(m_Main_Vendors.Main_AddressInfo.Zip), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '9. Federal Excise Tax Paid
                        If m_1099b_Page2 = True Then

                            ' Field30 is 2 points higher and 3 points further right in the default
                            ' layout than over a background.
                            PageRectangle.Y = y + 255 + m_y_space * m_Index_for_1099_Print
                            PageRectangle.X = x + 368
                            Print_String = m_main_1099.Field30
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        Else
                            PageRectangle.Y = y + 257 + m_y_space * m_Index_for_1099_Print
                            PageRectangle.X = x + 365
                            Print_String = m_main_1099.Field30
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If


                        PageRectangle.Y = y + 257 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 460
                        Print_String = IIf("" = "False", "", "")
                        C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        PageRectangle.X = x + 45
                        PageRectangle.Y = y + 280 + m_y_space * m_Index_for_1099_Print
                        ' The vendor's own VendorID is printed on the left at y+280, below the
                        ' recipient address block.
                        C1PdfDocument1.DrawString(m_Main_Vendors.VendorID, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        If m_1099b_Page2 = True Then
                            PageRectangle.Y = y + 280 + m_y_space * m_Index_for_1099_Print
                            PageRectangle.X = x + 257
                            'Id_No = 10. Fourth digits for Vendor ID
                            Print_String = IIf("" = "False", "", "")
                            If m_1099b_Page1 Then C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        Else

                            PageRectangle.Y = y + 286 + m_y_space * m_Index_for_1099_Print
                            PageRectangle.X = x + 253
                            'Id_No = 10. Fourth digits for Vendor ID
                            Print_String = IIf("" = "False", "", "")
                            If m_1099b_Page1 Then C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        PageRectangle.Y = y + 286 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        ' Uses the absolute value, so a negative Field13 still prints, with its
                        ' sign. For example, -75 prints as "-75.00".
                        If Math.Abs(ToDecimal(m_main_1099.Field13)) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field13), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        '12. Amount In Local Currency
                        PageRectangle.X = x + 405
                        ' The same Field13 is printed again at x+405. This copy appears only for
                        ' positive values, so -75 shows in the first box only.
                        If ToDecimal(m_main_1099.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field13), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        '14. State: 
                        PageRectangle.Y = y + 301 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        ' First of two state and local rows. Field14, Field17 and Field26 start
                        ' rows at y+301, y+328 and y+341 respectively.
                        C1PdfDocument1.DrawString(m_main_1099.Field14, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '15. State Identification Number
                        If m_1099b_Page2 = True Then
                            ' Field31 sits at x+262, y+304 in the default layout, and at x+258,
                            ' y+306 over a background.
                            PageRectangle.X = x + 262
                            PageRectangle.Y = y + 304 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field31
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        Else
                            PageRectangle.X = x + 258
                            PageRectangle.Y = y + 306 + m_y_space * m_Index_for_1099_Print
                            Print_String = m_main_1099.Field31
                            C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        '16. State Tax Withheld
                        PageRectangle.Y = y + 316 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 305
                        ' Field15 and Field16 share y+316 in the x+305 and x+405 columns. Each is
                        ' printed only when positive.
                        If ToDecimal(m_main_1099.Field15) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field15), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)

                        End If

                        '17. State Income
                        PageRectangle.X = x + 405
                        If ToDecimal(m_main_1099.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field16), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        ' 18. Local Identification Number:
                        PageRectangle.Y = y + 328 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        C1PdfDocument1.DrawString(m_main_1099.Field17, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '19. Local Tax Withheld 
                        PageRectangle.X = x + 115
                        ' Field24 is drawn as stored, while Field25 beside it is formatted and
                        ' printed only when positive.
                        C1PdfDocument1.DrawString(m_main_1099.Field24, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '20. Local Income
                        PageRectangle.X = x + 205
                        If ToDecimal(m_main_1099.Field25) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field25), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        '14. State: 
                        PageRectangle.Y = y + 341 + m_y_space * m_Index_for_1099_Print
                        PageRectangle.X = x + 45
                        ' Second state row at y+341: Field26, Field27 and the formatted Field28
                        ' fill the x+45, x+115 and x+205 columns.
                        C1PdfDocument1.DrawString(m_main_1099.Field26, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '15. State Identification Number
                        PageRectangle.X = x + 115
                        C1PdfDocument1.DrawString(m_main_1099.Field27, n_Font_Type, Brushes.Black, PageRectangle, format1)

                        '16. State Tax Withheld
                        PageRectangle.X = x + 205
                        If ToDecimal(m_main_1099.Field28) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field28), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If

                        ' Field32 sits 12 points further left in the default layout (x+358) than
                        ' over a background (x+370).
                        If m_1099b_Page2 = True Then
                            PageRectangle.X = x + 358
                        Else
                            PageRectangle.X = x + 370
                        End If

                        Print_String = m_main_1099.Field32
                        C1PdfDocument1.DrawString(Print_String, n_Font_Type, Brushes.Black, PageRectangle, format1)


                        '17. State Income
                        PageRectangle.X = x + 405
                        ' Field29 closes the second state row at x+405. Like the other amounts, it
                        ' is printed only when positive.
                        If ToDecimal(m_main_1099.Field29) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m_main_1099.Field29), "#,##0.00"), n_Font_Type, Brushes.Black, PageRectangle, format1)
                        End If


                    End If
                    ' The slot advances for every Main_1099 record that was found, including one
                    ' whose vendor lookup failed. That record's slot is left empty, and the next
                    ' record moves down or onto a new page.
                    m_Index_for_1099_Print = m_Index_for_1099_Print + 1
                End If
            Next i
            End Using
        Catch ex As Exception
            ' Any exception ends the loop at the failing record. Pages and fields drawn before it
            ' stay in the document, and the message box shows the exception text with g_MSGText as
            ' its caption.
            MsgBox("Damn it going wrongly" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
