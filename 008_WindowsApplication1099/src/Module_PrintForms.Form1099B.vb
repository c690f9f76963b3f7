' Renders 1099-B forms into a C1 PDF document. The copy type in g_My1099Copy and the tax year in
' g_strYear pick a background image and two display flags. Then each ticked, visible grid row is
' turned into a Main_1099 record and its Main_Vendors record through one database context. Every
' field is drawn at a fixed position from x and y, plus offsetY times the slot index, so two forms
' share each page. The font and background image outlive this call in the shared m_PrintResources
' list.
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Partial Module Module_PrintForms

    ''' <summary>
    ''' Draws one 1099-B per ticked, visible grid row into the caller's PDF, two per page, starting
    ''' on the page that is current on entry. Any exception ends the loop with a message box and is
    ''' not rethrown, so forms already drawn stay in the document.
    ''' </summary>
    Friend Sub PrintForm_1099_B(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        ' The one 11-point Arial font is used for every field on every form.
        Dim ft As New Font("Arial", 11)
        Dim rowCounter As Integer
        Dim ms As String = ""
        Dim r As RectangleF
        Dim stf As StringFormat
        rowCounter = 0
        ' Two slots per page: rowCounter runs 0, 1, and when it reaches 2 the next form triggers
        ' NewPage and resets it to 0. With five ticked rows, forms 1 and 2 land on page one, 3 and
        ' 4 on page two, and 5 in the top slot of page three.
        Dim maxRowCounter As Integer = 2
        ' Vertical distance between the two form slots on a page. The second slot's fields land
        ' 396 units below the first, so row 17 becomes 413 when y is 0.
        Dim offsetY As Integer = 396
        ' Only gates the top CORRECTED text. The Blank copy leaves it false, so that text is
        ' skipped there.
        Dim fillInfo As Boolean = False
        ' Only gates the "Account number" text. It is true for Copy B and for the branch with no
        ' background image.
        Dim showAccountNumber As Boolean = False
        Dim img As Image = Nothing
        ' The background is chosen by copy type and tax year. For a year with no matching case,
        ' img stays Nothing.
        If g_My1099Copy = "Blank" Then
            ' g_strYear is compared with integer cases here and with integers further down, so it
            ' must convert to a whole year.
            Select Case g_strYear
                Case 2025
                    img = My.Resources.f1099b_b_25
                Case 2024
                    img = My.Resources.f1099b_b_24
                Case 2023
                    img = My.Resources.f1099b_b_23
                Case 2022
                    img = My.Resources.f1099b_b_22
                Case 2021
                    img = My.Resources.f1099b_b_21
                Case 2020
                    img = My.Resources.f1099b_b_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "Copy B-For Recipient" Then
            ' For 2023 to 2025 the Copy B branch sets img to Nothing on purpose. The IsNot Nothing
            ' check at the page break therefore draws no background on later pages.
            Select Case g_strYear
                Case 2025, 2024
                    img = Nothing
                Case 2023
                    img = Nothing
                Case 2022
                    img = My.Resources.f1099b_c_22
                Case 2021
                    img = My.Resources.f1099b_c_21
                Case 2020
                    img = My.Resources.f1099b_c_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            ' Every branch leaves offsetY at 396, so all copy types share the same slot spacing.
            offsetY = 396
            showAccountNumber = True
            fillInfo = True
        ElseIf g_My1099Copy = "Copy 1-State/City/Local" Then
            Select Case g_strYear
                Case 2025
                    img = My.Resources.f1099b_1_25
                Case 2024
                    img = My.Resources.f1099b_1_24
                Case 2023
                    img = My.Resources.f1099b_1_23
                Case 2022
                    img = My.Resources.f1099b_1_22
                Case 2021
                    img = My.Resources.f1099b_1_21
                Case 2020
                    img = My.Resources.f1099b_1_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            offsetY = 396
            fillInfo = True
        ElseIf g_My1099Copy = "Copy 2-Payer State" Then
            Select Case g_strYear
                Case 2025
                    img = My.Resources.f1099b_2_25
                Case 2024
                    img = My.Resources.f1099b_2_24
                Case 2023
                    img = My.Resources.f1099b_2_23
                Case 2022
                    img = My.Resources.f1099b_2_22
                Case 2021
                    img = My.Resources.f1099b_2_21
                Case 2020
                    img = My.Resources.f1099b_2_20
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            offsetY = 396
            showAccountNumber = False
        Else
            offsetY = 396
            fillInfo = True
            showAccountNumber = True
        End If
        ' This page-sized rectangle is replaced at 340 before any drawing, so only the later 1000
        ' by 25 rectangle is used.
        r = C1PdfDocument1.PageRectangle
        stf = New StringFormat
        ' objSecurity serves only to decrypt each vendor's FederalID.
        Dim objSecurity As New WELSANOR.MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {ft, img})
        Try

            ' Each string is vertically centred in a 25-unit-high box that starts at r.Y, so text
            ' at r.Y = 45 is centred near 57.5, and it is left-aligned at r.X.
            stf.LineAlignment = StringAlignment.Center
            stf.Alignment = StringAlignment.Near
            ' The context is disposed at End Using, including when an exception jumps to the Catch
            ' below.
            Using dbOrg As New MyDatabaseContext(g_strConnectionString)
            ' From here on only X and Y change; the 1000-wide, 25-high box stays the same for
            ' every field.
            r = New RectangleF(x, y, 1000, 25)
            Dim PayerID As Long = 0
            ' Starts after the fixed header rows. Column 1 holds the payer Id and column 2 holds
            ' the tick.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' Rows hidden by a filter are skipped even when ticked.
                If Not (CBool(C1FlexGrid1.Rows(i).Visible) AndAlso CBool(C1FlexGrid1(i, 2))) Then Continue For
                ' The grid cell converts implicitly to Long. A value that cannot convert throws,
                ' and the Catch ends the whole loop.
                PayerID = C1FlexGrid1(i, 1)
                ' qsPayerInfo is typed Object, so every FieldN and Corrected access below is
                ' resolved late, at run time. A misspelled member fails only when a form is drawn.
                Dim qsPayerInfo As Object = (From p1099 In dbOrg.Main_1099
                                  Where p1099.Id = PayerID).FirstOrDefault
                ' A missing Main_1099 row skips the grid row entirely, because rowCounter is only
                ' advanced inside this block, so it takes no slot.
                If Not qsPayerInfo Is Nothing Then

                    ' The vendor lookup compares the vendor Id as a string.
                    Dim vendorKey As String = qsPayerInfo.VendorId.ToString()

                    Dim qsVendorInfo = (From pv In dbOrg.Main_Vendors
                                        Where pv.Id.Equals(vendorKey)
                                       ).FirstOrDefault
                    If Not qsVendorInfo Is Nothing Then
                        ' The page break waits until a third form is about to be drawn, so the
                        ' last page never ends up empty. Every new page gets the background
                        ' redrawn when one was loaded.
                        If rowCounter = maxRowCounter Then
                            rowCounter = 0
                            C1PdfDocument1.NewPage()
                            r = New RectangleF(x, y, 1000, 25)
                            If img IsNot Nothing Then
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        ' Each Y below is the form-relative row plus offsetY times the slot index,
                        ' 0 for top and 1 for bottom.
                        r.Y = y + 17 + (offsetY * rowCounter)
                        r.X = x + 173
                        ' IIf converts the late-bound Corrected value to Boolean, and both results
                        ' are plain strings.
                        ms = IIf(qsPayerInfo.Corrected, "CORRECTED", "")
                        If fillInfo Then
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        ' Field7 shares the top row with the CORRECTED text, 58 units to its
                        ' right.
                        r.X = x + 231
                        ms = qsPayerInfo.Field7
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 45 + (offsetY * rowCounter)
                        ' Company hashtable keys 1 to 4 fill four lines. Keys 5, 6 and 7 are
                        ' joined as "5, 6 7" on the fifth line, and key 0 goes on the row with the
                        ' decrypted federal ID.
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), ft, Brushes.Black, r, stf)
                        r.Y = y + 55 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(2)), ft, Brushes.Black, r, stf)

                        ' Field1 sits on the second lender line (row 55), and Field2 on the fifth
                        ' (row 85), in the 305 column.
                        r.X = x + 305
                        C1PdfDocument1.DrawString(qsPayerInfo.Field1, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 65 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(3)), ft, Brushes.Black, r, stf)

                        r.Y = y + 75 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(4)), ft, Brushes.Black, r, stf)
                        r.Y = y + 85 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7)), ft, Brushes.Black, r, stf)

                        r.X = x + 305
                        C1PdfDocument1.DrawString(qsPayerInfo.Field2, ft, Brushes.Black, r, stf)

                        r.X = x + 305
                        ' Fields 3 and 4 share the 110 row, in the 305 and 405 columns; Fields 5
                        ' and 6 follow at 133 with the same columns.
                        r.Y = y + 110 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(qsPayerInfo.Field3, ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        C1PdfDocument1.DrawString(qsPayerInfo.Field4, ft, Brushes.Black, r, stf)
                        r.Y = y + 133 + (offsetY * rowCounter)
                        r.X = x + 305
                        ' An empty format string gives Format's general output with no currency
                        ' sign or grouping, so 1500 prints as "1500". Zero and negative values
                        ' leave the box blank.
                        If ToDecimal(qsPayerInfo.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field5), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If ToDecimal(qsPayerInfo.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field6), ""), ft, Brushes.Black, r, stf)
                        End If


                        r.X = x + 45
                        r.Y = y + 160 + (offsetY * rowCounter)
                        ' ht_company(0) and the decrypted FederalID share the 160 row with Field9
                        ' at column 405.
                        C1PdfDocument1.DrawString(CStr(ht_company(0)), ft, Brushes.Black, r, stf)
                        r.X = x + 170
                        ' The vendor's FederalID is stored encrypted and is decrypted with
                        ' g_MSGText before printing.
                        C1PdfDocument1.DrawString(objSecurity.StringDecrypt(qsVendorInfo.FederalID, g_MSGText), ft, Brushes.Black, r, stf)
                        r.X = x + 305
                        C1PdfDocument1.DrawString("", ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        If ToDecimal(qsPayerInfo.Field9) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field9), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 370
                        r.Y = y + 175 + (offsetY * rowCounter)
                        ms = ""
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 370
                        r.Y = y + 185 + (offsetY * rowCounter)
                        ' Only a Field10 value of exactly "0" prints the FATCA text. Any other
                        ' value, including Nothing converted to "", prints nothing.
                        ms = IIf(qsPayerInfo.Field10 = "0", "FATCA filing requirement", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        ' Every year with a background here is above 2018, so this column always
                        ' prints for those years.
                        If g_strYear > 2018 Then
                            r.X = x + 465
                            r.Y = y + 185 + (offsetY * rowCounter)
                            ms = ""
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 45
                        r.Y = y + 195 + (offsetY * rowCounter)
                        ' The vendor name starts the recipient block at row 195; Field8 and
                        ' Field18 share that row further right.
                        C1PdfDocument1.DrawString(CStr(qsVendorInfo.VendorName), ft, Brushes.Black, r, stf)

                        r.X = x + 370
                        ms = qsPayerInfo.Field8
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 465
                        ms = qsPayerInfo.Field18
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        ' Field11 and Field19 share the 220 row, and so does Address1 when a
                        ' second address line exists.
                        r.Y = y + 220 + (offsetY * rowCounter)
                        r.X = x + 305
                        If ToDecimal(qsPayerInfo.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field11), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 465
                        ms = qsPayerInfo.Field19
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        ' With no second address line, Address1 moves down to the 230 row.
                        ' Otherwise Address1 stays on the 220 row set above and Address2 takes the
                        ' 230 row.
                        If qsVendorInfo.Main_AddressInfo.Address2.Length = 0 Then
                            r.X = x + 45
                            r.Y = y + 230 + (offsetY * rowCounter)
                            C1PdfDocument1.DrawString(qsVendorInfo.Main_AddressInfo.Address1, ft, Brushes.Black, r, stf)
                        Else
                            r.X = x + 45
                            C1PdfDocument1.DrawString(qsVendorInfo.Main_AddressInfo.Address1, ft, Brushes.Black, r, stf)
                            r.Y = y + 230 + (offsetY * rowCounter)
                            C1PdfDocument1.DrawString(qsVendorInfo.Main_AddressInfo.Address2, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 370
                        r.Y = y + 245 + (offsetY * rowCounter)
                        ms = qsPayerInfo.Field20
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.Y = y + 255 + (offsetY * rowCounter)
                        r.X = x + 370
                        ms = qsPayerInfo.Field21
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 465
                        ms = qsPayerInfo.Field22
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 268 + (offsetY * rowCounter)
                        ' City, State and Zip are joined as "City, ST Zip" on row 268, below the
                        ' address lines at 220 and 230.
                        C1PdfDocument1.DrawString(qsVendorInfo.Main_AddressInfo.City & ", " + qsVendorInfo.Main_AddressInfo.State + " " + qsVendorInfo.Main_AddressInfo.Zip, ft, Brushes.Black, r, stf)
                        r.X = x + 45
                        r.Y = y + 292 + (offsetY * rowCounter)
                        ' The vendor's own VendorID string, not its database Id, is printed at row
                        ' 292.
                        C1PdfDocument1.DrawString(qsVendorInfo.VendorID, ft, Brushes.Black, r, stf)

                        ms = ""
                        r.X = x + 253
                        If showAccountNumber Then
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 305
                        ' Unlike the other amounts, Field12 is tested through Math.Abs, so a
                        ' negative value still prints, with its sign, and only zero is left blank.
                        If Math.Abs(ToDecimal(qsPayerInfo.Field12)) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field12), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If ToDecimal(qsPayerInfo.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field13), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 45
                        r.Y = y + 313 + (offsetY * rowCounter)
                        ' Field14 is drawn at row 313 and Field23 four units lower at 317, further
                        ' right.
                        C1PdfDocument1.DrawString(CStr(qsPayerInfo.Field14), ft, Brushes.Black, r, stf)
                        r.X = x + 260
                        r.Y = y + 317 + (offsetY * rowCounter)
                        ms = qsPayerInfo.Field23
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.Y = y + 328 + (offsetY * rowCounter)
                        r.X = x + 305
                        ' Fields 15 and 16 share the 328 row using the same 305 and 405 columns as
                        ' the boxes above.
                        If ToDecimal(qsPayerInfo.Field15) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field15), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If ToDecimal(qsPayerInfo.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field16), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.Y = y + 340 + (offsetY * rowCounter)
                        r.X = x + 45

                        ' Rows 340 and 353 use the same three columns, 45, 115 and 205. Row 340
                        ' carries Fields 17, 24 and 25 and row 353 carries Fields 26, 27 and 28,
                        ' with only the third column tested for a positive amount.
                        C1PdfDocument1.DrawString(qsPayerInfo.Field17, ft, Brushes.Black, r, stf)
                        r.X = x + 115
                        C1PdfDocument1.DrawString(qsPayerInfo.Field24, ft, Brushes.Black, r, stf)
                        r.X = x + 205
                        If ToDecimal(qsPayerInfo.Field25) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field25), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.Y = y + 353 + (offsetY * rowCounter)
                        r.X = x + 45

                        C1PdfDocument1.DrawString(qsPayerInfo.Field26, ft, Brushes.Black, r, stf)
                        r.X = x + 115
                        C1PdfDocument1.DrawString(qsPayerInfo.Field27, ft, Brushes.Black, r, stf)
                        r.X = x + 205
                        If ToDecimal(qsPayerInfo.Field28) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field28), ""), ft, Brushes.Black, r, stf)
                        End If

                        ' The Copy B background places this CORRECTED text 10 units further right
                        ' than the other copies.
                        If g_My1099Copy <> "Copy B-For Recipient" Then
                            r.X = x + 360
                        Else
                            r.X = x + 370
                        End If

                        ' This lower CORRECTED text is drawn for every copy type, whatever
                        ' fillInfo holds.
                        ms = IIf(qsPayerInfo.Corrected, "CORRECTED", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        ' Field29 is the last field of a slot. At row 353 in the bottom slot it
                        ' lands at y + 749.
                        If ToDecimal(qsPayerInfo.Field29) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(qsPayerInfo.Field29), ""), ft, Brushes.Black, r, stf)
                        End If
                    End If
                    ' The slot is counted even when no vendor is found, so that half of the page
                    ' stays empty.
                    rowCounter += 1


                End If


            Next
            End Using
        Catch ex As Exception
                ' The message includes ex.Message. The dialog is modal, so drawing resumes only
                ' after the user closes it, and the method then returns normally.
                MsgBox("Error in printing 1099 B file: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
