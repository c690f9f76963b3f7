' Fills 1099-INT forms into a C1 PDF document by drawing text at fixed offsets, relative to the
' caller's x and y, on top of a background image chosen per copy and tax year. The global
' g_My1099Copy picks the background image and sets the copy flags that decide which optional
' fields are printed, while g_strYear picks the image and the format of the year box. Each
' checked, visible grid row is looked up in Main_1099 and then Main_Vendors through one database
' context, and each record fills one of two slots per page, with a new page started when both are
' used. Company details come from ht_company, and the font and image are handed to
' m_PrintResources so they stay alive until the PDF is saved.
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices.Marshal
Imports C1.C1Pdf
Imports C1.C1Preview
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module Module_PrintForms
    ''' <summary>
    ''' Draws onto the current page of C1PdfDocument1, so the caller must already have a page open.
    ''' Grid column 1 holds the Main_1099 Id and column 2 the print check box.
    ''' </summary>
    Friend Sub PrintForm_1099_INT(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        Dim ft As New Font("Courier New", 11)
        Dim i_rowNumber As Integer = 0
        ' Two forms per page, with slot n shifted down by row_height * n. For example, the
        ' CORRECTED line is at y+17 in slot 0 and at y+17+396 = y+413 in slot 1.
        Dim NUM_ROWS_PER_PAGE As Integer = 2
        Dim row_height As Integer = 396
        ' Copy flags set by the Select below. Copy A enables the CORRECTED text, copy B enables
        ' Field22, and CopyC suppresses background images on later pages and moves Field1 and
        ' Field22 from x+252 to x+257.
        Dim bHave_copy_A As Boolean = False
        Dim bHave_copy_B As Boolean = False
        Dim newImage As System.Drawing.Image = Nothing
        Dim bHave_CopyC As Boolean = False
        ' Each known copy code draws its year's image across the whole first page. The Case Else
        ' branch draws no image and turns on all three flags.
        Select Case g_My1099Copy
            Case "1099-INT-B"
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        newImage = My.Resources.f1099int_b_24
                    Case 2023, 2022
                        newImage = My.Resources.f1099int_b_22
                    Case 2021
                        newImage = My.Resources.f1099int_b_21
                    Case 2020
                        newImage = My.Resources.f1099int_b_20
                End Select
                C1PdfDocument1.DrawImage(newImage, C1PdfDocument1.PageRectangle)
            Case "1099-INT-C"
                Select Case g_strYear
                    Case 2023, 2022
                        newImage = My.Resources.f1099int_c_22
                    Case 2021
                        newImage = My.Resources.f1099int_c_21
                    Case 2020
                        newImage = My.Resources.f1099int_c_20
                End Select
                C1PdfDocument1.DrawImage(newImage, C1PdfDocument1.PageRectangle)
                bHave_copy_A = True
                bHave_copy_B = True
            Case "1099-INT-1"
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        newImage = My.Resources.f1099int_1_24
                    Case 2023, 2022
                        newImage = My.Resources.f1099int_1_22
                    Case 2021
                        newImage = My.Resources.f1099int_1_21
                    Case 2020
                        newImage = My.Resources.f1099int_1_20
                End Select
                C1PdfDocument1.DrawImage(newImage, C1PdfDocument1.PageRectangle)
                bHave_copy_A = True
            Case "1099-INT-2"
                Select Case g_strYear
                    Case 2024, 2025, 2026
                        newImage = My.Resources.f1099int_2_24
                    Case 2023, 2022
                        newImage = My.Resources.f1099int_2_22
                    Case 2021
                        newImage = My.Resources.f1099int_2_21
                    Case 2020
                        newImage = My.Resources.f1099int_2_20
                End Select
                C1PdfDocument1.DrawImage(newImage, C1PdfDocument1.PageRectangle)
            Case Else
                row_height = 396
                bHave_copy_A = True
                bHave_copy_B = True
                bHave_CopyC = True
        End Select

        Dim bkplaneRect As RectangleF
        bkplaneRect = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat
        Dim oSecurityMTS As New WELSANOR.MainSecurityManager
        Dim sValue As String = ""
        Dim sValue_B As String = ""
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {ft, newImage})
        Try
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near
            ' One context serves every lookup in the loop and is disposed when the loop ends or an
            ' exception leaves it.
            Using dbTest As New MyDatabaseContext(g_strConnectionString)
            Dim theobject_1099 As Object
            Dim thevendor_1099 As Main_Vendors
            ' A 1000 x 25 box is used for every string. Only its X and Y move, and because
            ' LineAlignment is Center, each Y is the vertical middle of a 25-unit band.
            bkplaneRect = New RectangleF(x, y, 1000, 25)
            Dim l_Main_1099_ID As Long = 0

            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Rows that are hidden or not checked jump to the deadend label just before Next,
                ' so they use no slot.
                If Not (C1FlexGrid1.Rows(i).Visible AndAlso CBool(C1FlexGrid1(i, 2))) Then
                    GoTo deadend
                End If
                l_Main_1099_ID = CLng(C1FlexGrid1(i, 1))
                theobject_1099 = (From row In dbTest.Main_1099 Where row.Id.Equals(l_Main_1099_ID) Select row).FirstOrDefault

                If Not theobject_1099 Is Nothing Then
                    ' The vendor key is compared as a string against Main_Vendors.Id.
                    Dim s_Main_Vendor_ID As String = theobject_1099.VendorID.ToString

                    thevendor_1099 = (From row In dbTest.Main_Vendors Where row.Id.Equals(s_Main_Vendor_ID) Select row).FirstOrDefault
                    If Not thevendor_1099 Is Nothing Then
                        ' When both slots are used, a new page is started and the rectangle is
                        ' reset. The background is redrawn on that page unless CopyC is set, so
                        ' the Case Else output stays plain text on every page.
                        If i_rowNumber = NUM_ROWS_PER_PAGE Then
                            i_rowNumber = 0
                            C1PdfDocument1.NewPage()
                            bkplaneRect = New RectangleF(x, y, 1000, 25)
                            If bHave_CopyC = False Then
                                C1PdfDocument1.DrawImage(newImage, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        bkplaneRect.Y = y + 17 + row_height * i_rowNumber
                        bkplaneRect.X = x + 173
                        ' CORRECTED is drawn only on copies that set bHave_copy_A, while VOID is
                        ' drawn on every copy.
                        sValue = IIf(theobject_1099.Corrected, "CORRECTED", "")
                        If bHave_copy_A = True Then
                            C1PdfDocument1.DrawString(sValue, ft, Brushes.Black, bkplaneRect, stringFormat)
                        End If
                        bkplaneRect.X = x + 231
                        sValue = IIf(theobject_1099.Void, "VOID", "")
                        C1PdfDocument1.DrawString(sValue, ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 45 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(ht_company.Item(1), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 305
                        bkplaneRect.Y = y + 52 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(theobject_1099.Field2, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 55 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(ht_company.Item(2), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 65 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(ht_company.Item(3), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 75 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(ht_company.Item(4), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 85 + row_height * i_rowNumber
                        ' Company items 5, 6 and 7 are joined on one line as "item5,item6 item7".
                        ' Item 0 is printed separately further down, at y+160.
                        C1PdfDocument1.DrawString(ht_company.Item(5) + "," + ht_company.Item(6) + " " + ht_company.Item(7), ft, Brushes.Black, bkplaneRect, stringFormat)
                        ' The year box is filled only after 2021. From 2024 on the full year is
                        ' drawn at x+420, while 2022 and 2023 draw Mid(g_strYear, 3) at x+430, so
                        ' 2022 prints as "22".
                        If g_strYear > 2021 Then
                            bkplaneRect.Y = y + 85 + row_height * i_rowNumber
                            If g_strYear > 2023 Then
                                bkplaneRect.X = x + 420
                                C1PdfDocument1.DrawString(g_strYear, ft, Brushes.Black, bkplaneRect, stringFormat)
                            Else
                                bkplaneRect.X = x + 430
                                C1PdfDocument1.DrawString(Mid(g_strYear, 3), ft, Brushes.Black, bkplaneRect, stringFormat)
                            End If
                        End If

                        bkplaneRect.X = x + 305
                        bkplaneRect.Y = y + 87 + row_height * i_rowNumber
                        ' Amounts are drawn only when they are greater than zero, so zero or
                        ' negative values leave the box empty. The format groups thousands with
                        ' two decimals, so 1234.5 prints as "1,234.50".
                        If ToDecimal(theobject_1099.Field3) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field3)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 120 + row_height * i_rowNumber
                        bkplaneRect.X = x + 305
                        If ToDecimal(theobject_1099.Field4) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field4)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 160 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(ht_company.Item(0), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 165
                        ' The vendor's FederalID is passed through StringDecrypt with g_MSGText
                        ' before it is drawn.
                        C1PdfDocument1.DrawString(oSecurityMTS.StringDecrypt(thevendor_1099.FederalID, g_MSGText), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 305
                        If ToDecimal(theobject_1099.Field5) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field5)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 185 + row_height * i_rowNumber

                        If ToDecimal(theobject_1099.Field6) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field6)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 405
                        If ToDecimal(theobject_1099.Field7) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field7)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 195 + row_height * i_rowNumber
                        C1PdfDocument1.DrawString(thevendor_1099.VendorName, ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 208 + row_height * i_rowNumber
                        bkplaneRect.X = x + 305
                        If ToDecimal(theobject_1099.Field8) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field8)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 405
                        If ToDecimal(theobject_1099.Field9) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field9)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.Y = y + 220 + row_height * i_rowNumber
                        ' With no second address line, Address1 moves down to y+230. Otherwise
                        ' Address1 stays at y+220 and Address2 takes y+230.
                        If thevendor_1099.Main_AddressInfo.Address2.Length = 0 Then
                            bkplaneRect.X = x + 45
                            bkplaneRect.Y = y + 230 + row_height * i_rowNumber
                            C1PdfDocument1.DrawString(thevendor_1099.Main_AddressInfo.Address1, ft, Brushes.Black, bkplaneRect, stringFormat)
                        Else
                            bkplaneRect.X = x + 45
                            C1PdfDocument1.DrawString(thevendor_1099.Main_AddressInfo.Address1, ft, Brushes.Black, bkplaneRect, stringFormat)
                            bkplaneRect.Y = y + 230 + row_height * i_rowNumber
                            C1PdfDocument1.DrawString(thevendor_1099.Main_AddressInfo.Address2, ft, Brushes.Black, bkplaneRect, stringFormat)
                        End If
                        bkplaneRect.Y = y + 245 + row_height * i_rowNumber

                        bkplaneRect.X = x + 305

                        If ToDecimal(theobject_1099.Field10) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field10)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 405

                        If ToDecimal(theobject_1099.Field11) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field11)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 268 + row_height * i_rowNumber
                        ' City, state and zip are joined as "City, State Zip" and drawn at y+268.
                        C1PdfDocument1.DrawString(thevendor_1099.Main_AddressInfo.City + ", " + thevendor_1099.Main_AddressInfo.State + " " + thevendor_1099.Main_AddressInfo.Zip, ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 280 + row_height * i_rowNumber

                        bkplaneRect.X = x + 305

                        If ToDecimal(theobject_1099.Field12) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field12)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 405

                        If ToDecimal(theobject_1099.Field13) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field13)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.Y = y + 303 + row_height * i_rowNumber
                        ' Field1 is drawn on every copy. Only its X depends on CopyC.
                        sValue = theobject_1099.Field1
                        If bHave_CopyC = True Then
                            bkplaneRect.X = x + 257
                        Else
                            bkplaneRect.X = x + 252
                        End If
                        C1PdfDocument1.DrawString(sValue, ft, Brushes.Black, bkplaneRect, stringFormat)
                        ' Field14 is printed only for years after 2015, so older years leave this
                        ' box empty.
                        If g_strYear > 2015 Then
                            bkplaneRect.X = x + 305
                            If ToDecimal(theobject_1099.Field14) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field14)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        End If
                        bkplaneRect.X = x + 405
                        If ToDecimal(theobject_1099.Field15) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field15)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.Y = y + 328 + row_height * i_rowNumber
                        sValue = theobject_1099.Field22
                        If bHave_CopyC = True Then
                            bkplaneRect.X = x + 257
                        Else
                            bkplaneRect.X = x + 252
                        End If
                        ' Field22 shares the row at y+328 with Fields 16, 17 and 18, but it
                        ' appears only when bHave_copy_B is set.
                        If bHave_copy_B = True Then C1PdfDocument1.DrawString(sValue, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 385
                        C1PdfDocument1.DrawString(theobject_1099.Field16, ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 410
                        C1PdfDocument1.DrawString(theobject_1099.Field17, ft, Brushes.Black, bkplaneRect, stringFormat)
                        bkplaneRect.X = x + 500
                        If ToDecimal(theobject_1099.Field18) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field18)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 45
                        bkplaneRect.Y = y + 340 + row_height * i_rowNumber
                        ' The vendor's own VendorID is drawn at y+340, alongside Fields 19 to 21
                        ' and the Field23 amount.
                        C1PdfDocument1.DrawString(thevendor_1099.VendorID, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 285
                        C1PdfDocument1.DrawString(theobject_1099.Field19, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 385
                        C1PdfDocument1.DrawString(theobject_1099.Field20, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 410
                        C1PdfDocument1.DrawString(theobject_1099.Field21, ft, Brushes.Black, bkplaneRect, stringFormat)

                        bkplaneRect.X = x + 500
                        If ToDecimal(theobject_1099.Field23) > 0 Then C1PdfDocument1.DrawString(Format(CDbl(ToDecimal(theobject_1099.Field23)), "##,###,###,##0.00"), ft, Brushes.Black, bkplaneRect, stringFormat)

                    End If
                    ' The slot counter advances once for each Main_1099 record found, and the next
                    ' qualifying row then uses the next slot or triggers the page break above.
                    i_rowNumber = i_rowNumber + 1

                End If
' Target of the skip in the row filter. Execution falls through to Next, so skipped rows leave
' i_rowNumber and the page unchanged.
deadend:
            Next
            End Using

        Catch ex As Exception

            ' Any exception ends the whole loop, and everything drawn before it stays in the
            ' document. The message is prefixed with the form name and uses g_MSGText as the box
            ' title.
            MsgBox("Error(1099-INT): " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

End Module
