' Lays out one record per slot, three slots per page, on a PDF for each grid row that is visible
' and ticked. Copy B and Copy C draw a year-specific background image on every page; any other
' copy setting draws text only, with a slightly larger slot spacing. For each row, the id in grid
' column 1 is looked up in Main_1099 and then its vendor in Main_Vendors. The values from
' ht_company, the record and the vendor are drawn at fixed offsets from (x, y), moved down by
' Y_ADJ for each slot already used on the page.
Partial Module Module_PrintForms
    Friend Sub PrintForm_1099_Q(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, _
                                                ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)


        Dim font_07 As New Font("Arial", 11)
        Dim font_08 As New Font("Arial", 8)
        Dim num_of_pages As Integer = 0
        ' num_of_pages counts slots used on the current page, not pages; reaching this value
        ' starts a new page.
        Dim RECORDS_PER_PAGE As Integer = 3
        ' The slot step is 261 points for Copy B and Copy C. For example, the third slot
        ' (num_of_pages = 2) draws its first row at y + 17 + 522.
        Dim Y_ADJ As Integer = 119 + 83 + 6 + 50 + 2 + 1

        Dim myStr As String = ""
        ' bView only decides whether Field4 is drawn: it is set for Copy C and for the text-only
        ' case, but not for Copy B.
        Dim bView = False
        Dim bmp As Image = Nothing

        Select Case Utility.g_My1099Copy
            Case "Copy B"
                Select Case Utility.g_strYear
                    ' Only these years pick a background image; other years leave bmp as Nothing.
                    Case 2019, 2020, 2021, 2022, 2023, 2024
                        bmp = My.Resources.f1099q_b_24
                    Case Else
                End Select
                C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            Case "Copy C"
                Select Case Utility.g_strYear
                    Case 2019, 2020, 2021, 2022, 2023, 2024
                        bmp = My.Resources.f1099q_c_24
                    Case Else
                End Select
                C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
                bView = True
            ' Text-only output draws no background and needs 263 points per slot to line up.
            Case Else
                Y_ADJ = 263
                bView = True
        End Select

        Dim rc As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat
        Dim objSecurity As New WELSANOR.MainSecurityManager()


        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {font_07, font_08, bmp})
        Try

            Dim id_1099 As Long
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            Using db As New MyDatabaseContext(Utility.g_strConnectionString)
            ' Each text cell is 1000 wide and 25 tall and is centred vertically by sf, so each Y
            ' below marks a line's middle.
            rc = New RectangleF(x, y, 1000, 25)

            id_1099 = 0

            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Column 2 is the tick flag and is converted implicitly to Boolean; unticked or
                ' hidden rows use no slot.
                If C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1(i, 2) Then
                    id_1099 = C1FlexGrid1(i, 1)

                    ' First throws when no record matches the id; the Catch below then stops the
                    ' whole run, and rows already drawn stay in the document.
                    Dim varClient As Object = db.Main_1099.Where(Function(c) c.Id.Equals(id_1099)).First()
                    If varClient IsNot Nothing Then

                        Dim id_Vendor As String = varClient.VendorID.ToString

                        Dim varClientBilling = db.Main_Vendors.Where(Function(c) c.Id.Equals(id_Vendor)).FirstOrDefault()
                        ' When the vendor is missing nothing is drawn, but the slot is still
                        ' counted further down, so it stays blank.
                        If varClientBilling IsNot Nothing Then

                            ' The page break happens just before a fourth record would be placed.
                            ' The background is redrawn because each new page starts empty.
                            If (num_of_pages = RECORDS_PER_PAGE) Then
                                num_of_pages = 0
                                C1PdfDocument1.NewPage()
                                rc = New RectangleF(x, y, 1000, 25)

                                If Not (Utility.g_My1099Copy = "Plain Paper") AndAlso bmp IsNot Nothing Then C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

                            End If

                            ' Every Y in the block adds Y_ADJ * num_of_pages, so all fields of one
                            ' record shift together into its slot.
                            rc.Y = y + 17 + Y_ADJ * num_of_pages
                            rc.X = x + 173 + 0
                            myStr = varClient.Field4
                            If (bView) Then C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)


                            rc.X = x + 231 + 0
                            myStr = varClient.Field5
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)


                            rc.X = x + 45 + 0
                            rc.Y = y + 40 + 5 + Y_ADJ * num_of_pages
                            ' ht_company keys 1 to 4 fill successive name and address lines, and
                            ' keys 5 to 7 are joined as "city, state zip" on the next line.
                            C1PdfDocument1.DrawString(ht_company(1), font_07, Brushes.Black, rc, sf)

                            rc.X = x + 305 + 0
                            rc.Y = y + 50 + Y_ADJ * num_of_pages
                            ' Amounts are rounded to whole numbers by the "0" format, so 1234.56
                            ' prints as 1235; zero or negative amounts leave the box empty.
                            If (ToDecimal(varClient.Field1) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(varClient.Field1), "0"), font_07, Brushes.Black, rc, sf)

                            rc.X = x + 45 + 0
                            rc.Y = y + 50 + 5 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(ht_company(2), font_07, Brushes.Black, rc, sf)

                            rc.Y = y + 50 + 15 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(ht_company(3), font_07, Brushes.Black, rc, sf)

                            rc.Y = y + 40 + 30 + 5 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(ht_company(4), font_07, Brushes.Black, rc, sf)

                            rc.Y = y + 95 - 10 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), font_07, Brushes.Black, rc, sf)


                            rc.X = x + 305 + 0
                            If (ToDecimal(varClient.Field2) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(varClient.Field2), "0"), font_07, Brushes.Black, rc, sf)
                            ' The two-digit year suffix is printed in the smaller font only on
                            ' image copies after 2018; for example, a year of 2024 gives
                            ' Mid(...,3,2) = "24".
                            If (Utility.g_strYear > 2018 AndAlso Utility.g_My1099Copy <> "Plain Paper") Then
                                rc.X = x + 419 + 0
                                rc.Y = y + 85 + 1 + Y_ADJ * num_of_pages
                                myStr = Mid(Utility.g_strYear, 3, 2)
                                C1PdfDocument1.DrawString(myStr, font_08, Brushes.Black, rc, sf)
                            End If

                            rc.X = x + 45 + 0
                            rc.Y = y + 100 + 0 + 10 + Y_ADJ * num_of_pages
                            ' ht_company key 0 shares this row with the vendor's federal ID drawn
                            ' at the next X.
                            C1PdfDocument1.DrawString(ht_company(0), font_07, Brushes.Black, rc, sf)
                            rc.X = x + 165 + 0
                            ' FederalID is stored encrypted and is decrypted with g_MSGText passed
                            ' as the second argument before it is printed.
                            C1PdfDocument1.DrawString(objSecurity.StringDecrypt(varClientBilling.FederalID, Module_MSG.g_MSGText), font_07, Brushes.Black, rc, sf)

                            rc.X = x + 305 + 0
                            If (ToDecimal(varClient.Field3) > 0) Then C1PdfDocument1.DrawString(Format(ToDecimal(varClient.Field3), "0"), font_07, Brushes.Black, rc, sf)


                            myStr = varClient.Field6
                            ' Field6 and Field7 share this right-hand column; Field7 is drawn
                            ' lower on the same X.
                            rc.X = x + 45 + 0 + 432 - 8
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)

                            myStr = varClient.Field7
                            rc.Y = y + 125 + 11 + 0 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)


                            rc.X = x + 45 + 0
                            rc.Y = y + 125 + 15 + 0 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(varClientBilling.VendorName, font_07, Brushes.Black, rc, sf)

                            rc.Y = y + 135 + 12 + Y_ADJ * num_of_pages
                            myStr = varClient.Field8
                            rc.X = x + 45 + 272 + 0
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)

                            myStr = ""
                            rc.X = x + 45 + 324 + 0
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)

                            myStr = ""
                            rc.X = x + 45 + 324 + 0
                            rc.Y = y + 160 + 0 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(myStr, font_07, Brushes.Black, rc, sf)

                            ' With a single address line, Address1 sits at offset 170; with two,
                            ' Address1 moves up to 150 and Address2 takes 170, keeping the city
                            ' line at 195 fixed.
                            If (varClientBilling.Main_AddressInfo.Address2.Length = 0) Then
                                rc.X = x + 45 + 0
                                rc.Y = y + 165 + 5 + Y_ADJ * num_of_pages
                                C1PdfDocument1.DrawString(varClientBilling.Main_AddressInfo.Address1, font_07, Brushes.Black, rc, sf)
                            Else
                                rc.X = x + 45 + 0
                                rc.Y = y + 145 + 5 + Y_ADJ * num_of_pages
                                C1PdfDocument1.DrawString(varClientBilling.Main_AddressInfo.Address1, font_07, Brushes.Black, rc, sf)

                                rc.Y = y + 165 + 5 + Y_ADJ * num_of_pages
                                C1PdfDocument1.DrawString(varClientBilling.Main_AddressInfo.Address2, font_07, Brushes.Black, rc, sf)
                            End If

                            rc.Y = y + 190 + 5 + Y_ADJ * num_of_pages
                            C1PdfDocument1.DrawString(varClientBilling.Main_AddressInfo.City + ", " + varClientBilling.Main_AddressInfo.State + " " + varClientBilling.Main_AddressInfo.Zip, font_07, Brushes.Black, rc, sf)

                            rc.Y = y + 220 + Y_ADJ * num_of_pages
                            ' VendorID is printed as the last line of the slot, at offset 220.
                            C1PdfDocument1.DrawString(varClientBilling.VendorID, font_07, Brushes.Black, rc, sf)

                        End If

                        ' The slot count rises for every ticked row that finds a record, whether
                        ' or not its vendor was found.
                        num_of_pages += 1
                    End If
                End If
            Next
            End Using

        Catch ex As Exception
            ' Any failure, not only an overflow, is reported here with the same prefix, and the
            ' remaining rows are skipped.
            MsgBox("Overflow:" + ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        End Try


    End Sub

End Module
