' Draws a tax form section into a C1 PDF document for each selected grid row, with up to three
' sections stacked on each page. For each visible, checked row, the code loads the matching
' Main_1099 record and its vendor through a database context. It then writes the payer fields from
' ht_company, the vendor's name, address and decrypted federal ID, and the record's amount and
' text fields, all at fixed offsets from (x, y). The global copy setting decides whether a
' background image is drawn and which row spacing is used. The font and image are queued in
' m_PrintResources so they stay alive until the document is saved.
Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Imports System.Data.SqlServerCe
Imports WELSANOR


Partial Module Module_PrintForms

    ''' <summary>
    ''' Grid column 1 holds the Main_1099 Id and column 2 the selection flag. The ht_company keys 0,
    ''' 1 and 3 through 7 supply the payer block. Pages are appended to C1PdfDocument1, and every
    ''' position is an offset from x and y.
    ''' </summary>
    Friend Sub PrintForm_1098_T_26(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        Dim fontReport_data As Font = New Font(eHJNYN113(17188), 11)
        Dim row As Integer = 0
        ' Three sections fit on a page. When the counter reaches this value it resets to 0 and a
        ' new page starts.
        Dim max_row As Integer = 3
        ' This is the vertical distance between stacked sections. For example, row 1 puts the
        ' first line at y+17+261 = y+278.
        Dim row_height As Integer = 261
        Dim blnUseProvidedFormForTaxYear As Boolean = False
        Dim fs As Image = Nothing
        Dim rec As System.Drawing.RectangleF
        Dim strData As String = ""
        Dim sf As StringFormat
        Dim strOutput As String = ""

        ' On the matching copy setting, the background image is drawn on the first page, the
        ' spacing stays 261 and the flag stays False. Otherwise no image is drawn, the spacing
        ' becomes 263 and the flag enables the extra marker drawn at X+173.
        If g_My1099Copy = eHJNYN113(17202) Then
            Select Case g_strYear
                Case 2026
                    fs = Image.FromFile(g_strReportingImagePath & eHJNYN113(17218))
            End Select
            C1PdfDocument1.DrawImage(fs, C1PdfDocument1.PageRectangle)
        Else
            row_height = 263
            blnUseProvidedFormForTaxYear = True
        End If

        rec = C1PdfDocument1.PageRectangle
        sf = New StringFormat()
        ' This instance is only used to decrypt each vendor's FederalID with g_MSGText.
        Dim objSecurity As WELSANOR.MainSecurityManager = New WELSANOR.MainSecurityManager()

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {fontReport_data, fs})
        Try
            ' Text is centred vertically inside each 25-unit-high rectangle and aligned to the
            ' left.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            Using db As New MyDatabaseContext(g_strConnectionString)

            ' The 1000 by 25 size is kept for every draw; only X and Y change per field.
            rec = New System.Drawing.RectangleF(x, y, 1000, 25)
            Dim lngId As Long = 0

            ' The loop starts after the fixed header rows and skips any row that is hidden or
            ' whose column 2 converts to False.
            For gridRow As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If Not (C1FlexGrid1.Rows(gridRow).Visible AndAlso CBool(C1FlexGrid1(gridRow, 2))) Then
                    Continue For
                End If

                lngId = CLng(C1FlexGrid1(gridRow, 1))

                ' The record is looked up by the Id taken from grid column 1.
                Dim objMain_1099 As Object = db.Main_1099.Where(Function(z) z.Id.Equals(lngId)).First()
                If objMain_1099 Is Nothing = False Then
                    Dim strVendorID As String = objMain_1099.VendorID.ToString

                    Dim strFirstAddress As String = String.Empty
                    Dim strSecondAdress As String = String.Empty

                    ' The vendor is matched by comparing the record's VendorID text with the
                    ' vendor Id.
                    Dim objVendor As Main_Vendors = db.Main_Vendors.Where(Function(z) z.Id.Equals(strVendorID)).FirstOrDefault()
                    If objVendor Is Nothing = False Then

                        ' The check runs before drawing, so the fourth drawn section opens page
                        ' two at row 0 and the page redraws fs when the copy setting differs from
                        ' this comparison value.
                        If (row = max_row) Then
                            row = 0
                            C1PdfDocument1.NewPage()
                            rec = New System.Drawing.RectangleF(x, y, 1000, 25)
                            If g_My1099Copy <> eHJNYN113(17284) Then
                                C1PdfDocument1.DrawImage(fs, C1PdfDocument1.PageRectangle)
                            End If

                        End If
                        ' Every Y in a section is y plus a field offset plus row_height times row.
                        ' For example, the third section with spacing 261 places this line at
                        ' y+17+522.
                        rec.Y = y + 17 + (row_height * row)

                        rec.X = x + 173
                        ' The corrected marker can appear at two X positions: at 173 only when the
                        ' flag is True, and at 231 on every section.
                        strOutput = IIf(objMain_1099.Corrected, eHJNYN113(17334), "")
                        If blnUseProvidedFormForTaxYear = True Then
                            C1PdfDocument1.DrawString(strOutput, fontReport_data, Brushes.Black, rec, sf)
                        End If

                        ''CORRECTED
                        rec.X = x + 231
                        strOutput = IIf(objMain_1099.Corrected, eHJNYN113(17362), "")
                        C1PdfDocument1.DrawString(strOutput, fontReport_data, Brushes.Black, rec, sf)

                        ''PAYERS name,street address, city or town, state, or foreign province, and ZIP or foreign postal code
                        rec.X = x + 45
                        rec.Y = y + 40 + (row_height * row)
                        C1PdfDocument1.DrawString(ht_company(1), fontReport_data, Brushes.Black, rec, sf)

                        ''amount paid mortage
                        rec.Y = y + 50 + (row_height * row)
                        rec.X = x + 305
                        ' ToDecimal turns non-numeric text into 0, so zero, negative or unparsable
                        ' amounts leave the box blank.
                        If ToDecimal(objMain_1099.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field1), eHJNYN113(17400)), fontReport_data, Brushes.Black, rec, sf)
                        End If

                        RetrieveRoomFromAddressLine(strFirstAddress, strSecondAdress, ht_company(3), ht_company(4))

                        ''STREET ADDRESS
                        rec.X = x + 45
                        rec.Y = y + 64 + (row_height * row)
                        C1PdfDocument1.DrawString(strFirstAddress, fontReport_data, Brushes.Black, rec, sf)

                        rec.X = x + 220
                        C1PdfDocument1.DrawString(strSecondAdress, fontReport_data, Brushes.Black, rec, sf)

                        ''CITY
                        rec.Y = y + 88 + (row_height * row)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(ht_company(5), fontReport_data, Brushes.Black, rec, sf)

                        ''STATE
                        rec.X = x + 145
                        C1PdfDocument1.DrawString(ht_company(6), fontReport_data, Brushes.Black, rec, sf)

                        ''ZIP
                        rec.X = x + 217
                        C1PdfDocument1.DrawString(RetrieveZipCode(ht_company(7)), fontReport_data, Brushes.Black, rec, sf)

                        rec.Y = y + 122 + (row_height * row)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(ht_company(0), fontReport_data, Brushes.Black, rec, sf)

                        rec.X = x + 165
                        ' The federal ID is stored encrypted and is decrypted only when it is
                        ' drawn.
                        C1PdfDocument1.DrawString(objSecurity.StringDecrypt(objVendor.FederalID, g_MSGText), fontReport_data, Brushes.Black, rec, sf)

                        ''Mortgage Interest Received From Payers(S) / Borrower(S) (See instructions on back)
                        rec.Y = y + 145 + (row_height * row)
                        rec.X = x + 305
                        ' Field1 is drawn a second time here, at a lower box, with its own format
                        ' string.
                        If ToDecimal(objMain_1099.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field1), eHJNYN113(17438)), fontReport_data, Brushes.Black, rec, sf)

                        End If

                        rec.X = x + 405
                        If ToDecimal(objMain_1099.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field4), eHJNYN113(17476)), fontReport_data, Brushes.Black, rec, sf)
                        End If

                        ''NAME
                        rec.X = x + 45
                        rec.Y = y + 149 + (row_height * row)
                        C1PdfDocument1.DrawString(objVendor.VendorName, fontReport_data, Brushes.Black, rec, sf)

                        ' The same two variables are reused and are overwritten here with the
                        ' vendor's split address lines.
                        RetrieveRoomFromAddressLine(strFirstAddress, strSecondAdress, objVendor.Main_AddressInfo.Address1, objVendor.Main_AddressInfo.Address2)

                        ''Street Address
                        rec.X = x + 45
                        rec.Y = y + 169 + (row_height * row)
                        C1PdfDocument1.DrawString(strFirstAddress, fontReport_data, Brushes.Black, rec, sf)

                        rec.X = x + 220
                        C1PdfDocument1.DrawString(strSecondAdress, fontReport_data, Brushes.Black, rec, sf)

                        'CITY
                        rec.Y = y + 194 + (row_height * row)
                        rec.X = x + 45
                        C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.City, fontReport_data, Brushes.Black, rec, sf)

                        ''STATE
                        rec.X = x + 145
                        C1PdfDocument1.DrawString(objVendor.Main_AddressInfo.State, fontReport_data, Brushes.Black, rec, sf)

                        ''ZIP
                        rec.X = x + 217
                        C1PdfDocument1.DrawString(RetrieveZipCode(objVendor.Main_AddressInfo.Zip), fontReport_data, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        If ToDecimal(objMain_1099.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field5), eHJNYN113(17514)), fontReport_data, Brushes.Black, rec, sf)
                        End If

                        'BOX11
                        rec.Y = y + 195 + (row_height * row)
                        ' Field7, Field8 and Field9 are drawn as raw text, with no numeric check
                        ' or formatting.
                        strOutput = objMain_1099.Field7
                        rec.X = x + 468
                        C1PdfDocument1.DrawString(strOutput, fontReport_data, Brushes.Black, rec, sf)

                        'VENDOR NAME/ADDRESS
                        rec.X = x + 45
                        rec.Y = y + 218 + (row_height * row)
                        ' VendorID is printed in the name and address area below the vendor's city
                        ' line.
                        C1PdfDocument1.DrawString(objVendor.VendorID, fontReport_data, Brushes.Black, rec, sf)

                        'BOX14
                        strOutput = objMain_1099.Field8
                        rec.X = x + 45 + 223
                        C1PdfDocument1.DrawString(strOutput, fontReport_data, Brushes.Black, rec, sf)

                        'BOX15
                        strOutput = objMain_1099.Field9
                        rec.X = x + 45 + 323
                        C1PdfDocument1.DrawString(strOutput, fontReport_data, Brushes.Black, rec, sf)

                        rec.X = x + 405
                        ' Like the other amounts, Field6 is drawn only when it converts to a value
                        ' greater than zero.
                        If ToDecimal(objMain_1099.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field6), eHJNYN113(17670)), fontReport_data, Brushes.Black, rec, sf)

                        End If

                    End If
                    ' The slot counter advances for every found record, even when no vendor
                    ' matched, so that section's space stays empty.
                    row = row + (1)

                End If

            Next
            End Using

        Catch ex As Exception
            ' Any exception ends the whole loop, but sections already drawn remain in the
            ' document.
            MsgBox(eHJNYN113(17676) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
