' Renders 1099-MISC forms into a C1 PDF document, two forms per page, from the rows checked in a
' C1FlexGrid. PrintForm_1099_MISC_22 first picks a blank-form image for the chosen copy and tax
' year and draws it as the page background. It also sets flags that decide whether the first
' corrected box and the footer label are printed. It then reads each checked row's 1099 id and
' loads that Main_1099 entry and its vendor from the database. Payer data from ht_company, vendor
' data and the entry's numbered fields are drawn at fixed offsets from x and y, with the second
' form on a page shifted down by RowInc.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Module Module_PrintForms

    ''' <summary>
    ''' x and y are the top-left origin of the first form on each page, and every field sits at a
    ''' fixed offset from them plus RowInc times the form's slot. ht_company is read by the integer
    ''' keys 0 to 8 and 12. C1FlexGrid1 supplies the 1099 id in column 1 and a checked flag in
    ''' column 2.
    ''' </summary>
    Friend Sub PrintForm_1099_MISC_22(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

        Dim BoxName As String = ""

        'Font
        Dim myFont As New Font("Arial", 11)

        'Print Number of rows
        Dim i As Integer = 0
        ' i counts the forms already drawn on the current page, and MaxLines caps it. With
        ' MaxLines 2, slots 0 and 1 fill a page and the third form triggers NewPage.
        Dim MaxLines As Integer = 2
        ' RowInc is the vertical distance between the two forms on a page. With 396, a field at y
        ' + 45 lands at y + 45 in slot 0 and at y + 441 in slot 1.
        Dim RowInc As Integer = 396
        ' YPos is used only in the Case Else branch, where it moves the origin up by 5.
        Dim YPos As Integer = -5

        Dim drawFirstCorrectedMark As Boolean = False
        Dim ReportCFlag As Boolean = False
        ' img stays Nothing in the Case Else branch, and for the Vista copy in any year but 2025.
        ' The new-page code checks for Nothing before redrawing it.
        Dim img As Image = Nothing

        ' The copy name picks the background image. Copies B, 1 and 2 use their 2025 image in 2025
        ' and the 22 image otherwise. Copy C always uses its 22 image, and the Vista copy has only
        ' a 2025 image.
        Select Case Utility.g_My1099Copy

            Case "B-Single Rec Scan-DorlaNo" 'SrcB
                If Utility.g_strYear = 2025 Then
                    img = My.Resources.f1099msc_25_b
                Else
                    img = My.Resources.f1099msc_b_22
                End If
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Copy C is the only listed copy that sets both flags, so it prints the first
            ' corrected mark and the footer label.
            Case "C-Original Single Rec-DorlaNo" 'SrcC
                If Utility.g_strYear = 2022 Then
                    img = My.Resources.f1099msc_c_22
                End If
                img = My.Resources.f1099msc_c_22
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                ' drawFirstCorrectedMark turns on the first corrected mark. ReportCFlag turns on the copy label in
                ' the footer.
                drawFirstCorrectedMark = True
                ReportCFlag = True

            Case "1-Copy 1 for State Tax Dept-FF" 'Src1
                If Utility.g_strYear = 2025 Then
                    img = My.Resources.f1099msc_25_1
                Else
                    img = My.Resources.f1099msc_1_22
                End If
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                drawFirstCorrectedMark = True

            ' Copy 2 leaves both flags False, so neither the first corrected mark nor the footer
            ' label is printed for it.
            Case "2-Copy 2 for Recipients Federal Income Tax Return-FF" 'Src2
                If Utility.g_strYear = 2025 Then
                    img = My.Resources.f1099msc_25_2
                Else
                    img = My.Resources.f1099msc_2_22
                End If
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            Case "vB-Single Rec Scan-Vista" 'SrcB-Vista
                If Utility.g_strYear = 2025 Then
                    img = My.Resources.f1099msc_25_b
                End If
                If img IsNot Nothing Then C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Any other copy name, including the A-Original copy tested later, gets no background
            ' image, so only the data is printed. The origin also moves up 5, and forms are spaced
            ' 400 apart instead of 396.
            Case Else
                y += YPos
                RowInc = 400
                drawFirstCorrectedMark = True
                ReportCFlag = True

        End Select

        'Print Form Value [INFORMATION RETURN]
        Dim oPrintRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As New StringFormat
        ' Used only to decrypt each vendor's federal ID before it is drawn.
        Dim o_MainSecurityManager As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {myFont, img})
        Try
            Dim ml_1099_id As Long

            ' Each draw fills a 25-high box whose top is the field's Y, with text centred
            ' vertically and left-aligned. A Y offset therefore marks the top of a text band, not
            ' a baseline.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            ' One database context serves every row and is disposed when the loop ends, including
            ' when an exception leaves the block.
            Using DB As New MyDatabaseContext(Utility.g_strConnectionString)

            oPrintRect = New RectangleF(x, y, 1000, 25)

            ml_1099_id = 0
            ' Starting at Rows.Fixed skips the grid's header rows.
            For RowIdx As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Only visible rows whose column 2 converts to True are printed, so hidden or
                ' unchecked rows take no page slot.
                If Not (C1FlexGrid1.Rows(RowIdx).Visible AndAlso CBool(C1FlexGrid1(RowIdx, 2))) Then Continue For
                ml_1099_id = CLng(C1FlexGrid1(RowIdx, 1))    '1099_id

                ' First throws when no Main_1099 row has this id. The Catch below then shows the
                ' message, and no later rows are printed.
                Dim entry As Object = (From a In DB.Main_1099
                                    Where a.Id.Equals(ml_1099_id)).First

                If Not entry Is Nothing Then

                    Dim ml_Vendor_id As String = entry.VendorID.ToString

                    ' The vendor lookup uses FirstOrDefault, so a missing vendor skips all drawing
                    ' for this entry. i is still incremented below, which leaves that slot blank.
                    Dim vendor As Main_Vendors = (From a In DB.Main_Vendors
                                              Where a.Id.Equals(ml_Vendor_id)).FirstOrDefault
                    If Not vendor Is Nothing Then

                        ' The third form starts a new page. Each page needs its own blank form
                        ' underneath, so the template, when one was loaded, is drawn again unless
                        ' the copy is the "A-Original" one.
                        If MaxLines = i Then
                            i = 0
                            C1PdfDocument1.NewPage()
                            oPrintRect = New RectangleF(x, y, 1000, 25)
                            If Utility.g_My1099Copy <> "A-Original State and Federal To IRS" AndAlso img IsNot Nothing Then
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        'Correction
                        oPrintRect.Y = y + 17 + (RowInc * i)
                        oPrintRect.X = x + 173
                        BoxName = IIf(entry.Corrected, "X", "")
                        ' The first mark is gated by drawFirstCorrectedMark. The second corrected box is always
                        ' drawn.
                        If drawFirstCorrectedMark Then C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        '(2nd Corrected Box)
                        oPrintRect.X = x + 231
                        BoxName = IIf(entry.Corrected, "X", "")
                        C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        oPrintRect.X = x + 45

                        ' The payer lines from ht_company keys 1 to 5 step down 10 points each,
                        ' from y + 45 to y + 85.
                        oPrintRect.Y = y + 45 + (RowInc * i)
                        C1PdfDocument1.DrawString(ht_company(1), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        oPrintRect.X = x + 305
                        ' ToDecimal gives 0 for empty or non-numeric text, so blank, zero and negative
                        ' amounts print nothing. "#,###.00" turns 1234.5 into "1,234.50" and 0.5
                        ' into ".50".
                        If ToDecimal(entry.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field2), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If

                        oPrintRect.X = x + 45
                        oPrintRect.Y = y + 55 + (RowInc * i)
                        C1PdfDocument1.DrawString(ht_company(2), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        oPrintRect.Y = y + 65 + (RowInc * i)
                        C1PdfDocument1.DrawString(ht_company(3), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        oPrintRect.Y = y + 75 + (RowInc * i)
                        C1PdfDocument1.DrawString(ht_company(4), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)


                        oPrintRect.Y = y + 85 + (RowInc * i)
                        ' Keys 5 and 6 are joined with nothing between them, and key 7 follows
                        ' after a single space.
                        C1PdfDocument1.DrawString(ht_company(5) + "" + ht_company(6) + " " + ht_company(7), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        oPrintRect.Y = y + 85 + (RowInc * i)
                        ' From 2025 on, the full year is printed at x + 400. Earlier years print
                        ' only the characters from the third one on at x + 417, so 2024 becomes
                        ' "24".
                        If Utility.g_strYear > 2024 Then
                            'Year new-style value (4 digits)
                            oPrintRect.X = x + 400
                            C1PdfDocument1.DrawString(Utility.g_strYear.ToString(), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        Else
                            'Year old-style value (2 digits)
                            oPrintRect.X = x + 417
                            C1PdfDocument1.DrawString(Mid(Utility.g_strYear, 3), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If

                        ' Field3 shares the y + 85 line with the year, in the x + 305 column.
                        oPrintRect.X = x + 305
                        If ToDecimal(entry.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field3), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If

                        'Payer's Federal ID
                        oPrintRect.X = x + 45
                        ' The Y set here also serves Field4 and Field5 beside it, at x + 305 and x
                        ' + 405.
                        oPrintRect.Y = y + 110 + (RowInc * i)
                        C1PdfDocument1.DrawString(ht_company(8), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        'Box 2
                        oPrintRect.X = x + 305
                        If ToDecimal(entry.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field4), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 2

                        'Box 3
                        oPrintRect.X = x + 405
                        If ToDecimal(entry.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field5), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 3

                        '------------- P7 start

                        'Payer's Name
                        oPrintRect.X = x + 45
                        oPrintRect.Y = y + 158 + (RowInc * i)
                        ' Key 12 counts as empty when removing "15" and trimming leaves nothing,
                        ' so "15" or " 15 " falls back to key 0. Otherwise key 12 is printed as
                        ' stored, without that removal.
                        Dim MyTest As String = ht_company(12)
                        MyTest = MyTest.Replace("15", "").Trim
                        If MyTest.Length > 0 Then
                            C1PdfDocument1.DrawString(ht_company(12), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        Else
                            C1PdfDocument1.DrawString(ht_company(0), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Payer's name

                        'Contractor's Federal ID
                        oPrintRect.X = x + 165
                        ' The vendor's federal ID is decrypted with g_MSGText just before drawing,
                        ' and it shares the y + 158 line with the payer name.
                        C1PdfDocument1.DrawString(o_MainSecurityManager.StringDecrypt(vendor.FederalID, g_MSGText), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        'Box 4
                        oPrintRect.X = x + 305
                        If ToDecimal(entry.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field6), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 4

                        'Box 5
                        oPrintRect.X = x + 405
                        If ToDecimal(entry.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field7), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 5

                        'Vendor's Name
                        oPrintRect.X = x + 45
                        oPrintRect.Y = y + 193 + (RowInc * i)
                        C1PdfDocument1.DrawString(vendor.VendorName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        ' The A-Original layout keeps the account number on the vendor-name line
                        ' at y + 193, while other copies move it to y + 195. Field9 follows on
                        ' whichever line was chosen.
                        If Utility.g_My1099Copy = "A-Original State and Federal To IRS" Then
                            'Acct #
                            oPrintRect.X = x + 363
                            BoxName = entry.Field1
                            C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                            'Box 6
                            oPrintRect.X = x + 405
                            If ToDecimal(entry.Field9) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field9), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 6
                        Else
                            'Acct #
                            oPrintRect.X = x + 363
                            oPrintRect.Y = y + 195 + (RowInc * i)
                            BoxName = entry.Field1
                            C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                            'Box 6
                            oPrintRect.X = x + 405
                            If ToDecimal(entry.Field9) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field9), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 6
                        End If

                        'Box 7
                        oPrintRect.Y = y + 225 + (RowInc * i)
                        oPrintRect.X = x + 305
                        If ToDecimal(entry.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field10), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 7

                        'Box 8
                        oPrintRect.X = x + 405
                        If ToDecimal(entry.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field11), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 8

                        'Street
                        If vendor.Main_AddressInfo.Address2.Length = 0 Then
                            oPrintRect.X = x + 45
                            oPrintRect.Y = y + 235 + (RowInc * i)
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address1, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        Else
                            oPrintRect.X = x + 45
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address1, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                            oPrintRect.Y = y + 235 + (RowInc * i)
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address2, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If

                        'City, State, Zip
                        oPrintRect.Y = y + 266 + (RowInc * i)
                        C1PdfDocument1.DrawString(vendor.Main_AddressInfo.City & ", " & vendor.Main_AddressInfo.State & " " & vendor.Main_AddressInfo.Zip, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                        'Box 9
                        oPrintRect.X = x + 305
                        If ToDecimal(entry.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field13), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 9

                        'Box 10
                        oPrintRect.X = x + 405
                        If ToDecimal(entry.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field14), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box 10

                        '------------- P8 start
                        'Box 10
                        oPrintRect.Y = y + 301 + (RowInc * i)
                        If Utility.g_strYear < 2025 Then
                            oPrintRect.X = x + 305
                            If ToDecimal(entry.Field15) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field15), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 10
                        End If

                        'Box 10(b) Number
                        oPrintRect.X = x + 405
                        If ToDecimal(entry.Field16) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field16), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        End If
                        '-Box  10(b) Number

                        If Utility.g_My1099Copy = "A-Original State and Federal To IRS" Then
                            'Box 11
                            oPrintRect.Y = y + 333 + (RowInc * i)
                            oPrintRect.X = x + 305
                            If ToDecimal(entry.Field17) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field17), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            oPrintRect.X = x + 405
                            ' Field18 and Field21 are printed as stored text, without the amount
                            ' check or formatting.
                            C1PdfDocument1.DrawString(entry.Field18, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            '-Box 11

                            'Box 12
                            oPrintRect.X = x + 45 + (460)
                            If ToDecimal(entry.Field19) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field19), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 12
                            'Box 13
                            oPrintRect.Y = y + 348 + (RowInc * i)
                            oPrintRect.X = x + 305
                            If ToDecimal(entry.Field20) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field20), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            oPrintRect.X = x + 405
                            C1PdfDocument1.DrawString(entry.Field21, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            '-Box 13

                            'Box 14
                            oPrintRect.X = x + 45 + (460)
                            If ToDecimal(entry.Field23) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field23), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 14

                        Else
                            'Box 11
                            oPrintRect.Y = y + 326 + (RowInc * i)
                            oPrintRect.X = x + 305
                            If ToDecimal(entry.Field17) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field17), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            oPrintRect.X = x + 405
                            C1PdfDocument1.DrawString(entry.Field18, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            '-Box 11

                            'Box 12
                            oPrintRect.X = x + 45 + (460)
                            If ToDecimal(entry.Field19) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field19), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 12

                            'Box 13
                            oPrintRect.Y = y + 338 + (RowInc * i)
                            oPrintRect.X = x + 305
                            If ToDecimal(entry.Field20) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field20), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            oPrintRect.X = x + 405
                            C1PdfDocument1.DrawString(entry.Field21, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            '-Box 13

                            'Box 14
                            oPrintRect.X = x + 45 + (460)
                            If ToDecimal(entry.Field23) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(entry.Field23), "#,###.00"), myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                            End If
                            '-Box 14
                        End If

                        'Box 15
                        oPrintRect.Y = y + 305 + (RowInc * i)
                        oPrintRect.X = x + 45 + (205)
                        BoxName = entry.Field8
                        C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        '-Box 15

                        'Form Footer
                        oPrintRect.X = x + 45
                        ' The footer shares y + 333 with the A-Original box 11 line, but uses the
                        ' x + 45 and x + 250 columns instead of x + 305 and x + 405.
                        oPrintRect.Y = y + 333 + (RowInc * i)
                        C1PdfDocument1.DrawString(vendor.VendorID, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)
                        oPrintRect.X = x + 45 + (205)
                        BoxName = entry.Field22
                        If ReportCFlag Then C1PdfDocument1.DrawString(BoxName, myFont, System.Drawing.Brushes.Black, oPrintRect, strFormat)

                    End If

                    ' A slot is counted for every entry found, whether or not its vendor was
                    ' found. Two entries therefore always fill a page.
                    i += 1
                End If
            Next
            End Using

        Catch ex As Exception
            ' Any failure ends the whole loop, and forms drawn before it stay in the document.
            MsgBox("Print Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

End Module
