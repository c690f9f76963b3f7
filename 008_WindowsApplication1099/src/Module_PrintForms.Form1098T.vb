' Fills a PDF with one form block for each grid row that is visible and ticked, three blocks to a
' page. Each block is filled from the Main_1099 record whose Id is in that row and from the vendor
' that record points to. The globals g_My1099Copy and g_strYear decide whether a year-specific
' background image is painted under each page, whether the void mark is drawn, and how far apart
' the blocks sit. Company details come from ht_company by integer key. Every field sits at a fixed
' offset from x and y, pushed down by delta for each block already on the page.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports C1.Win
Partial Module Module_PrintForms

    ''' <summary>
    ''' Drawing starts on the document's current page, and later pages come from NewPage. x and y
    ''' are the top-left origin of the first block on every page, and C1FlexGrid1 supplies the
    ''' record ids in column 1 and the tick in column 2.
    ''' </summary>
    Friend Sub PrintForm_1098_T(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)


        Dim fontItem As Font = New Font(MSG(17774), 11)
        Dim count As Integer = 0
        ' limit is the number of blocks per page and delta is the vertical step between them. For
        ' example, the third block (count 2) with delta 261 puts its top line at y + 17 + 522 = y
        ' + 539.
        Dim limit As Integer = 3
        Dim delta As Integer = 261
        Dim drawVoid As Boolean = False

        Dim backImage As Image = Nothing

        ' For the first two selector values the background is picked by year. Any year without a
        ' matching Case leaves backImage as Nothing.
        If g_My1099Copy = MSG(17788) Then
            Select Case g_strYear
                Case 2025
                    backImage = My.Resources.f1098t_b_25
                Case 2024
                    backImage = My.Resources.f1098t_b_24
                Case 2023
                    backImage = My.Resources.f1098t_b_23
                Case 2022
                    backImage = My.Resources.f1098t_b_22
                Case 2021
                    backImage = My.Resources.f1098t_b_21
                Case 2020
                    backImage = My.Resources.f1098t_b_20
            End Select

            C1PdfDocument1.DrawImage(backImage, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = MSG(17804) Then
            Select Case g_strYear
                Case 2023
                    backImage = My.Resources.f1098t_c_23
                Case 2022
                    backImage = My.Resources.f1098t_c_22
                Case 2021
                    backImage = My.Resources.f1098t_c_21
                Case 2020
                    backImage = My.Resources.f1098t_c_20
            End Select

            C1PdfDocument1.DrawImage(backImage, C1PdfDocument1.PageRectangle)
            drawVoid = True
        Else
            ' With neither value matched, no background is painted on the first page, the blocks
            ' are spaced 263 apart instead of 261, and the void mark is drawn.
            delta = 263
            drawVoid = True
        End If


        Dim rc As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As New StringFormat
        Dim objSec As New WELSANOR.MainSecurityManager()
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {fontItem, backImage})
        Try
            Dim recordId As Long
            With strFormat
                .LineAlignment = StringAlignment.Center
                .Alignment = StringAlignment.Near
            End With

            Using db As New MyDatabaseContext(g_strConnectionString)
            Dim strText As String = ""

            ' The rectangle is 25 high and strFormat centres text vertically, so each rc.Y below
            ' marks the top of a 25-point band that the text is centred in.
            rc = New RectangleF(x, y, 1000, 25)
            recordId = 0
            Dim record1099 As Object
            Dim row As Integer
            For row = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden rows are skipped even when ticked, and so are unticked visible rows.
                If Not (C1FlexGrid1.Rows(row).Visible AndAlso C1FlexGrid1(row, 2)) Then Continue For
                recordId = C1FlexGrid1(row, 1)
                'id fields
                record1099 = (From itm In db.Main_1099 Where itm.Id.Equals(recordId) Select itm).FirstOrDefault()
                If Not record1099 Is Nothing Then

                    Dim recordIdText As String = record1099.VendorID.ToString

                    ' The vendor is looked up by the record's VendorID as text. A missing one gives
                    ' Nothing the same way.
                    Dim vendor = (From itm In db.Main_Vendors Where itm.Id.Equals(recordIdText) Select itm).FirstOrDefault()
                    If Not vendor Is Nothing Then
                        ' The page break is checked before drawing, so a new page is only started
                        ' when there is another block to put on it. The new page gets the same
                        ' background unless the selector equals MSG(17852).
                        If count = limit Then
                            count = 0
                            C1PdfDocument1.NewPage()
                            rc = New RectangleF(x, y, 1000, 25)

                            If g_My1099Copy <> MSG(17852) Then

                                C1PdfDocument1.DrawImage(backImage, C1PdfDocument1.PageRectangle)

                            End If

                        End If

                        ' The void text is only drawn when drawVoid was set above. The corrected
                        ' text on the same line is always drawn, and it is empty when the flag is
                        ' off.
                        rc.Y = y + 17 + delta * count
                        rc.X = x + 173
                        strText = IIf(record1099.Void, MSG(17902), "")
                        If drawVoid Then
                            C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)
                        End If

                        'CORRECTED
                        rc.X = x + 231
                        strText = IIf(record1099.Corrected, MSG(17930), "")
                        C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)


                        rc.X = x + 45
                        rc.Y = y + 45 + delta * count
                        ' Keys 1 to 4 of ht_company fill the payer lines from the top down. Keys
                        ' 5, 6 and 7 are joined with MSG separators on one line, and key 0 goes on
                        ' the id line.
                        C1PdfDocument1.DrawString(ht_company(1), fontItem, Brushes.Black, rc, strFormat)

                        'box 1 - rents
                        rc.Y = y + 50 + delta * count
                        rc.X = x + 305
                        ' ToDecimal gives 0 for text that is not numeric, so zero, negative or
                        ' non-numeric amounts print nothing.
                        If ToDecimal(record1099.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field1), MSG(17968)), fontItem, Brushes.Black, rc, strFormat)
                        End If

                        'name
                        rc.X = x + 45
                        rc.Y = y + 55 + delta * count
                        C1PdfDocument1.DrawString(ht_company(2), fontItem, Brushes.Black, rc, strFormat)

                        'addr
                        rc.X = x + 45
                        rc.Y = y + 65 + delta * count
                        C1PdfDocument1.DrawString(ht_company(3), fontItem, Brushes.Black, rc, strFormat)

                        'addr 2
                        rc.Y = y + 75 + delta * count
                        C1PdfDocument1.DrawString(ht_company(4), fontItem, Brushes.Black, rc, strFormat)

                        'CSZ
                        rc.Y = y + 85 + delta * count
                        C1PdfDocument1.DrawString(ht_company(5) + MSG(17974) + ht_company(6) + MSG(17982) + ht_company(7), fontItem, Brushes.Black, rc, strFormat)

                        'box 3 - points
                        If g_strYear < 2018 Then
                            rc.X = x + 305
                            rc.Y = y + 88 + delta * count
                            If ToDecimal(record1099.Field2) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field2), MSG(18020)), fontItem, Brushes.Black, rc, strFormat)
                            End If
                        End If

                        'payer id
                        rc.X = x + 45
                        rc.Y = y + 110 + delta * count
                        C1PdfDocument1.DrawString(ht_company(0), fontItem, Brushes.Black, rc, strFormat)

                        'vendor fid
                        rc.X = x + 165
                        ' The vendor's FederalID is stored encrypted and is decrypted here with
                        ' g_MSGText before it is printed.
                        C1PdfDocument1.DrawString(objSec.StringDecrypt(vendor.FederalID, g_MSGText), fontItem, Brushes.Black, rc, strFormat)

                        ' Field3 shares the id line, printed at the right-hand column x + 468.
                        strText = record1099.Field3
                        rc.X = x + 468
                        C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)

                        'name of vendor

                        rc.X = x + 45
                        rc.Y = y + 135 + delta * count
                        C1PdfDocument1.DrawString(vendor.VendorName, fontItem, Brushes.Black, rc, strFormat)

                        'box 8 misc amount - redundant
                        rc.Y = y + 145 + delta * count
                        rc.X = x + 305
                        If ToDecimal(record1099.Field4) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field4), MSG(18096)), fontItem, Brushes.Black, rc, strFormat)
                        End If

                        'box 11 date
                        rc.X = x + 405
                        If ToDecimal(record1099.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field5), MSG(18134)), fontItem, Brushes.Black, rc, strFormat)
                        End If
                        'vendor address
                        If vendor.Main_AddressInfo.Address2.Length = 0 Then
                            rc.X = x + 45
                            rc.Y = y + 169 + delta * count
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address1, fontItem, Brushes.Black, rc, strFormat)
                        Else
                            rc.X = x + 45
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address1, fontItem, Brushes.Black, rc, strFormat)

                            rc.Y = y + 169 + delta * count
                            C1PdfDocument1.DrawString(vendor.Main_AddressInfo.Address2, fontItem, Brushes.Black, rc, strFormat)
                        End If
                        'vendor city state zip
                        rc.Y = y + 194 + delta * count

                        ' City, state and zip are joined with two MSG separators. If any part is
                        ' Nothing, the + concatenation still yields a string, because VB treats
                        ' Nothing as empty text here.
                        C1PdfDocument1.DrawString(vendor.Main_AddressInfo.City + MSG(18140) + vendor.Main_AddressInfo.State + MSG(18148) + vendor.Main_AddressInfo.Zip, fontItem, Brushes.Black, rc, strFormat)

                        'box 11 amount
                        rc.X = x + 305
                        If ToDecimal(record1099.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field6), MSG(18186)), fontItem, Brushes.Black, rc, strFormat)
                        End If

                        'account number - redundant
                        rc.Y = y + 195 + delta * count
                        strText = record1099.Field7
                        rc.X = x + 468
                        C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)

                        'vendor id
                        rc.X = x + 45
                        rc.Y = y + 218 + delta * count
                        C1PdfDocument1.DrawString(vendor.VendorID, fontItem, Brushes.Black, rc, strFormat)

                        ' Field8 and Field9 share the vendor-id line at x + 268 and x + 368.
                        strText = record1099.Field8
                        rc.X = x + 45 + 223
                        C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)

                        strText = record1099.Field9
                        rc.X = x + 45 + 323
                        C1PdfDocument1.DrawString(strText, fontItem, Brushes.Black, rc, strFormat)

                        'Date box 10
                        rc.X = x + 405
                        If ToDecimal(record1099.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(record1099.Field10), MSG(18342)), fontItem, Brushes.Black, rc, strFormat)
                        End If

                    End If
                    count += 1
                End If

            Next
            End Using


        Catch err As Exception
            ' Any exception, from the database, a missing address record or a drawing call, ends
            ' the whole loop. Blocks already drawn stay in the document, and the error text is
            ' shown with a MSG prefix.
            MsgBox(MSG(18348) & err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
