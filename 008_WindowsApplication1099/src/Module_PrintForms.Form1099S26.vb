' Draws 1099-S forms into a C1 PDF document, two per page, one for each visible, checked row of
' the given grid. Each row's Id in column 1 selects a Main_1099 record, and that record's VendorID
' selects a Main_Vendors record. Filer details come from ht_company by integer key, and the year
' comes from g_strYear. When g_My1099Copy holds the recipient's-copy text, a pre-printed form
' image is laid under every page and the Corrected box is left out; otherwise only the text is
' drawn. Every field sits at a fixed offset from x and y, and the second form on a page is shifted
' down by ColIncr.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.Common
Imports WELSANOR
Partial Module Module_PrintForms
    ''' <summary>
    ''' x and y are the top-left origin of the upper form on every page, and all field positions are
    ''' fixed offsets from them. Drawing starts on the document's current page, and the caller keeps
    ''' ownership of the document.
    ''' </summary>
    Friend Sub PrintForm_1099_S_26(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

        Dim myFont As New Font("Consolas", 11)
        Dim i_tmp As Integer = 0
        ' i_tmp counts the forms already placed on the current page, and i_max caps it at two.
        ' ColIncr is the vertical distance between the two form slots.
        Dim i_max As Integer = 2
        Dim ColIncr As Integer = 396
        ' _flag becomes True only outside recipient-copy mode, and it alone decides whether the
        ' Corrected box is drawn.
        Dim _flag As Boolean = False
        Dim myImage As Image = Nothing
        Dim strBuffer As String = ""
        If g_My1099Copy = "My copy of recipient's return" Then
            ' The background image is loaded only when g_strYear is 2026, and the copy for the
            ' first page is drawn here, before the loop starts.
            If g_strYear = 2026 Then myImage = Image.FromFile(g_strReportingImagePath & "/1099s-Pre-Printed-2026_Pg1.png")
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
        Else
            ColIncr = 396
            _flag = True
        End If
        Dim CurPdfRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim StringFormat As New System.Drawing.StringFormat()
        Dim ss As New MainSecurityManager()
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {myFont, myImage})
        Try

            Dim MainID As Long
            ' Text is left-aligned and vertically centred in each 1000-by-25 rectangle, so each Y
            ' set below is the top of a band 25 units tall.
            StringFormat.LineAlignment = StringAlignment.Center
            StringFormat.Alignment = StringAlignment.Near
            ' One context serves every lookup in the loop and is disposed when the loop ends or
            ' when an exception leaves it.
            Using db As New MyDatabaseContext(g_strConnectionString)
            CurPdfRect = New RectangleF(x, y, 1000, 25)
            MainID = 0
            For IndexROW As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Only rows that are visible and whose column 2 value is true are printed. Hidden
                ' or unchecked rows use no form slot and cause no page break.
                If Not (C1FlexGrid1.Rows(IndexROW).Visible AndAlso C1FlexGrid1(IndexROW, 2)) Then Continue For
                MainID = C1FlexGrid1(IndexROW, 1)

                ' Rec_1099 is typed Object, so Corrected, Void and the Field members are resolved
                ' late, at run time.
                Dim Rec_1099 As Object = (From PRT In db.Main_1099 Where PRT.Id.Equals(MainID)).First
                If Rec_1099 IsNot Nothing Then

                    Dim VendorID As String = Rec_1099.VendorID.ToString
                    Dim strRoom As String = String.Empty
                    Dim strAddress2 As String = String.Empty

                    ' The vendor is matched on its Id against the VendorID string taken from the
                    ' 1099 record.
                    Dim Rec_VMain As Main_Vendors = (From PRT In db.Main_Vendors Where PRT.Id.Equals(VendorID)).FirstOrDefault
                    If Rec_VMain IsNot Nothing Then
                        ' With two forms already on the page, a new page starts, the rectangle
                        ' resets, and in recipient-copy mode the background is drawn again. For
                        ' example, the third selected record finds i_tmp = 2, so it moves to page
                        ' two and prints in the top slot.
                        If i_tmp = i_max Then
                            i_tmp = 0
                            C1PdfDocument1.NewPage()
                            CurPdfRect = New RectangleF(x, y, 1000, 25)
                            If g_My1099Copy = "My copy of recipient's return" Then C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
                        End If
                        ' Every Y below adds ColIncr * i_tmp. For the lower slot (i_tmp = 1), this
                        ' row lands at y + 17 + 396 = y + 413.
                        CurPdfRect.Y = CInt(y + 17 + (ColIncr * i_tmp))
                        CurPdfRect.X = CInt(x + 173)
                        strBuffer = IIf(Rec_1099.Corrected, "X", "")
                        If _flag Then C1PdfDocument1.DrawString(strBuffer, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 230)
                        ' The Void mark is drawn in both modes, unlike the Corrected mark above
                        ' it.
                        strBuffer = IIf(Rec_1099.Void, "X", "")
                        C1PdfDocument1.DrawString(strBuffer, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 40 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(ht_company.Item(1), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 50 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(ht_company.Item(2), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 305)
                        C1PdfDocument1.DrawString(Rec_1099.Field1, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        ' The company's two address lines, keys 3 and 4, go in, and the text drawn
                        ' afterwards is whatever strRoom and strAddress2 hold after this call.
                        RetrieveRoomFromAddressLine(strRoom, strAddress2, ht_company.Item(3), ht_company.Item(4))
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 75 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(strRoom, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 195)
                        C1PdfDocument1.DrawString(strAddress2, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.Y = CInt(y + 85 + (ColIncr * i_tmp))
                        CurPdfRect.X = CInt(x + 305)
                        ' ToDecimal turns non-numeric text into 0, so a zero, empty or non-numeric
                        ' amount leaves the box blank. For example, 1234567.5 prints as
                        ' 1,234,567.50.
                        If ToDecimal(Rec_1099.Field2) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(Rec_1099.Field2), "##,###,##0.00"), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 405)
                        ' The tax year from g_strYear is printed on every form, on the same row as
                        ' the first amount, at x + 405.
                        C1PdfDocument1.DrawString(g_strYear, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 100 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(ht_company.Item(5), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 195)
                        C1PdfDocument1.DrawString(ht_company.Item(8), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 125 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(ht_company.Item(6), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 195)
                        ' Key 7 of ht_company is passed through RetrieveZipCode before drawing,
                        ' and the vendor's Zip below gets the same treatment.
                        C1PdfDocument1.DrawString(RetrieveZipCode(ht_company.Item(7)), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 305)
                        ' Field3 and Field4 follow the same rule as Field2: they are drawn only
                        ' when they convert to more than zero.
                        If ToDecimal(Rec_1099.Field3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(Rec_1099.Field3), "##,###,##0.00"), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 405)
                        If ToDecimal(Rec_1099.Field4) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(Rec_1099.Field4), "##,###,##0.00"), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 148 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(ht_company.Item(0), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 170)
                        ' The vendor's FederalID goes through StringDecrypt with g_MSGText before
                        ' it is drawn. Rec_1099.Field5 is drawn as stored.
                        C1PdfDocument1.DrawString(ss.StringDecrypt(Rec_VMain.FederalID, g_MSGText), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 305)
                        CurPdfRect.Y = CInt(y + 158 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_1099.Field5, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.Y = CInt(y + 168 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_1099.Field8, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.Y = CInt(y + 178 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_1099.Field9, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 188 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_VMain.VendorName, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)

                        ' The same two variables are reused for the vendor's address, which
                        ' replaces the company values drawn earlier.
                        RetrieveRoomFromAddressLine(strRoom, strAddress2, Rec_VMain.Main_AddressInfo.Address1, Rec_VMain.Main_AddressInfo.Address2)
                        CurPdfRect.Y = CInt(y + 218 + (ColIncr * i_tmp))
                        CurPdfRect.X = CInt(x + 45)
                        C1PdfDocument1.DrawString(strRoom, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 228)
                        C1PdfDocument1.DrawString(strAddress2, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)

                        CurPdfRect.X = CInt(x + 305)
                        ' Field10 is the last amount on the form that goes through the
                        ' positive-only, thousands-grouped formatting.
                        If ToDecimal(Rec_1099.Field10) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(Rec_1099.Field10), "##,###,##0.00"), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)

                        CurPdfRect.Y = CInt(y + 240 + (ColIncr * i_tmp))
                        CurPdfRect.X = CInt(x + 45)
                        C1PdfDocument1.DrawString(Rec_VMain.Main_AddressInfo.City, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.Y = CInt(y + 265 + (ColIncr * i_tmp))
                        CurPdfRect.X = CInt(x + 45)
                        C1PdfDocument1.DrawString(Rec_VMain.Main_AddressInfo.State, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 195)
                        C1PdfDocument1.DrawString(RetrieveZipCode(Rec_VMain.Main_AddressInfo.Zip), myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)

                        ' Field6 and Field7 sit in the far-right column at x + 547 and are drawn
                        ' as stored, with no number formatting.
                        CurPdfRect.X = CInt(x + 547)
                        strBuffer = Rec_1099.Field6
                        C1PdfDocument1.DrawString(strBuffer, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 290 + (ColIncr * i_tmp))
                        'VendorID - Not on the official form
                        C1PdfDocument1.DrawString(Rec_VMain.VendorID, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 547)
                        strBuffer = Rec_1099.Field7
                        C1PdfDocument1.DrawString(strBuffer, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)

                        ' Fields 11 through 14 fill two final rows, at y + 314 and y + 336, split
                        ' between columns x + 45 and x + 305.
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 314 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_1099.Field11, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 305)
                        C1PdfDocument1.DrawString(Rec_1099.Field12, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 45)
                        CurPdfRect.Y = CInt(y + 336 + (ColIncr * i_tmp))
                        C1PdfDocument1.DrawString(Rec_1099.Field13, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                        CurPdfRect.X = CInt(x + 305)
                        C1PdfDocument1.DrawString(Rec_1099.Field14, myFont, System.Drawing.Brushes.Black, CurPdfRect, StringFormat)
                    End If
                    ' The slot advances for every Main_1099 record found, even when the vendor
                    ' lookup found nothing, so such a record leaves its slot blank.
                    i_tmp = i_tmp + 1
                End If

            Next
            End Using
        Catch ex As Exception
            ' Any exception ends the whole run: the remaining rows are skipped, and whatever was
            ' already drawn stays in the document.
            MsgBox("PDF Creation Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
End Module
