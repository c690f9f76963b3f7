' Draws payer and recipient data for checked grid rows onto a C1 PDF document, two records per
' page. The background image, row spacing and some optional fields depend on the global
' g_My1099Copy, matched against resource strings, and on g_strYear. For each checked, visible grid
' row the routine loads the Main_1099 record whose Id is in column 1, then the Main_Vendors record
' matching its VendorID. It draws payer details from ht_company keys 0 to 8 alongside vendor and
' record fields, each at an offset from x and y plus RowHeight times the slot index.
Imports C1.C1Pdf
Imports System.Security.Permissions
Imports C1.Win.C1FlexGrid
Imports WELSANOR.API
Imports C1.C1Report
Imports AxAcroPDFLib
Imports C1.Win.C1Command
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Input

Partial Module Module_PrintForms


    Friend Sub PrintForm_1099_K_26(ByRef C1PdfDocument1 As C1PdfDocument, _
      ByVal x As Integer, ByVal y As Integer, _
      ByVal ht_company As Hashtable, _
      ByVal C1FlexGrid1 As C1FlexGrid)

        ' Working state shared by every record drawn in this call: iCounter is the slot on the
        ' current page (0 or 1) and RowHeight is the vertical distance between the two slots.
        Dim strText As String = ""
        Dim myFont As Font
        ' The font family comes from a resource string, so the rendered look can change without
        ' touching this code; size is fixed at 11.
        myFont = New System.Drawing.Font(GetResString(24056), 11)
        Dim iCounter As Integer = 0
        Dim iCounter_max As Integer = 2
        Dim RowHeight As Integer = 396
        Dim addHeight As Integer = -15 'Decrease y value to print last 4 lines fine
        Dim bPrintOnGreenCopy As Boolean = False
        Dim bPrintVendorAddress As Boolean = False
        Dim imgBack As Image = Nothing

        'Graphics 
        If g_My1099Copy = GetResString(24070) Then
            ' A background image is loaded only when g_strYear is 2026; for any other year imgBack
            ' stays Nothing.
            Select Case g_strYear
                Case 2026
                    imgBack = System.Drawing.Image.FromFile(g_strReportingImagePath & GetResString(24086))
            End Select
            C1PdfDocument1.DrawImage(imgBack, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = GetResString(24120) Then
            Select Case g_strYear
                Case 2026
                    imgBack = System.Drawing.Image.FromFile(g_strReportingImagePath & GetResString(24136))

            End Select
            C1PdfDocument1.DrawImage(imgBack, C1PdfDocument1.PageRectangle)
            ' Field1 is drawn only when this flag is set, which happens in this branch and in the
            ' final Else branch.
            bPrintOnGreenCopy = True
        ElseIf g_My1099Copy = GetResString(24170) Then
            Select Case g_strYear
                Case 2026
                    imgBack = System.Drawing.Image.FromFile(g_strReportingImagePath & GetResString(24186))

            End Select
            C1PdfDocument1.DrawImage(imgBack, C1PdfDocument1.PageRectangle)
        Else
            ' The path with no background image shifts everything up 15 units and uses slots 415
            ' apart instead of 396. Example: the second slot's first row lands at y-15+17+415 =
            ' y+417 rather than y+413.
            y = y + addHeight
            RowHeight = 415
            bPrintOnGreenCopy = True
            bPrintVendorAddress = True
        End If

        'Draw a form
        Dim r As RectangleF
        r = C1PdfDocument1.PageRectangle
        ' One StringFormat is reused for every DrawString call, so changing its alignment affects
        ' every field on the form.
        Dim fmt As StringFormat = New StringFormat()

        Dim SecureData As New WELSANOR.MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {myFont, imgBack})
        Try
            Dim CompanyImage As String
            Dim Address2Name As String

            ' With a 25-high box and centered line alignment, each field's text is vertically
            ' centered about 12.5 units below the r.Y set for it.
            fmt.LineAlignment = StringAlignment.Center 'Align text to center
            fmt.Alignment = StringAlignment.Near
            ' The database context lives only for this loop; all queries for every record run
            ' through it, and an exception inside disposes it before the Catch runs.
            Using db As New MyDatabaseContext(g_strConnectionString)
            ' Only X and Y of r are changed from here on, so every field is drawn into a 1000 by
            ' 25 box anchored at the last X and Y assigned.
            r = New System.Drawing.RectangleF(x, y, 1000, 25)

            'Build Vendor info
            Dim intVendorLine As Integer
            Dim vendorRID As Long = 0


            For intVendorLine = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Rows that are hidden or whose column 2 converts to False are skipped; a column-2
                ' value CBool cannot convert raises an exception that ends the whole loop through
                ' the Catch.
                If Not (C1FlexGrid1.Rows(intVendorLine).Visible AndAlso CBool(C1FlexGrid1.Item(intVendorLine, 2))) Then Continue For
                vendorRID = C1FlexGrid1.Item(intVendorLine, 1)
                Dim vndColl As System.Data.Linq.Table(Of Main_1099) = db.Main_1099
                ' Looks up the Main_1099 record by the Id held in grid column 1.
                Dim m1099 As Object = (From cRec In vndColl Where cRec.Id.Equals(vendorRID)).First
                If (m1099 IsNot Nothing) Then

                    'retrieve additional fields for this proc not in FlexGrid
                    Dim RowType As String = m1099.VendorID.ToString
                    CompanyImage = String.Empty
                    Address2Name = String.Empty

                    'Store current Vendor information
                    Dim vndRec As Main_Vendors = (From c In db.Main_Vendors Where c.Id.Equals(RowType)).FirstOrDefault
                    If (vndRec IsNot Nothing) Then


                        'Print vendor information on the current page
                        If iCounter = iCounter_max Then
                            iCounter = 0
                            C1PdfDocument1.NewPage()
                            r = New System.Drawing.RectangleF(x, y, 1000, 25)

                            ' The background is redrawn on each new page unless the copy type
                            ' equals the resource string 24252 or no image was loaded.
                            If g_My1099Copy <> GetResString(24252) AndAlso imgBack IsNot Nothing Then
                                C1PdfDocument1.DrawImage(imgBack, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        ' Every Y in this block is a base offset plus RowHeight * iCounter.
                        ' Example with RowHeight 396: slot 0 puts this row at y+17, slot 1 at
                        ' y+413.
                        r.Y = y + 17 + (RowHeight * iCounter)
                        r.X = x + 173
                        strText = m1099.Field1
                        If bPrintOnGreenCopy Then C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)


                        r.X = x + 230
                        strText = m1099.Field25
                        C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)


                        'CompanyName
                        r.X = x + 45
                        r.Y = y + 40 + (RowHeight * iCounter)
                        'May need to break up company name
                        C1PdfDocument1.DrawString(ht_company(1), myFont, Brushes.Black, r, fmt)

                        r.Y = y + 50 + (RowHeight * iCounter)
                        r.X = x + 305
                        ' Val yields 0 for non-numeric text, so nothing is drawn unless Corrected
                        ' parses to a positive number, printed with "#0" (e.g. 1 becomes "1").
                        If Val(m1099.Corrected) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(m1099.Corrected), "#0"), myFont, Brushes.Black, r, fmt)
                        End If

                        'CompanyAddress
                        Call RetrieveRoomFromAddressLine(CompanyImage, Address2Name, ht_company(3), ht_company(4))
                        r.X = x + 45
                        r.Y = y + 63 + (RowHeight * iCounter)
                        C1PdfDocument1.DrawString(CompanyImage, myFont, Brushes.Black, r, fmt)
                        r.X = x + 195
                        C1PdfDocument1.DrawString(Address2Name, myFont, Brushes.Black, r, fmt)

                        r.Y = y + 80 + (RowHeight * iCounter)
                        r.X = x + 405
                        C1PdfDocument1.DrawString(CStr(g_strYear), myFont, Brushes.Black, r, fmt)

                        'Amount Withheld for Federal tax
                        r.X = x + 305
                        ' Amounts print only when positive; "#000.00" pads to three integer
                        ' digits, so 5.5 prints as "005.50" and 1234.5 as "1234.50".
                        If ToDecimal(m1099.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field3), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        'CompanyState
                        r.X = x + 45
                        r.Y = y + 87 + (RowHeight * iCounter)
                        C1PdfDocument1.DrawString(ht_company(5), myFont, Brushes.Black, r, fmt)

                        r.X = x + 195
                        C1PdfDocument1.DrawString(ht_company(8), myFont, Brushes.Black, r, fmt)

                        r.Y = y + 105 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field4), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        r.X = x + 395
                        C1PdfDocument1.DrawString(m1099.Field5, myFont, Brushes.Black, r, fmt)
                        r.X = x + 445
                        C1PdfDocument1.DrawString(m1099.Field6, myFont, Brushes.Black, r, fmt)

                        'CompanyZip
                        r.X = x + 45
                        r.Y = y + 110 + (RowHeight * iCounter)
                        C1PdfDocument1.DrawString(ht_company(6), myFont, Brushes.Black, r, fmt)
                        r.X = x + 195
                        ' The payer zip passes through RetrieveZipCode before drawing, while
                        ' ht_company(6) on the same row is drawn unchanged.
                        C1PdfDocument1.DrawString(RetrieveZipCode(ht_company(7)), myFont, Brushes.Black, r, fmt)

                        r.X = x + 45
                        r.Y = y + 185 + (RowHeight * iCounter)
                        C1PdfDocument1.DrawString(ht_company(0), myFont, Brushes.Black, r, fmt)

                        r.X = x + 170
                        ' The vendor's FederalID is stored encrypted and is decrypted with
                        ' g_MSGText as the key only at draw time; it shares the y+185 row with
                        ' ht_company(0).
                        C1PdfDocument1.DrawString(SecureData.StringDecrypt(vndRec.FederalID, g_MSGText), myFont, Brushes.Black, r, fmt)

                        ' The Y assignments in this block are not in ascending order; each
                        ' DrawString uses the last r.Y set, so moving an assignment moves every
                        ' field after it.
                        r.Y = y + 134 + (RowHeight * iCounter)
                        r.X = x + 305
                        C1PdfDocument1.DrawString(m1099.Field7, myFont, Brushes.Black, r, fmt)
                        r.X = x + 405
                        C1PdfDocument1.DrawString(m1099.Field8, myFont, Brushes.Black, r, fmt)

                        r.Y = y + 145 + (RowHeight * iCounter)
                        r.X = x + 145
                        strText = m1099.Field26
                        C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)


                        r.X = x + 268
                        strText = m1099.Field27
                        C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)

                        r.Y = y + 160 + (RowHeight * iCounter)
                        r.X = x + 145
                        strText = m1099.Field28
                        C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)

                        r.X = x + 268
                        strText = ""
                        C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)


                        r.X = x + 305
                        ' Corrected is drawn a second time here at y+160, besides the y+50
                        ' position above.
                        If Val(m1099.Corrected) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(m1099.Corrected), "#0"), myFont, Brushes.Black, r, fmt)
                        End If
                        'Payer State No
                        r.Y = y + 185 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field9) > 0 Then
                            ' "#000" drops decimals and pads to three digits, so 7 prints as
                            ' "007".
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field9), "#000"), myFont, Brushes.Black, r, fmt)
                        End If

                        r.X = x + 405
                        If ToDecimal(m1099.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field10), "#000"), myFont, Brushes.Black, r, fmt)
                        End If

                        'Recipient's Name
                        r.Y = y + 215 + (RowHeight * iCounter)
                        r.X = x + 45
                        C1PdfDocument1.DrawString(vndRec.VendorName, myFont, Brushes.Black, r, fmt)

                        'RecipientAddress
                        Call RetrieveRoomFromAddressLine(CompanyImage, Address2Name, vndRec.Main_AddressInfo.Address1, vndRec.Main_AddressInfo.Address2)
                        r.Y = y + 241 + (RowHeight * iCounter)
                        r.X = x + 45
                        C1PdfDocument1.DrawString(CompanyImage, myFont, Brushes.Black, r, fmt)
                        r.X = x + 228
                        C1PdfDocument1.DrawString(Address2Name, myFont, Brushes.Black, r, fmt)

                        'Rent
                        r.Y = y + 210 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field11), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        r.X = x + 405
                        If ToDecimal(m1099.Field12) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field12), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        r.Y = y + 233 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field13), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        r.X = x + 405
                        If ToDecimal(m1099.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field14), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        r.Y = y + 257 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field15) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field15), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        r.X = x + 405
                        If ToDecimal(m1099.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field16), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        'Recipient's City
                        r.X = x + 45
                        r.Y = y + 268 + (RowHeight * iCounter)
                        C1PdfDocument1.DrawString(vndRec.Main_AddressInfo.City, myFont, Brushes.Black, r, fmt)

                        'Recipient's State
                        r.Y = y + 290 + (RowHeight * iCounter)
                        r.X = x + 45
                        C1PdfDocument1.DrawString(vndRec.Main_AddressInfo.State, myFont, Brushes.Black, r, fmt)
                        r.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(vndRec.Main_AddressInfo.Zip), myFont, Brushes.Black, r, fmt)

                        r.Y = y + 280 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field17), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        'Fishing BoatProceeds
                        r.X = x + 405
                        If ToDecimal(m1099.Field18) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field18), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        r.Y = y + 305 + (RowHeight * iCounter)
                        r.X = x + 305
                        If ToDecimal(m1099.Field19) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field19), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If
                        r.X = x + 405
                        If ToDecimal(m1099.Field20) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field20), "#000.00"), myFont, Brushes.Black, r, fmt)
                        End If

                        'Account Number
                        r.X = x + 560
                        strText = ""
                        If bPrintVendorAddress Then C1PdfDocument1.DrawString(strText, myFont, Brushes.Black, r, fmt)


                        r.Y = y + 315 + (RowHeight * iCounter)
                        r.X = x + 45
                        C1PdfDocument1.DrawString(m1099.Field21, myFont, Brushes.Black, r, fmt)

                        'Vendor_Code
                        r.Y = y + 338 + (RowHeight * iCounter)
                        r.X = x + 45
                        C1PdfDocument1.DrawString(vndRec.VendorID, myFont, Brushes.Black, r, fmt)


                        ' The copy type selects which amounts fill the bottom rows: one branch
                        ' draws Field22 to Field24 and Field29 to Field31, the other draws only
                        ' Field32.
                        If (g_My1099Copy = GetResString(25276)) Then

                            r.Y = y + 335 + (RowHeight * iCounter)
                            r.X = x + 305
                            If ToDecimal(m1099.Field22) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field22), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If
                            'Direct Sales
                            r.X = x + 405
                            If ToDecimal(m1099.Field23) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field23), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            ' x + 45 + 460 puts this third column at x+505, right of the x+305 and
                            ' x+405 columns.
                            r.X = x + 45 + 460
                            If ToDecimal(m1099.Field24) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field24), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.Y = y + 350 + (RowHeight * iCounter)
                            r.X = x + 305
                            If ToDecimal(m1099.Field29) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field29), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.X = x + 405
                            If ToDecimal(m1099.Field30) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field30), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.X = x + 45 + 460
                            If ToDecimal(m1099.Field31) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field31), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If
                        Else
                            r.Y = y + 328 + (RowHeight * iCounter)
                            r.X = x + 305
                            If ToDecimal(m1099.Field32) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(m1099.Field32), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.X = x + 405
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.X = x + 45 + 460
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.Y = y + 342 + (RowHeight * iCounter)
                            r.X = x + 305
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If
                            r.X = x + 405
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                            r.X = x + 45 + 460
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "#000.00"), myFont, Brushes.Black, r, fmt)
                            End If

                        End If

                    End If 'If (vndRec IsNot Nothing) Then

                    ' The slot advances for every Main_1099 record found, even when its vendor
                    ' lookup returned Nothing, so such a record leaves its slot blank.
                    iCounter = iCounter + 1

                End If 'If (m1099 IsNot Nothing) Then

            Next
            End Using

        Catch ex As Exception
            ' Any exception stops the remaining rows; pages already drawn stay in the document,
            ' and the message is a resource prefix followed by the exception text.
            MsgBox(GetResString(25818) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub



End Module
