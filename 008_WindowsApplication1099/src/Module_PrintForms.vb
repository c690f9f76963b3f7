' Fills 1099-PATR forms into a C1Pdf document, three per page, one for each visible grid row whose
' column 2 is checked. For each such row, the record id in column 1 is loaded from Main_1099 and
' its vendor from Main_Vendors through one MyDatabaseContext. Company values from ht_company, the
' vendor's name, address and federal ID, and the amount fields are then drawn at fixed offsets
' from (x, y). g_My1099Copy and g_strYear pick the background image and which optional boxes are
' filled, and g_strYear also moves some fields. Fonts and images created here are queued in
' m_PrintResources so the caller can dispose them after saving.
Imports C1.C1Pdf

Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports WELSANOR
Imports System.Xml.Serialization
Imports System.Reflection
Partial Module Module_PrintForms

    ''' <summary>
    ''' Images and fonts a print drew with. Form_Print1099 disposes them after the PDF is saved.
    ''' </summary>
    Friend ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' x and y are the top-left offset of the first form on each page; every position is x or y
    ''' plus a fixed amount, with c2 times the form's slot added to Y. ht_company is read by integer
    ''' keys 0 through 7, and the page that is current when this is called receives the first form.
    ''' </summary>
    Friend Sub PrintForm_1099_PATR(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

        Dim ft1 As Font = New Font("Courier New", 11)
        Dim linecount As Integer = 0
        ' c1 is the number of forms per page and c2 the vertical distance between them; with c2 =
        ' 261 the third form (linecount 2) starts its first row at y + 17 + 522 = y + 539.
        Dim c1 As Integer = 3
        Dim c2 As Integer = 261
        ' drawBoxC controls the Corrected mark and DrawBoxC2 the Field1 text. drawBoxC22 is set
        ' only when no background image is chosen; it stops the image from being drawn on new
        ' pages and shifts Field14 for years after 2024.
        Dim drawBoxC As Boolean = False
        Dim DrawBoxC2 As Boolean = False
        Dim drawBoxC22 As Boolean = False
        Dim img As Image = Nothing

        ' The copy name is compared exactly, so any other value takes the last branch, which
        ' prints onto a blank page with spacing 263 and fills every optional box.
        If g_My1099Copy = "B Copy" Then

            ' g_strYear is converted for the subtraction, so 2023 gives 3 and the _23 image, and
            ' 2025 gives 5 and the _25 image.
            Select Case g_strYear - 2020
                Case 5, 6
                    img = My.Resources.f1099ptr_b_25
                Case 3, 4
                    img = My.Resources.f1099ptr_b_23
                Case 2
                    img = My.Resources.f1099ptr_b_22
                Case 1
                    img = My.Resources.f1099ptr_b_21
                Case 0
                    img = My.Resources.f1099ptr_b_20
            End Select
            ' The background goes onto the current page before the loop; later pages get it again
            ' when the loop adds a page.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

        ElseIf g_My1099Copy = "C-2 Copy" Then

            Select Case g_strYear - 2020
                Case 3, 4
                    img = My.Resources.f1099ptr_c_23
                Case 2
                    img = My.Resources.f1099ptr_c_22
                Case 1
                    img = My.Resources.f1099ptr_c_21
                Case 0
                    img = My.Resources.f1099ptr_c_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            drawBoxC = True
            DrawBoxC2 = True

        Else

            c2 = 263
            drawBoxC = True
            DrawBoxC2 = True
            drawBoxC22 = True

        End If

        Dim rectF1 As System.Drawing.RectangleF
        rectF1 = C1PdfDocument1.PageRectangle

        Dim sf_center As StringFormat = New System.Drawing.StringFormat
        Dim securitymgr As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {ft1, img})
        Try
            Dim tt4 As String = ""
            Dim iid As Long

            ' Despite its name, sf_center aligns text to the left and centers it only vertically
            ' within each 25-unit-high rectangle.
            sf_center.LineAlignment = StringAlignment.Center
            sf_center.Alignment = StringAlignment.Near


            ' One context serves every row and is disposed when the loop ends or an exception
            ' leaves it.
            Using db As New MyDatabaseContext(g_strConnectionString)
            ' Width 1000 and height 25 stay fixed for every string; only X and Y move.
            rectF1 = New System.Drawing.RectangleF(x, y, 1000, 25)

            iid = 0
            ' Rows below Rows.Fixed are header rows. A row prints only if it is visible, so hidden
            ' rows are skipped, and only if its column 2 value converts to True.
            For i = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1.Item(i, 2) Then
                    iid = C1FlexGrid1.Item(i, 1)

                    ' FirstOrDefault gives Nothing when no record matches, so the row is skipped
                    ' and later rows still print.
                    Dim maindata As Object = db.Main_1099.Where(Function(t) t.Id.Equals(iid)).FirstOrDefault()

                    If maindata IsNot Nothing Then

                        Dim vendid = maindata.VendorID.ToString()
                        Dim vendordata = db.Main_Vendors.Where(Function(t) t.Id.Equals(vendid)).FirstOrDefault()

                        If vendordata IsNot Nothing Then

                            ' linecount counts forms already placed on this page; when it reaches
                            ' c1 a new page starts and placement restarts at slot 0. The check
                            ' runs before drawing, so no empty trailing page is added after the
                            ' last form.
                            If linecount = c1 Then
                                linecount = 0
                                C1PdfDocument1.NewPage()
                                rectF1 = New System.Drawing.RectangleF(x, y, 1000, 25)
                                ' Without this redraw only the first page would carry the form
                                ' image.
                                If drawBoxC22 = False Then
                                    C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                                End If
                            End If

                            ' Every Y below is a fixed row offset plus c2 times the slot, so all
                            ' fields of one form shift together.
                            rectF1.Y = y + 17 + (c2 * linecount)
                            rectF1.X = x + 173
                            ' The Corrected mark is drawn only when drawBoxC is set, while the
                            ' Void mark at x + 231 is always drawn.
                            tt4 = IIf(maindata.Corrected, "X", "")

                            If drawBoxC = True Then
                                C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                            End If

                            rectF1.X = x + 231
                            tt4 = IIf(maindata.Void, "X", "")
                            C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.Y = y + 40 + (c2 * linecount)
                            rectF1.X = x + 305

                            ' Amounts print only when ToDecimal is above zero, so zero, negative or
                            ' non-numeric values leave the box empty. The format gives 1234.5 as
                            ' "1,234.50" and 0.5 as ".50".
                            If ToDecimal(maindata.Field2) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field2), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            ' For years after 2024 the full year string goes at x + 405 in the
                            ' 11-point font. For 2023 and 2024 on copies other than C-2, only the
                            ' last two digits go at x + 415 in 8-point, so "2023" prints as "23".
                            ' Earlier years draw no year.
                            If g_strYear > 2024 Then
                                Dim ft2 As Font = New Font("Courier New", 8)
                                m_PrintResources.Add(ft2)

                                rectF1.X = x + 405
                                rectF1.Y = y + 86 + (c2 * linecount)

                                C1PdfDocument1.DrawString(g_strYear, ft1, Brushes.Black, rectF1, sf_center)
                            ElseIf g_strYear > 2022 AndAlso g_My1099Copy <> "C-2 Copy" Then
                                Dim ft2 As Font = New Font("Courier New", 8)
                                m_PrintResources.Add(ft2)

                                rectF1.X = x + 415
                                rectF1.Y = y + 86 + (c2 * linecount)

                                tt4 = Mid(g_strYear, 3, 2)

                                C1PdfDocument1.DrawString(tt4, ft2, Brushes.Black, rectF1, sf_center)
                            End If

                            rectF1.X = x + 45
                            rectF1.Y = y + 45 + (c2 * linecount)

                            ' ht_company keys 1 to 4 go on rows 10 units apart in the left column
                            ' at x + 45; key 5 is followed by a line break and then keys 6 and 7
                            ' joined by a space.
                            C1PdfDocument1.DrawString(ht_company.Item(1), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.Y = y + 55 + (c2 * linecount)
                            C1PdfDocument1.DrawString(ht_company.Item(2), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.Y = y + 65 + (c2 * linecount)
                            C1PdfDocument1.DrawString(ht_company.Item(3), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 305

                            If ToDecimal(maindata.Field3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field3), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 45
                            rectF1.Y = y + 75 + (c2 * linecount)

                            C1PdfDocument1.DrawString(ht_company.Item(4), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.Y = y + 85 + (c2 * linecount)
                            C1PdfDocument1.DrawString(ht_company.Item(5) + vbCrLf + ht_company.Item(6) + " " + ht_company.Item(7), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.X = x + 305

                            If ToDecimal(maindata.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field4), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.Y = y + 112 + (c2 * linecount)
                            rectF1.X = x + 45
                            ' Key 0 and the vendor's FederalID, passed through StringDecrypt with
                            ' g_MSGText, share the row at y + 112.
                            C1PdfDocument1.DrawString(ht_company.Item(0), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 165
                            C1PdfDocument1.DrawString(securitymgr.StringDecrypt(vendordata.FederalID, g_MSGText), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 305

                            ' The column at x + 405 pairs with x + 305 on the same rows, so Field5
                            ' and Field6 print side by side.
                            If ToDecimal(maindata.Field5) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field5), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 405

                            If ToDecimal(maindata.Field6) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field6), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.X = x + 45
                            rectF1.Y = y + 138 + (c2 * linecount)

                            C1PdfDocument1.DrawString(vendordata.VendorName, ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.Y = y + 148 + (c2 * linecount)
                            rectF1.X = x + 305

                            If ToDecimal(maindata.Field7) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field7), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            rectF1.X = x + 405

                            If ToDecimal(maindata.Field8) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field8), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            ' With an empty Address2, Address1 drops to y + 173. Otherwise
                            ' Address1 stays on the y + 148 row set above and Address2 takes y +
                            ' 173.
                            If vendordata.Main_AddressInfo.Address2.Length = 0 Then
                                rectF1.X = x + 45
                                rectF1.Y = y + 173 + (c2 * linecount)
                                C1PdfDocument1.DrawString(vendordata.Main_AddressInfo.Address1, ft1, Brushes.Black, rectF1, sf_center)
                            Else
                                rectF1.X = x + 45
                                C1PdfDocument1.DrawString(vendordata.Main_AddressInfo.Address1, ft1, Brushes.Black, rectF1, sf_center)
                                rectF1.Y = y + 173 + (c2 * linecount)
                                C1PdfDocument1.DrawString(vendordata.Main_AddressInfo.Address2, ft1, Brushes.Black, rectF1, sf_center)
                            End If

                            ' Field9 prints only for years after 2018.
                            If g_strYear > 2018 Then
                                rectF1.X = x + 305

                                If ToDecimal(maindata.Field9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field9), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            End If

                            rectF1.X = x + 405

                            If ToDecimal(maindata.Field10) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field10), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 45
                            rectF1.Y = y + 195 + (c2 * linecount)

                            ' City, state and ZIP are joined as "City, State Zip" on the row at y
                            ' + 195.
                            C1PdfDocument1.DrawString(vendordata.Main_AddressInfo.City & ", " + vendordata.Main_AddressInfo.State & " " + vendordata.Main_AddressInfo.Zip, ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 305

                            If ToDecimal(maindata.Field11) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field11), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 405

                            If ToDecimal(maindata.Field12) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field12), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)
                            rectF1.X = x + 45
                            rectF1.Y = y + 220 + (c2 * linecount)

                            C1PdfDocument1.DrawString(vendordata.VendorID, ft1, Brushes.Black, rectF1, sf_center)

                            tt4 = maindata.Field1
                            rectF1.X = x + 255

                            ' Field1 appears only when DrawBoxC2 is set, that is on the C-2 copy
                            ' and the blank-page copy.
                            If DrawBoxC2 = True Then
                                C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                            End If

                            rectF1.X = x + 305

                            If ToDecimal(maindata.Field13) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(maindata.Field13), "###,###,###.00"), ft1, Brushes.Black, rectF1, sf_center)

                            tt4 = maindata.Field14

                            ' Field14 moves by year and copy: x + 455 up to 2024, then x + 449 on
                            ' the blank-page copy or x + 445 on copies with an image.
                            If g_strYear > 2024 Then

                                If drawBoxC22 = True Then
                                    rectF1.X = x + 449
                                    C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                                Else
                                    rectF1.X = x + 445
                                    C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                                End If
                            Else
                                rectF1.X = x + 455
                                C1PdfDocument1.DrawString(tt4, ft1, Brushes.Black, rectF1, sf_center)
                            End If

                        End If 'vendordata IsNot Nothing
                        ' linecount advances whenever the Main_1099 record exists, even if no
                        ' vendor was found, so a missing vendor leaves that slot on the page
                        ' empty.
                        linecount += 1
                    End If 'maindata IsNot Nothing
                End If
            Next
            End Using

        Catch ex As Exception
            ' Any exception ends the whole run after this message; forms already drawn stay in the
            ' document and later rows are not printed.
            MsgBox("Print 1099ptr Error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
