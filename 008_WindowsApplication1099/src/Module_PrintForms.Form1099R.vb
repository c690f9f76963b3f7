' Renders 1099-R forms into a C1 PDF document for each visible, checked FlexGrid row, two forms to
' a page. The global copy selection and tax year choose a page background. For each selected row,
' the Id in the grid looks up a Main_1099 record, and that record's VendorID looks up its vendor
' through the same database context. The record's fields, the vendor's data and the values in the
' company hashtable are then drawn at fixed offsets from the caller's (x, y) origin. Drawing
' starts on the document's current page, and the routine adds further pages itself.
Imports System.Drawing.Printing
Imports C1.Win.C1Command
Imports C1.C1Pdf
Imports System.Drawing
Imports System.Data.Linq.SqlClient

Partial Module Module_PrintForms

    ''' <summary>
    ''' x and y shift every drawn coordinate, so the whole layout can be nudged on the page.
    ''' ht_company is read by the integer keys 0 to 7. Grid column 1 holds the Main_1099 Id and
    ''' column 2 the inclusion flag. Output is appended to the caller's document and is not saved
    ''' here.
    ''' </summary>
    Friend Sub PrintForm_1099_R(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim drawFont As Font = New System.Drawing.Font("Arial", 11)
        Dim strAcc As String = ""
        Dim RowCounter As Integer = 0
        ' delta is the number of forms per page. When RowCounter reaches it, a new page starts.
        Dim delta As Integer = 2

        ' gap is the vertical distance in points between the first and second form on a page. It
        ' is added to every Y as gap * RowCounter.
        Dim gap As Integer = 396

        ' This flag only decides whether the corrected marker is drawn on the top line. Copies D,
        ' 1 and the no-background case set it; copies B, C and 2 leave it False.
        Dim need_address_string As Boolean : need_address_string = False

        Dim Img As Image = Nothing
        If g_My1099Copy = My1099Copy_B Then
            Select Case g_strYear
                Case 2020 + 5
                    Img = My.Resources.f1099r_b_25
                Case 2020 + 4
                    Img = My.Resources.f1099r_b_24
                Case 2020 + 3
                    Img = My.Resources.f1099r_b_23
                Case 2020 + 2
                    Img = My.Resources.f1099r_b_22
                Case 2020 + 1
                    Img = My.Resources.f1099r_b_21
                Case 2020 + 0
                    Img = My.Resources.f1099r_b_20
            End Select
            C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = My1099Copy_C Then
            Select Case g_strYear
                Case 2020 + 5
                    Img = My.Resources.f1099r_c_25
                Case 2020 + 4
                    Img = My.Resources.f1099r_c_24
                Case 2020 + 3
                    Img = My.Resources.f1099r_c_23
                Case 2020 + 2
                    Img = My.Resources.f1099r_c_22
                Case 2020 + 1
                    Img = My.Resources.f1099r_c_21
                Case 2020 + 0
                    Img = My.Resources.f1099r_c_20
            End Select
            C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = My1099Copy_D Then
            Select Case g_strYear
                Case 2020 + 3
                    Img = My.Resources.f1099r_d_23
                Case 2020 + 2
                    Img = My.Resources.f1099r_d_22
                Case 2020 + 1
                    Img = My.Resources.f1099r_d_21
                Case 2020 + 0
                    Img = My.Resources.f1099r_d_20
            End Select
            If Img IsNot Nothing Then C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
            need_address_string = True
        ElseIf g_My1099Copy = My1099Copy_1 Then
            Select Case g_strYear
                Case 2020 + 5
                    Img = My.Resources.f1099r_1_25
                Case 2020 + 4
                    Img = My.Resources.f1099r_1_24
                Case 2020 + 3
                    Img = My.Resources.f1099r_1_23
                Case 2020 + 2
                    Img = My.Resources.f1099r_1_22
                Case 2020 + 1
                    Img = My.Resources.f1099r_1_21
                Case 2020 + 0
                    Img = My.Resources.f1099r_1_20
            End Select
            C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
            need_address_string = True
        ElseIf g_My1099Copy = My1099Copy_2 Then
            Select Case g_strYear
                Case 2020 + 5
                    Img = My.Resources.f1099r_2_25
                Case 2020 + 4
                    Img = My.Resources.f1099r_2_24
                Case 2020 + 3
                    Img = My.Resources.f1099r_2_23
                Case 2020 + 2
                    Img = My.Resources.f1099r_2_22
                Case 2020 + 1
                    Img = My.Resources.f1099r_2_21
                Case 2020 + 0
                    Img = My.Resources.f1099r_2_20
            End Select
            C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
        Else
            gap = 396
            need_address_string = True
        End If

        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim _MainSecurityManager As New WELSANOR.MainSecurityManager()
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {drawFont, Img})
        Try

            Dim _temp As Long
            ' Each field is drawn into a 25-point-high band with text centred vertically and
            ' left-aligned at rec.X. The 1000-point width keeps long values from wrapping.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' The context lives for the whole loop, so every record and vendor query shares one
            ' connection. It is disposed before the Catch runs if drawing fails.
            Using db As New MyDatabaseContext(g_strConnectionString)


            ' rec starts at the form origin. Only its X and Y are changed afterwards; width and
            ' height stay 1000 by 25.
            rec = New RectangleF(x, y, 1000, 25)
            _temp = 0
            ' Only data rows are visited. Fixed header rows are skipped by starting at Rows.Fixed.
            For k As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' Hidden rows, such as filtered-out rows, and rows whose column-2 value is False
                ' are skipped. They do not consume a slot on the page.
                If (Not C1FlexGrid1.Rows(k).Visible) OrElse (Not CBool(C1FlexGrid1(k, 2))) Then Continue For
                _temp = C1FlexGrid1(k, 1)
                ' First throws when no row matches. A missing 1099 record therefore ends the whole
                ' run through the Catch below; a missing vendor only skips its row.
                Dim result = db.Main_1099.Where(Function(obj) obj.Id.Equals(_temp)).First
                If Not result Is Nothing Then
                    Dim _temp_2 As String
                    _temp_2 = result.VendorID.ToString()
                    ' The vendor is matched by comparing its Id with the record's VendorID
                    ' rendered as a string.
                    Dim mVendor As Main_Vendors = (From obj In db.Main_Vendors Where obj.Id.Equals(_temp_2)).FirstOrDefault
                    If mVendor IsNot Nothing Then

                        ' The page break happens before drawing, so the page holds records at
                        ' RowCounter 0 and 1. Each new page gets the copy background again unless
                        ' the copy is 2 or has no background.
                        If RowCounter = delta Then
                            RowCounter = 0
                            C1PdfDocument1.NewPage()
                            rec = New RectangleF(x, y, 1000, 25)
                            If g_My1099Copy <> My1099Copy_2 AndAlso Img IsNot Nothing Then
                                C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        ' Example with y = 0: the first form's top line is at Y 17 and the second
                        ' at 17 + 396 = 413. All later rows use the same gap * RowCounter offset.
                        rec.Y = y + 17 + gap * RowCounter
                        rec.X = x + 173
                        ' IIf evaluates both branches and returns Object. The chosen string is
                        ' assigned back into strAcc.
                        strAcc = IIf(result.Corrected, corrected_return, "")
                        If need_address_string Then C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 231
                        strAcc = IIf(result.Void, checked, "")
                        C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 45
                        rec.Y = y + 48 + gap * RowCounter
                        ' Company keys 1 to 4 fill successive 10-point lines from Y 48 to 78. Keys
                        ' 5, 6 and 7 are joined on the fifth line.
                        C1PdfDocument1.DrawString(ht_company.Item(1), drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        ' ToDecimal gives 0 for blank or non-numeric text, so zero, negative and
                        ' unreadable amounts leave the box empty. For example, 1234.5 prints as
                        ' "1,234.50".
                        If ToDecimal(result.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field1), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45
                        rec.Y = y + 58 + gap * RowCounter
                        C1PdfDocument1.DrawString(ht_company.Item(2), drawFont, Brushes.Black, rec, sf)

                        rec.Y = y + 68 + gap * RowCounter
                        C1PdfDocument1.DrawString(ht_company.Item(3), drawFont, Brushes.Black, rec, sf)

                        rec.Y = y + 78 + gap * RowCounter
                        C1PdfDocument1.DrawString(ht_company.Item(4), drawFont, Brushes.Black, rec, sf)

                        rec.Y = y + 88 + gap * RowCounter
                        C1PdfDocument1.DrawString(ht_company.Item(5) + " " + ht_company.Item(6) + ", " + ht_company.Item(7), drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        If ToDecimal(result.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field2), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.Y = y + 110 + gap * RowCounter
                        rec.X = x + 358
                        strAcc = result.Field3
                        C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 447

                        strAcc = result.Field4
                        C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 45
                        rec.Y = y + 160 + gap * RowCounter
                        ' Company key 0 and the vendor's decrypted federal ID share the row at Y
                        ' 160, at X offsets 45 and 165.
                        C1PdfDocument1.DrawString(ht_company.Item(0), drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 165
                        ' FederalID is stored encoded. StringDecrypt is called with g_MSGText as
                        ' its second argument before drawing.
                        C1PdfDocument1.DrawString(_MainSecurityManager.StringDecrypt(mVendor.FederalID, g_MSGText), drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        If ToDecimal(result.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field6), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 405
                        If ToDecimal(result.Field15) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field15), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45
                        rec.Y = y + 207 + gap * RowCounter
                        C1PdfDocument1.DrawString(mVendor.VendorName, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        If ToDecimal(result.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field7), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 405
                        If ToDecimal(result.Field16) > 0 Then
                            ' The custom pattern "#0000000000" pads to at least ten digits and
                            ' drops decimals by rounding. For example, 12345 prints as
                            ' "0000012345".
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field16), "#0000000000"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.Y = y + 230 + gap * RowCounter
                        ' With a single address line, Address1 moves down to Y 240 so it sits just
                        ' above the city line at Y 267. With two lines, Address1 stays at Y 230
                        ' and Address2 takes Y 240.
                        If mVendor.Main_AddressInfo.Address2.Length = 0 Then
                            rec.X = x + 45
                            rec.Y = y + 240 + gap * RowCounter
                            C1PdfDocument1.DrawString(mVendor.Main_AddressInfo.Address1, drawFont, Brushes.Black, rec, sf)
                        Else
                            rec.X = x + 45
                            C1PdfDocument1.DrawString(mVendor.Main_AddressInfo.Address1, drawFont, Brushes.Black, rec, sf)
                            rec.Y = y + 240 + gap * RowCounter
                            C1PdfDocument1.DrawString(mVendor.Main_AddressInfo.Address2, drawFont, Brushes.Black, rec, sf)

                        End If
                        ' This row, at Y 245, carries Field10, Field8, Field19 and Field27 at four
                        ' X positions.
                        rec.Y = y + 245 + gap * RowCounter

                        rec.X = x + 45 + 318
                        strAcc = result.Field10
                        C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 305
                        C1PdfDocument1.DrawString(result.Field8, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 405
                        If ToDecimal(result.Field19) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field19), "#0000000000"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45 + 411
                        C1PdfDocument1.DrawString(result.Field27, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 45
                        rec.Y = y + 267 + gap * RowCounter
                        C1PdfDocument1.DrawString(mVendor.Main_AddressInfo.City + ", " + mVendor.Main_AddressInfo.State + " " + mVendor.Main_AddressInfo.Zip, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 45 + 290
                        C1PdfDocument1.DrawString(result.Field28, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 405
                        If ToDecimal(result.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field17), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        ' Only the Y change matters here, because X is overwritten before anything
                        ' is drawn. The same pattern repeats at the Y 325 row.
                        rec.X = x + 45
                        rec.Y = y + 290 + gap * RowCounter

                        rec.X = x + 305
                        If ToDecimal(result.Field9) > 0 Then
                            ' "#00" forces at least two digits and no decimals. For example, 5
                            ' prints as "05".
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field9), "#00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 405
                        C1PdfDocument1.DrawString(result.Field21, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 45 + 460

                        If ToDecimal(result.Field23) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field23), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45
                        rec.Y = y + 305 + gap * RowCounter

                        If ToDecimal(result.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field11), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 165
                        C1PdfDocument1.DrawString(result.Field13, drawFont, Brushes.Black, rec, sf)

                        ' g_strYear is compared numerically here, as in the Select Case blocks.
                        ' Field29 is drawn only for years after 2015.
                        If Utility.g_strYear > 2015 Then
                            rec.X = x + 247
                            strAcc = result.Field29
                            C1PdfDocument1.DrawString(strAcc, drawFont, Brushes.Black, rec, sf)

                        End If

                        rec.X = x + 305
                        If ToDecimal(result.Field18) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field18), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 405
                        C1PdfDocument1.DrawString(result.Field24, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 45 + 460
                        If ToDecimal(result.Field26) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field26), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45
                        rec.Y = y + 325 + gap * RowCounter
                        rec.X = x + 305
                        If ToDecimal(result.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field14), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 405
                        C1PdfDocument1.DrawString(result.Field22, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 45 + 460
                        If ToDecimal(result.Field20) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field20), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If

                        rec.X = x + 45
                        rec.Y = y + 340 + gap * RowCounter
                        ' The bottom row, at Y 340, shows the vendor's own VendorID rather than
                        ' the database Id.
                        C1PdfDocument1.DrawString(mVendor.VendorID, drawFont, Brushes.Black, rec, sf)
                        rec.X = x + 305
                        If ToDecimal(result.Field12) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(result.Field12), "#,##0.00"), drawFont, Brushes.Black, rec, sf)
                        End If
                        rec.X = x + 405
                        C1PdfDocument1.DrawString(result.Field25, drawFont, Brushes.Black, rec, sf)

                        rec.X = x + 45 + 460

                        C1PdfDocument1.DrawString(result.Field30, drawFont, Brushes.Black, rec, sf)

                    End If
                ' The counter advances whenever a 1099 record was found, even if its vendor was
                ' missing. A record with no vendor therefore leaves its half of the page blank
                ' instead of letting the next form move up.
                RowCounter += 1
                End If
            Next k
            End Using

        Catch ex As Exception
            ' Any failure stops the loop, including a missing 1099 Id or a drawing error. Pages
            ' already drawn stay in the document, and the message is prefixed "PrintPDF:".
            MsgBox("PrintPDF:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

 End Module
