Imports CuteDB
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports WindowsApplication_1099.WindowsApplication_1099
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Partial Module Module_PrintForms

    ''' <summary>
    ''' Draws one 1099-B per ticked, visible grid row into the caller's PDF, two per page, starting
    ''' on the page that is current on entry. Any exception ends the loop with a message box and is
    ''' not rethrown, so forms already drawn stay in the document.
    ''' </summary>
    Friend Sub PrintForm_1099_B(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim ft As New Font("Arial", 11)
        Dim rowCounter As Integer
        Dim ms As String = ""
        Dim r As RectangleF
        Dim stf As StringFormat
        rowCounter = 0
        Dim maxRowCounter As Integer = 2
        ' Vertical distance between the two form slots on a page. The second slot's fields land
        ' 396 units below the first, so row 17 becomes 413 when y is 0.
        Dim offsetY As Integer = 396
        ' Only gates the top CORRECTED text. The Blank copy leaves it false, so that text is
        ' skipped there.
        Dim fillInfo As Boolean = False
        ' Only gates the "Account number" text. It is true for Copy B and for the branch with no
        ' background image.
        Dim muted As Boolean = False
        Dim img As Image = Nothing
        ' The background is chosen by copy type and tax year. For a year with no matching case,
        ' img stays Nothing.
        If g_My1099Copy = "Blank" Then
            Select Case g_strYear
                Case 2025
                    img = Image.FromHbitmap(My.Resources.f1099b_b_25.GetHbitmap)
                Case 2024
                    img = Image.FromHbitmap(My.Resources.f1099b_b_24.GetHbitmap)
                Case 2023
                    img = Image.FromHbitmap(My.Resources.f1099b_b_23.GetHbitmap)
                Case 2022
                    img = Image.FromHbitmap(My.Resources.f1099b_b_22.GetHbitmap)
                Case 2021
                    img = Image.FromHbitmap(My.Resources.f1099b_b_21.GetHbitmap)
                Case 2020
                    img = Image.FromHbitmap(My.Resources.f1099b_b_20.GetHbitmap)
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "Copy B-For Recipient" Then
            Select Case g_strYear
                Case 2025, 2024
                    img = Nothing
                Case 2023
                    img = Nothing
                Case 2022
                    img = Image.FromHbitmap(My.Resources.f1099b_c_22.GetHbitmap)
                Case 2021
                    img = Image.FromHbitmap(My.Resources.f1099b_c_21.GetHbitmap)
                Case 2020
                    img = Image.FromHbitmap(My.Resources.f1099b_c_20.GetHbitmap)
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            offsetY = 396
            muted = True
            fillInfo = True
        ElseIf g_My1099Copy = "Copy 1-State/City/Local" Then
            Select Case g_strYear
                Case 2025
                    img = Image.FromHbitmap(My.Resources.f1099b_1_25.GetHbitmap)
                Case 2024
                    img = Image.FromHbitmap(My.Resources.f1099b_1_24.GetHbitmap)
                Case 2023
                    img = Image.FromHbitmap(My.Resources.f1099b_1_23.GetHbitmap)
                Case 2022
                    img = Image.FromHbitmap(My.Resources.f1099b_1_22.GetHbitmap)
                Case 2021
                    img = Image.FromHbitmap(My.Resources.f1099b_1_21.GetHbitmap)
                Case 2020
                    img = Image.FromHbitmap(My.Resources.f1099b_1_20.GetHbitmap)
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            offsetY = 396
            fillInfo = True
        ElseIf g_My1099Copy = "Copy 2-Payer State" Then
            Select Case g_strYear
                Case 2025
                    img = Image.FromHbitmap(My.Resources.f1099b_2_25.GetHbitmap)
                Case 2024
                    img = Image.FromHbitmap(My.Resources.f1099b_2_24.GetHbitmap)
                Case 2023
                    img = Image.FromHbitmap(My.Resources.f1099b_2_23.GetHbitmap)
                Case 2022
                    img = Image.FromHbitmap(My.Resources.f1099b_2_22.GetHbitmap)
                Case 2021
                    img = Image.FromHbitmap(My.Resources.f1099b_2_21.GetHbitmap)
                Case 2020
                    img = Image.FromHbitmap(My.Resources.f1099b_2_20.GetHbitmap)
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            offsetY = 396
            muted = False
        Else
            offsetY = 396
            fillInfo = True
            muted = True
        End If
        r = C1PdfDocument1.PageRectangle
        stf = New StringFormat
        Dim objSecurity As New WELSANOR.MainSecurityManager
        Try

            stf.LineAlignment = StringAlignment.Center
            stf.Alignment = StringAlignment.Near
            Dim dbOrg As New MyDatabaseContext(g_strConnectionString)
            r = New RectangleF(x, y, 1000, 25)
            Dim PayerID As Long = 0
            ' Starts after the fixed header rows. Column 1 holds the payer Id and column 2 holds
            ' the tick.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' Rows hidden by a filter are skipped even when ticked.
                If Not (CBool(C1FlexGrid1.Rows(i).Visible) AndAlso CBool(C1FlexGrid1(i, 2))) Then Continue For
                PayerID = C1FlexGrid1(i, 1)
                Dim qsPayerInfo As Object = (From p1099 In dbOrg.Main_1099
                                  Where p1099.Id = PayerID).First
                If Not qsPayerInfo Is Nothing Then

                    ' The vendor lookup compares the vendor Id as a string.
                    Dim vendorKey As String = qsPayerInfo.VendorId.ToString()

                    Dim qsVendorInfo = (From pv In dbOrg.Main_Vendors
                                        Where pv.Id.Equals(vendorKey)
                                       ).First
                    If Not qsVendorInfo Is Nothing Then
                        ' The page break waits until a third form is about to be drawn, so the
                        ' last page never ends up empty. Every new page except a Blank one gets
                        ' the background redrawn.
                        If rowCounter = maxRowCounter Then
                            rowCounter = 0
                            C1PdfDocument1.NewPage()
                            r = New RectangleF(x, y, 1000, 25)
                            If g_My1099Copy <> "Blank" Then
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        ' Each Y below is the form-relative row plus offsetY times the slot index,
                        ' 0 for top and 1 for bottom.
                        r.Y = y + 17 + (offsetY * rowCounter)
                        r.X = x + 173
                        ms = IIf(qsPayerInfo.Box2, "CORRECTED", "")
                        If fillInfo Then
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 231
                        ms = IIf(qsPayerInfo.Box1, "CENTER TIN-DO NOT RECEIVE", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 45 + (offsetY * rowCounter)
                        ' Company hashtable keys 1 to 4 fill four lines. Keys 5, 6 and 7 are
                        ' joined as "5, 6 7" on the fifth line, and key 0 goes on the row with the
                        ' decrypted federal ID.
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), ft, Brushes.Black, r, stf)
                        r.Y = y + 55 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(2)), ft, Brushes.Black, r, stf)

                        r.X = x + 305
                        C1PdfDocument1.DrawString(qsPayerInfo.EMPID, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 65 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(3)), ft, Brushes.Black, r, stf)

                        r.Y = y + 75 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(4)), ft, Brushes.Black, r, stf)
                        r.Y = y + 85 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7)), ft, Brushes.Black, r, stf)

                        r.X = x + 305
                        C1PdfDocument1.DrawString(qsPayerInfo.Payer_Phone, ft, Brushes.Black, r, stf)

                        r.X = x + 305
                        r.Y = y + 110 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(qsPayerInfo.Payer_Acct_Num, ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        C1PdfDocument1.DrawString(qsPayerInfo.CUSIP, ft, Brushes.Black, r, stf)
                        r.Y = y + 133 + (offsetY * rowCounter)
                        r.X = x + 305
                        ' Val reads the leading number of the text, so an empty or non-numeric
                        ' value becomes 0. Zero and negative amounts leave the box blank.
                        If Val(qsPayerInfo.FATCA) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.FATCA), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If Val(qsPayerInfo.Box11) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box11), ""), ft, Brushes.Black, r, stf)
                        End If


                        r.X = x + 45
                        r.Y = y + 160 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(ht_company(0)), ft, Brushes.Black, r, stf)
                        r.X = x + 170
                        ' The vendor's FederalID is stored encrypted and is decrypted with
                        ' g_MSGText before printing.
                        C1PdfDocument1.DrawString(objSecurity.StringDecrypt(qsVendorInfo.FederalID, g_MSGText), ft, Brushes.Black, r, stf)
                        r.X = x + 305
                        C1PdfDocument1.DrawString(qsPayerInfo.VendorTin, ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        If Val(qsPayerInfo.Box10) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box10), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 370
                        r.Y = y + 175 + (offsetY * rowCounter)
                        ' CorrectedFATCA "C" prints both this CORRECTED text and the FATCA filing
                        ' text below.
                        ms = IIf(qsPayerInfo.CorrectedFATCA = "B" Or qsPayerInfo.CorrectedFATCA = "C", "CORRECTED", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 370
                        r.Y = y + 185 + (offsetY * rowCounter)
                        ms = IIf(qsPayerInfo.FATCA_filing_req = "0" Or qsPayerInfo.CorrectedFATCA = "A" Or qsPayerInfo.CorrectedFATCA = "C", "FATCA filing requirement", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        ' Every year with a background here is above 2018, so this column always
                        ' prints for those years.
                        If g_strYear > 2018 Then
                            r.X = x + 465
                            r.Y = y + 185 + (offsetY * rowCounter)
                            ms = IIf(qsPayerInfo.VendorInCare = "1", "VENDOR IN CARE", "")
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 45
                        r.Y = y + 195 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(qsVendorInfo.VendorName), ft, Brushes.Black, r, stf)

                        r.X = x + 370
                        ms = IIf(qsPayerInfo.Box4 = 1, "F. Tax Withheld", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 465
                        ms = IIf(qsPayerInfo.Box13 = 1, "F. State Tax with.", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.Y = y + 220 + (offsetY * rowCounter)
                        r.X = x + 305
                        If Val(qsPayerInfo.Box1b) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box1b), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 465
                        ms = IIf(qsPayerInfo.Box14 = 1, "F. State/Payer’s state No.", "")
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
                        ms = IIf(qsPayerInfo.Box5 = 1, "F. Section 409A deferrals", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.Y = y + 255 + (offsetY * rowCounter)
                        r.X = x + 370
                        ms = IIf(qsPayerInfo.Box6 = 1, "F. Section 409A income", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 465
                        ms = IIf(qsPayerInfo.Box21 = 1, "FATCA", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.X = x + 45
                        r.Y = y + 268 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(qsVendorInfo.Main_AddressInfo.City & ", " + qsVendorInfo.Main_AddressInfo.State + " " + qsVendorInfo.Main_AddressInfo.Zip, ft, Brushes.Black, r, stf)
                        r.X = x + 45
                        r.Y = y + 292 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(qsVendorInfo.VendorID, ft, Brushes.Black, r, stf)

                        ms = IIf(qsPayerInfo.VendorAcctNum2 = 1, "Account number", "")
                        r.X = x + 253
                        If muted Then
                            C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 305
                        ' Unlike the other amounts, Box7 prints when it is negative as well, since
                        ' only zero is suppressed.
                        If Math.Abs(Val(qsPayerInfo.Box7)) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box7), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If Val(qsPayerInfo.Box12) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box12), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.X = x + 45
                        r.Y = y + 313 + (offsetY * rowCounter)
                        C1PdfDocument1.DrawString(CStr(qsPayerInfo.State_Inc_Tax_Wth), ft, Brushes.Black, r, stf)
                        r.X = x + 260
                        r.Y = y + 317 + (offsetY * rowCounter)
                        ms = IIf(qsPayerInfo.Box15 = 1, "Local", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)

                        r.Y = y + 328 + (offsetY * rowCounter)
                        r.X = x + 305
                        If Val(qsPayerInfo.Box8) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box8), ""), ft, Brushes.Black, r, stf)
                        End If
                        r.X = x + 405
                        If Val(qsPayerInfo.Box16) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box16), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.Y = y + 340 + (offsetY * rowCounter)
                        r.X = x + 45

                        C1PdfDocument1.DrawString(qsPayerInfo.Box17_State, ft, Brushes.Black, r, stf)
                        r.X = x + 115
                        C1PdfDocument1.DrawString(qsPayerInfo.Box17_StateTaxID, ft, Brushes.Black, r, stf)
                        r.X = x + 205
                        If Val(qsPayerInfo.Box17_StateTaxWithheld) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box17_StateTaxWithheld), ""), ft, Brushes.Black, r, stf)
                        End If

                        r.Y = y + 353 + (offsetY * rowCounter)
                        r.X = x + 45

                        C1PdfDocument1.DrawString(qsPayerInfo.Box18_State, ft, Brushes.Black, r, stf)
                        r.X = x + 115
                        C1PdfDocument1.DrawString(qsPayerInfo.Box18_StateTaxID, ft, Brushes.Black, r, stf)
                        r.X = x + 205
                        If Val(qsPayerInfo.Box18_StateTaxWithheld) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box18_StateTaxWithheld), ""), ft, Brushes.Black, r, stf)
                        End If

                        ' The Copy B background places this CORRECTED text 10 units further right
                        ' than the other copies.
                        If g_My1099Copy <> "Copy B-For Recipient" Then
                            r.X = x + 360
                        Else
                            r.X = x + 370
                        End If

                        ' SalesTotal is used as a flag here, not printed as an amount.
                        ms = IIf(qsPayerInfo.SalesTotal, "CORRECTED", "")
                        C1PdfDocument1.DrawString(ms, ft, Brushes.Black, r, stf)
                        r.X = x + 405
                        If Val(qsPayerInfo.Box_2nd_TIN) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(qsPayerInfo.Box_2nd_TIN), ""), ft, Brushes.Black, r, stf)
                        End If
                    End If
                    ' The slot is counted even when no vendor is found, so that half of the page
                    ' stays empty.
                    rowCounter += 1


                End If


            Next
        Catch ex As Exception
                MsgBox("Error in printing 1099 B file: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
