
' Renders 1099-A forms into a C1 PDF document, three per page, from the grid rows that are visible
' and checked. The caller passes an open PDF document, a page origin x and y, a hashtable of
' company lines and the grid. g_My1099Copy and g_strYear choose the background image, the slot
' spacing and which fields and year text appear. Each checked row's id is looked up in Main_1099,
' and that record's VendorID in Main_Vendors. The values are drawn at fixed offsets from x, and
' from y plus lineDist times the slot number. The font and background image are added to
' m_PrintResources rather than disposed here, so they outlive this call.
Partial Module Module_PrintForms

#Region "Print1099"

    Friend Sub PrintForm_1099_A(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim objDB As WELSANOR.MainSecurityManager
        Dim ff As Font = New Font(f_Arial, 11)
        Dim rectf As RectangleF
        Dim strTemp, strData As String
        Dim sf As StringFormat
        Dim rowCount, rowPerPage As Integer
        ' Vertical distance between the three form slots on a page; slot n starts at y + lineDist
        ' * n. With 261, the third slot (n = 2) puts its first line at y + 17 + 522 = y + 539.
        Dim lineDist As Integer = 261
        ' When True, Field5 is drawn at the top of each form; it is set for the 1099A NA 18 copy
        ' and for the branch with no background, and stays False for 1099A NA 20.
        Dim b_9495 As Boolean = False
        Dim img As Image = Nothing
        Dim objVendor As Main_Vendors

        rowCount = 0
        rowPerPage = 3
        strData = ""
        strTemp = ""

        ' Picks the background image by copy type and tax year; a year not listed in the matching
        ' Select leaves img as Nothing.
        If g_My1099Copy = "1099A NA 20" Then
            Select Case g_strYear
                Case 2025, 2026
                    img = My.Resources.f1099a_b_25
                Case 2022, 2023, 2024
                    img = My.Resources.f1099a_b_22
                Case 2021
                    img = My.Resources.f1099a_b_21
                Case 2020
                    img = My.Resources.f1099a_b_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "1099A NA 18" Then
            Select Case g_strYear
                Case 2022, 2023, 2024
                    img = My.Resources.f1099a_c_22
                Case 2021
                    img = My.Resources.f1099a_c_21
                Case 2020
                    img = My.Resources.f1099a_c_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            b_9495 = True
        Else
            ' This branch draws no background image, and its slots are spaced 263 apart instead of
            ' 261.
            lineDist = 263  'correct

            b_9495 = True
        End If

        rectf = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        objDB = New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {ff, img})
        Try
            Dim d1099Id As Long

            'Set the LineAlignment to center.
            sf.LineAlignment = StringAlignment.Center
            ' Each rectangle is 25 high with centered LineAlignment, so every text's vertical
            ' center sits 12.5 below the Y offset assigned to it.
            sf.Alignment = StringAlignment.Near

            ' The context stays open for the whole loop because each row issues two queries
            ' against it.
            Using dbWzrd As New MyDatabaseContext(g_strConnectionString)

            rectf = New RectangleF(x, y, 1000, 25)

            d1099Id = 0
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Column 2 acts as the selection flag and column 1 holds the Main_1099 id; hidden
                ' or unchecked rows are skipped without using a slot.
                If Not (C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1(i, 2)) Then Continue For
                d1099Id = C1FlexGrid1(i, 1)
                Dim file1099 As Object = (From p In dbWzrd.Main_1099 Where p.Id.Equals(d1099Id)).FirstOrDefault

                If Not file1099 Is Nothing Then
                    Dim y2 As String = file1099.VendorID.ToString()
                    objVendor = (From p In dbWzrd.Main_Vendors Where p.Id.Equals(y2)).FirstOrDefault() 'index primary key...
                    If Not objVendor Is Nothing Then
                        ' Pagination happens before drawing: slots 0, 1 and 2 fill the first page,
                        ' and the fourth record found resets rowCount and starts a new page.
                        If (rowCount = rowPerPage) Then
                            rowCount = 0
                            C1PdfDocument1.NewPage()
                            rectf = New RectangleF(x, y, 1000, 25)
                            ' The background is redrawn on each new page unless the copy type is
                            ' exactly 1099A B NA 20.
                            If g_My1099Copy <> "1099A B NA 20" Then
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        rectf.Y = y + 17 + (lineDist * (rowCount))
                        rectf.X = x + 173
                        strTemp = file1099.Field5
                        If b_9495 = True Then
                            C1PdfDocument1.DrawString(strTemp, ff, Brushes.Black, rectf, sf)
                        End If
                        rectf.X = x + 231
                        strTemp = ""
                        ' An empty string is drawn at x + 231, so nothing visible appears there.
                        C1PdfDocument1.DrawString(strTemp, ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 45
                        rectf.Y = y + 45 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(ht_company(1), ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 55 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(ht_company(2), ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 65 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(ht_company(3), ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 75 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(ht_company(4), ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 85 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), ff, Brushes.Black, rectf, sf)

                        ' Above 2024 the full year is drawn at x + 400. From 2022 to 2024, Mid
                        ' from the third character is drawn at x + 415, so 2023 prints as 23. For
                        ' 2021 and earlier no year is printed.
                        If g_strYear > 2024 Then
                            rectf.Y = y + 73 + (lineDist * (rowCount))
                            rectf.X = x + 400
                            C1PdfDocument1.DrawString(g_strYear, ff, Brushes.Black, rectf, sf)
                        ElseIf g_strYear > 2021 Then
                            'checked for tax yr 2022, 2023 and 2024
                            rectf.Y = y + 73 + (lineDist * (rowCount))
                            rectf.X = x + 415
                            C1PdfDocument1.DrawString(Mid(g_strYear, 3), ff, Brushes.Black, rectf, sf)
                        End If

                        rectf.X = x + 45
                        rectf.Y = y + 110 + (lineDist * (rowCount))
                        ' The row at y + 110 holds company entry 0, the vendor's FederalID passed
                        ' through StringDecrypt, Field1 and, when positive, Field2.
                        C1PdfDocument1.DrawString(ht_company(0), ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 165
                        C1PdfDocument1.DrawString(objDB.StringDecrypt(objVendor.FederalID, g_MSGText), ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 305
                        C1PdfDocument1.DrawString(file1099.Field1, ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 405
                        If ToDecimal(file1099.Field2) > 0 Then
                            ' The custom format pads to twelve digits, so 1500 prints as
                            ' $000,000,001,500.
                            C1PdfDocument1.DrawString(Format(ToDecimal(file1099.Field2), "$000,000,000,000"), ff, Brushes.Black, rectf, sf)
                        End If
                        rectf.X = x + 45
                        rectf.Y = y + 140 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(objVendor.VendorName, ff, Brushes.Black, rectf, sf)

                        ' For years after 2023, Field4 moves to y + 145. Otherwise it shares y +
                        ' 140 with the vendor name, because that branch leaves rectf.Y unchanged.
                        If g_strYear > 2023 Then
                            ' Tax Yr 2024 2025
                            rectf.Y = y + 145 + (lineDist * (rowCount))
                            rectf.X = x + 405
                            If ToDecimal(file1099.Field4) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(file1099.Field4), "$000,000,000,000"), ff, Brushes.Black, rectf, sf)
                            End If
                            rectf.Y = y + 170 + (lineDist * (rowCount))
                            strTemp = ""
                        Else
                            'checked for tax yr 2021, tax yr 2022 and tax yr 2023
                            rectf.X = x + 405
                            If ToDecimal(file1099.Field4) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(file1099.Field4), "$000,000,000,000"), ff, Brushes.Black, rectf, sf)
                            End If
                            rectf.Y = y + 150 + (lineDist * (rowCount))
                            strTemp = ""
                        End If
                        ' Whatever Y the year branch left (170 or 150), the empty strTemp drawn at
                        ' x + 468 shows nothing.
                        rectf.X = x + 468
                        C1PdfDocument1.DrawString(strTemp, ff, Brushes.Black, rectf, sf)
                        ' With no second address line, Address1 sits alone at y + 170. Otherwise
                        ' Address1 is at 150 and Address2 at 170, so the last street line always
                        ' lands at 170.
                        If objVendor.Main_AddressInfo.Address2.Length = 0 Then
                            rectf.X = x + 45
                            rectf.Y = y + 170 + (lineDist * (rowCount))
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, ff, Brushes.Black, rectf, sf)
                        Else
                            rectf.X = x + 45
                            rectf.Y = y + 150 + (lineDist * (rowCount))
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address1, ff, Brushes.Black, rectf, sf)
                            rectf.Y = y + 170 + (lineDist * (rowCount))
                            C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.Address2, ff, Brushes.Black, rectf, sf)
                        End If

                        rectf.X = x + 45
                        rectf.Y = y + 195 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.City & ", " & objVendor.Main_AddressInfo.State & " " & objVendor.Main_AddressInfo.Zip, ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 305
                        ' Field6, Field7 and Field8 stack at x + 305, at y + 195, 205 and 215,
                        ' beside and below the city line.
                        C1PdfDocument1.DrawString(file1099.Field6, ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 205 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(file1099.Field7, ff, Brushes.Black, rectf, sf)
                        rectf.Y = y + 215 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(file1099.Field8, ff, Brushes.Black, rectf, sf)
                        rectf.X = x + 45
                        rectf.Y = y + 220 + (lineDist * (rowCount))
                        C1PdfDocument1.DrawString(objVendor.VendorID, ff, Brushes.Black, rectf, sf)
                    End If
                    ' The slot counter advances for every Main_1099 record found, even when its
                    ' vendor is not found, so such a record leaves its slot blank.
                    rowCount = rowCount + 1
                End If
            Next
            End Using

        Catch ex As Exception
            ' Any exception stops the remaining rows and shows this message; pages already drawn
            ' stay in the document.
            MsgBox("PrintForm_1099_A..." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

#End Region

End Module
