' Draws tax-form returns from grid-selected records onto a PDF, three per page, at positions
' offset from the caller's x and y. PrintForm_1098_E_26 chooses a page background and row spacing
' from the copy type, then walks the grid, loads each return and its vendor through
' MyDatabaseContext, and draws a payer block from ht_company and a recipient block from the vendor
' record. Each field's vertical position is a fixed offset plus the row height times the return's
' slot on the current page. The font and image are registered in m_PrintResources so they stay
' alive until the PDF is saved.
Imports System.Data.Linq
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports WELSANOR

Partial Module Module_PrintForms

    Friend Sub PrintForm_1098_E_26(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        Dim font As New Font("Arial", 11)
        Dim g_row As Integer = 0
        ' Three slots per page; g_row counts which slot (0, 1 or 2) the next return is drawn in.
        Dim g_RowCount As Integer = 3
        Dim g_RowHeight As Integer = 261
        Dim xferToAddNewLine As Boolean = False
        Dim g_Img As Image = Nothing
        Dim g_rectagle As RectangleF
        Dim stringVal As String = ""
        Dim stringAddress As String = ""
        Dim textFormat As StringFormat

        ' Only the C2 copy gets a background image, and only when g_strYear is 2026; otherwise
        ' g_Img stays Nothing and later pages draw no background.
        If g_My1099Copy = g_Copy_C2 Then
            Select Case g_strYear
                Case 2026
                    g_Img = Image.FromFile(g_strReportingImagePath & "1099_G2nc2_P26.jpg")
            End Select
            C1PdfDocument1.DrawImage(g_Img, C1PdfDocument1.PageRectangle)
        Else
            ' Non-C2 copies use slightly wider spacing and also draw the corrected mark, which the
            ' C2 path leaves off.
            g_RowHeight = 263
            xferToAddNewLine = True
        End If

        g_rectagle = C1PdfDocument1.PageRectangle
        textFormat = New StringFormat()
        Dim gMainSecurity As New MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {font, g_Img})
        Try
            textFormat.LineAlignment = StringAlignment.Center
            textFormat.Alignment = StringAlignment.Near
            ' The context is opened once for the whole batch and closed by Using after the last
            ' row, even when a draw throws into the Catch below.
            Using Db98 As New MyDatabaseContext(g_strConnectionString)
            g_rectagle = New RectangleF(x, y, 1000, 25)
            Dim gMainId As Long = 0
            Dim Company_1099 As Object

            Dim Vendors As Main_Vendors

            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Rows that are hidden or whose column 2 is not set are skipped without using a
                ' slot; column 1 holds the return's Id.
                If Not (C1FlexGrid1.Rows(i).Visible AndAlso C1FlexGrid1.Item(i, 2)) Then
                    Continue For
                End If

                gMainId = C1FlexGrid1.Item(i, 1)
                Company_1099 = Db98.Main_1099.Where(Function(E) E.Id.Equals(gMainId)).FirstOrDefault()
                ' A grid Id with no matching return is skipped before g_row advances, so it leaves
                ' no gap on the page.
                If Company_1099 Is Nothing Then
                    Continue For
                End If
                Dim g_VendorId As String = Company_1099.VendorID.ToString()
                Dim AddressLine1 As String = String.Empty
                Dim AddressLine2 As String = String.Empty
                Vendors = Db98.Main_Vendors.Where(Function(E) E.Id.Equals(g_VendorId)).FirstOrDefault()
                ' When no vendor matches, nothing is drawn but g_row still advances at the bottom
                ' of the loop.
                If Vendors IsNot Nothing Then
                    ' A fourth return starts a new page. The row counter and rectangle are reset,
                    ' and the background is redrawn when one was loaded.
                    If g_row = g_RowCount Then
                        g_row = 0
                        C1PdfDocument1.NewPage()
                        g_rectagle = New RectangleF(x, y, 1000, 25)
                        If g_Img IsNot Nothing Then
                            C1PdfDocument1.DrawImage(g_Img, C1PdfDocument1.PageRectangle)
                        End If
                    End If

                    ' Slot offset example: with g_RowHeight 261 and g_row 2, this line sits at y +
                    ' 17 + 522 = y + 539.
                    g_rectagle.Y = y + 17 + g_RowHeight * g_row
                    g_rectagle.X = x + 173
                    ' Corrected returns get an "X"; the mark is drawn only when xferToAddNewLine
                    ' is True, that is, for non-C2 copies.
                    stringVal = IIf(Company_1099.Corrected, "X", "")
                    If xferToAddNewLine Then
                        C1PdfDocument1.DrawString(stringVal, font, Brushes.Black, g_rectagle, textFormat)
                    End If
                    g_rectagle.X = x + 231
                    stringVal = Company_1099.Field2
                    C1PdfDocument1.DrawString(stringVal, font, Brushes.Black, g_rectagle, textFormat)

                    'Company Information
                    g_rectagle.X = x + 45
                    g_rectagle.Y = y + 40 + g_RowHeight * g_row
                    C1PdfDocument1.DrawString(ht_company.Item(1), font, Brushes.Black, g_rectagle, textFormat)
                    ' The company's items 3 and 4 are split into AddressLine1 and AddressLine2,
                    ' which are then drawn side by side on the next line.
                    RetrieveRoomFromAddressLine(AddressLine1, AddressLine2, ht_company.Item(3), ht_company.Item(4))

                    g_rectagle.X = x + 45
                    g_rectagle.Y = y + 64 + g_RowHeight * g_row
                    C1PdfDocument1.DrawString(AddressLine1, font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 220
                    C1PdfDocument1.DrawString(AddressLine2, font, Brushes.Black, g_rectagle, textFormat)

                    g_rectagle.Y = y + 88 + g_RowHeight * g_row
                    g_rectagle.X = x + 45
                    ' Items 5, 6 and 7 use the same X offsets (45, 145, 217) as the vendor's city,
                    ' state and ZIP below.
                    C1PdfDocument1.DrawString(ht_company.Item(5), font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 145
                    C1PdfDocument1.DrawString(ht_company.Item(6), font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 217
                    C1PdfDocument1.DrawString(RetrieveZipCode(ht_company.Item(7)), font, Brushes.Black, g_rectagle, textFormat)

                    g_rectagle.Y = y + 110 + g_RowHeight * g_row
                    g_rectagle.X = x + 305
                    ' Field1 is printed only when positive and is zero-padded to seven digits, so
                    ' 1234 prints as 0001234; zero or negative leaves the box blank.
                    If ToDecimal(Company_1099.Field1) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(Company_1099.Field1), "0000000"), font, Brushes.Black, g_rectagle, textFormat)
                    End If

                    g_rectagle.Y = y + 122 + g_RowHeight * g_row
                    g_rectagle.X = x + 45
                    ' Item 0 is drawn on the same line as the vendor's federal ID, at the left of
                    ' that line.
                    C1PdfDocument1.DrawString(ht_company.Item(0), font, Brushes.Black, g_rectagle, textFormat)

                    g_rectagle.X = x + 165
                    ' The stored FederalID is passed through StringDecrypt with g_MSGText before
                    ' it is drawn.
                    C1PdfDocument1.DrawString(gMainSecurity.StringDecrypt(Vendors.FederalID, g_MSGText), font, Brushes.Black, g_rectagle, textFormat)

                    g_rectagle.X = x + 45
                    g_rectagle.Y = y + 149 + g_RowHeight * g_row
                    C1PdfDocument1.DrawString(Vendors.VendorName, font, Brushes.Black, g_rectagle, textFormat)
                    ' The same helper is reused for the vendor, overwriting the company's address
                    ' lines drawn above.
                    RetrieveRoomFromAddressLine(AddressLine1, AddressLine2, Vendors.Main_AddressInfo.Address1, Vendors.Main_AddressInfo.Address2)

                    g_rectagle.Y = y + 172 + g_RowHeight * g_row
                    g_rectagle.X = x + 45
                    C1PdfDocument1.DrawString(AddressLine1, font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 228
                    C1PdfDocument1.DrawString(AddressLine2, font, Brushes.Black, g_rectagle, textFormat)

                    g_rectagle.Y = y + 195 + g_RowHeight * g_row
                    g_rectagle.X = x + 45
                    C1PdfDocument1.DrawString(Vendors.Main_AddressInfo.City, font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 145
                    C1PdfDocument1.DrawString(Vendors.Main_AddressInfo.State, font, Brushes.Black, g_rectagle, textFormat)
                    g_rectagle.X = x + 217
                    C1PdfDocument1.DrawString(RetrieveZipCode(Vendors.Main_AddressInfo.Zip), font, Brushes.Black, g_rectagle, textFormat)

                    ' The vendor's VendorID is drawn at the bottom line of the slot, y + 220 plus
                    ' the slot offset.
                    g_rectagle.Y = y + 220 + g_RowHeight * g_row
                    g_rectagle.X = x + 165
                    C1PdfDocument1.DrawString(Vendors.VendorID, font, Brushes.Black, g_rectagle, textFormat)

                    stringVal = ""
                    g_rectagle.X = x + 469
                    C1PdfDocument1.DrawString(stringVal, font, Brushes.Black, g_rectagle, textFormat)
                End If

                g_row += 1
            Next
            End Using


        Catch ex As Exception
            ' Any exception ends the loop; pages already drawn stay in the document, and the
            ' message is shown to the user.
            MsgBox("Error while Printing Form 1099" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

End Module
