' Draws filled-in 1098 forms into a C1 PDF document, two per page, for every grid row that is
' visible and ticked. The copy code and tax year pick the background image and decide whether the
' first corrected box is marked. Each row's id is looked up in Main_1099, and that record's
' VendorID is then looked up in Main_Vendors. Fields from both records, plus the company values in
' ht_company, are drawn at fixed offsets from the caller's x and y. The font and image are added
' to m_PrintResources rather than disposed here, because the document still needs them until it is
' saved.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Partial Module Module_PrintForms

    '*******************************************************************************************
    'prints form 1098
    '*******************************************************************************************
    Friend Sub PrintForm_1098(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        ' x and y are the top-left origin of the first form in PDF points. ht_company is read with
        ' integer keys 0 through 7. C1FlexGrid1 must hold the Main_1099 id in column 1 and a
        ' Boolean tick in column 2.
        Dim l_index As Integer
        Dim sFont As Font = New Font("Arial", 11)
        Dim sText As String = ""
        ' Slot index of the next form on the current page. It is 0 for the upper form and 1 for
        ' the lower one.
        Dim l_int As Integer = 0
        ' vertical_size is how many forms fit on one page, and horizontal_size is the vertical
        ' step between them, so every field of the lower form sits 396 points below the same field
        ' of the upper form.
        Dim vertical_size As Integer = 2
        Dim horizontal_size As Integer = 396
        Dim drawCorrectedMark As Boolean = False
        Dim l_image As Image = Nothing
        ' The copy code picks the background form image for the tax year, and l_image is kept so
        ' every later page gets the same background. Only copy C and codes other than "1B" set
        ' drawCorrectedMark, so the corrected box is filled only on those copies.
        Select Case g_My1099Copy
            Case "1B"
                Select Case g_strYear
                    ' A year not listed here leaves l_image as Nothing.
                    Case 2025, 2026
                        l_image = My.Resources.f1098_b_25
                    Case 2022, 2023, 2024
                        l_image = My.Resources.f1098_b_22
                    Case 2021
                        l_image = My.Resources.f1098_b_21
                    Case 2020
                        l_image = My.Resources.f1098_b_20
                End Select
                C1PdfDocument1.DrawImage(l_image, C1PdfDocument1.PageRectangle)
            Case "1C"
                Select Case g_strYear
                    Case 2022, 2023, 2024
                        l_image = My.Resources.f1098_c_22
                    Case 2021
                        l_image = My.Resources.f1098_c_21
                    Case 2020
                        l_image = My.Resources.f1098_c_20
                End Select
                C1PdfDocument1.DrawImage(l_image, C1PdfDocument1.PageRectangle)
                drawCorrectedMark = True
            Case Else
                drawCorrectedMark = True
        End Select

        Dim l_rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sFormat As New StringFormat()

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {sFont, l_image})
        Try
            Dim l_id As Long
            ' Centre line alignment puts each string in the middle of the 25-point-high rectangle,
            ' so each Y offset below is the top of a 25-point band.
            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near

            Using c1_context As New MyDatabaseContext(g_strConnectionString)
            ' go to start location of the first field
            l_rect = New RectangleF(x, y, 1000, 25)

            l_id = 0

            Dim l_security As New WELSANOR.MainSecurityManager

            ' Starting at Rows.Fixed skips the header rows.
            For l_index = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row prints only when it is visible and its column 2 cell evaluates to True.
                If Not (C1FlexGrid1.Rows(l_index).Visible AndAlso C1FlexGrid1(l_index, 2)) Then Continue For

                l_id = CLng(C1FlexGrid1(l_index, 1))

                ' FirstOrDefault gives Nothing when no record matches, so the row is skipped
                ' and later rows still print.
                Dim l_result_main As Object = (From c In c1_context.Main_1099 Where c.Id.Equals(l_id)).FirstOrDefault

                If l_result_main IsNot Nothing Then

                    Dim l_vendorId As String = l_result_main.VendorID.ToString

                    Dim l_result_vendors As Main_Vendors = (From c In c1_context.Main_Vendors Where c.Id.Equals(l_vendorId)).FirstOrDefault

                    If l_result_vendors IsNot Nothing Then

                        ' Page breaks are lazy: the third record finds l_int at 2, so it starts a
                        ' new page, resets to slot 0 and redraws the background (except on copy
                        ' "1A") before drawing.
                        If l_int = vertical_size Then
                            l_int = 0
                            C1PdfDocument1.NewPage()

                            'initialize
                            l_rect = New RectangleF(x, y, 1000, 25)
                            If g_My1099Copy <> "1A" Then
                                C1PdfDocument1.DrawImage(l_image, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        ' Each Y adds the slot offset. For slot 1 the corrected marks land at y +
                        ' 17 + 396 = y + 413.
                        l_rect.Y = y + 17 + horizontal_size * l_int
                        l_rect.X = x + 173
                        ' When Corrected is set, both boxes receive "X", but the one at x+173 is
                        ' drawn only when drawCorrectedMark is True. The box at x+231 is drawn on
                        ' every copy.
                        sText = IIf(l_result_main.Corrected, "X", "")
                        If drawCorrectedMark Then C1PdfDocument1.DrawString(sText, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 231
                        sText = IIf(l_result_main.Corrected, "X", "")
                        C1PdfDocument1.DrawString(sText, sFont, Brushes.Black, l_rect, sFormat)

                        l_rect.X = x + 45
                        l_rect.Y = y + 45 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(ht_company(1), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 55 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(ht_company(2), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 45
                        l_rect.Y = y + 65 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(ht_company(3), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 75 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(ht_company(4), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 85 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), sFont, Brushes.Black, l_rect, sFormat)
                        'month year on correction
                        If g_strYear > 2024 Then
                            l_rect.Y = y + 85 + horizontal_size * l_int
                            l_rect.X = x + 400
                            C1PdfDocument1.DrawString(g_strYear, sFont, Brushes.Black, l_rect, sFormat)
                        ElseIf g_strYear > 2021 Then
                            l_rect.Y = y + 85 + horizontal_size * l_int
                            l_rect.X = x + 417
                            C1PdfDocument1.DrawString(Mid(g_strYear, 3), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.X = x + 305
                        l_rect.Y = y + 113 + horizontal_size * l_int
                        ' An amount is printed only when ToDecimal gives a value above zero, so text
                        ' that is not a number leaves the box empty. It is formatted with group
                        ' separators, so 1234.5 becomes "1,234.50".
                        If ToDecimal(l_result_main.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(l_result_main.Field1), "###,###,##0.00"), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.Y = y + 142 + horizontal_size * l_int
                        l_rect.X = x + 305
                        If ToDecimal(l_result_main.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(l_result_main.Field2), "###,###,##0.00"), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.X = x + 405
                        ' Field3 is drawn as stored, with no number formatting and no zero test,
                        ' so an empty value leaves the box blank.
                        C1PdfDocument1.DrawString(l_result_main.Field3, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 45
                        l_rect.Y = y + 160 + horizontal_size * l_int
                        'payer tin
                        C1PdfDocument1.DrawString(ht_company(0), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 170
                        ' FederalID is stored encrypted and decrypted here with g_MSGText as the
                        ' key. Any failure is handled by the Catch below.
                        C1PdfDocument1.DrawString(l_security.StringDecrypt(l_result_vendors.FederalID, g_MSGText), sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 172 + horizontal_size * l_int
                        l_rect.X = x + 305
                        If ToDecimal(l_result_main.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(l_result_main.Field4), "###,###,##0.00"), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.X = x + 405
                        If ToDecimal(l_result_main.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(l_result_main.Field5), "###,###,##0.00"), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.X = x + 45
                        l_rect.Y = y + 195 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_vendors.VendorName, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 305
                        If ToDecimal(l_result_main.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(l_result_main.Field6), "###,###,##0.00"), sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.Y = y + 220 + horizontal_size * l_int
                        l_rect.X = x + 292
                        ' This Y of 209 is the one Field7 uses. With a two-line vendor address,
                        ' Address1 is also drawn at 209.
                        l_rect.Y = y + 209 + horizontal_size * l_int
                        sText = l_result_main.Field7
                        C1PdfDocument1.DrawString(sText, sFont, Brushes.Black, l_rect, sFormat)

                        ' With no Address2, Address1 moves down to 230 so the street sits directly
                        ' above the city line. Otherwise the two lines use 209 and 230. Address2
                        ' must not be Nothing, because its Length is read.
                        If l_result_vendors.Main_AddressInfo.Address2.Length = 0 Then
                            l_rect.X = x + 45
                            l_rect.Y = y + 230 + horizontal_size * l_int
                            C1PdfDocument1.DrawString(l_result_vendors.Main_AddressInfo.Address1, sFont, Brushes.Black, l_rect, sFormat)
                        Else
                            l_rect.X = x + 45
                            C1PdfDocument1.DrawString(l_result_vendors.Main_AddressInfo.Address1, sFont, Brushes.Black, l_rect, sFormat)
                            l_rect.Y = y + 230 + horizontal_size * l_int
                            C1PdfDocument1.DrawString(l_result_vendors.Main_AddressInfo.Address2, sFont, Brushes.Black, l_rect, sFormat)
                        End If
                        l_rect.X = x + 45
                        ' The city line is always at 268, whether the address has one street line
                        ' or two.
                        l_rect.Y = y + 268 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_vendors.Main_AddressInfo.City & ", " & l_result_vendors.Main_AddressInfo.State & " " & l_result_vendors.Main_AddressInfo.Zip, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 305
                        ' Field8 through Field12 stack in 10-point steps from 268 to 308 at x+305.
                        ' Each is drawn as stored.
                        C1PdfDocument1.DrawString(l_result_main.Field8, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 278 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_main.Field9, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 45
                        l_rect.Y = y + 330 + horizontal_size * l_int
                        ' The vendor's own VendorID is printed low on the form at 330.
                        C1PdfDocument1.DrawString(l_result_vendors.VendorID, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.X = x + 305
                        l_rect.Y = y + 288 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_main.Field10, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 298 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_main.Field11, sFont, Brushes.Black, l_rect, sFormat)
                        l_rect.Y = y + 308 + horizontal_size * l_int
                        C1PdfDocument1.DrawString(l_result_main.Field12, sFont, Brushes.Black, l_rect, sFormat)
                    End If
                    ' The slot advances for every Main_1099 record found, even when its vendor
                    ' lookup returns Nothing. In that case the slot is left empty, and two empty
                    ' or filled slots still trigger the next page break.
                    l_int += 1
                End If
            Next l_index
            End Using
        Catch exp As Exception
            ' Any exception, whether from the database, decryption or a Nothing value, ends the
            ' whole run after one message box. Pages already drawn stay in the document, and later
            ' rows are not printed. The Using block still disposes the context.
            MsgBox("Error occurred while building the form: " & exp.Message, vbExclamation Or vbOKOnly, g_MSGText)
            Return
        End Try

    End Sub


End Module
