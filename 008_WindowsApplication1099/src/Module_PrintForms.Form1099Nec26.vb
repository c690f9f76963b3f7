' Draws 1099-NEC forms into a C1 PDF document, two forms per page, one for each visible and
' checked row of a FlexGrid. The global copy setting picks a form image that is stretched over
' each page as a background, or no image at all, and it also sets flags that decide whether Field1
' and Field9 are drawn. For each row, the grid's Id is looked up in Main_1099 and its vendor in
' Main_Vendors, both through one database context. Payer values from ht_company, vendor data and
' amounts are then written at fixed offsets from x and y. The font and image go to
' m_PrintResources so the caller can dispose them after saving.
Imports System.Data.SqlClient
Imports AxAcroPDFLib
Imports C1.C1Pdf
Imports C1.C1Pdf.Graphics
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports System.Drawing.Printing

Imports System.Math
Imports WELSANOR

Imports C1.C1Excel
Imports C1.C1Excel.Pdf
Imports C1.Util.Win
Imports C1.Win.C1Input
Imports C1.Win.C1Command
Partial Module Module_PrintForms

    Friend Sub PrintForm_1099_NEC_26(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim PdfText As String = ""

        Dim fnt As Font = New Font(myFont, 11)
        Dim printrow As Integer = 0
        ' Number of forms placed on one page before a new page is started.
        Dim rowRecords As Integer = 2
        ' Vertical distance between the first and second form on a page; it is multiplied by
        ' printrow.
        Dim ypos As Integer = 396
        Dim rowJump As Integer = 0
        Dim printed As Boolean = False
        Dim printDate As Boolean = False
        Dim newPage As Boolean = False

        Dim Image0 As System.Drawing.Image = Nothing

        ' The background image depends on the copy type, and an image is loaded only when
        ' g_strYear is 2026.
        If g_My1099Copy = My1099Copy_File Then
            If g_strYear = 2026 Then
                Image0 = System.Drawing.Image.FromFile(g_strReportingImagePath & "NEC_Form_2026_File.jpg")
            End If

            ' DrawImage scales the image to fill the whole page rectangle, so the fixed offsets
            ' below line up with the scanned form.
            C1PdfDocument1.DrawImage(Image0, C1PdfDocument1.PageRectangle)

        ElseIf g_My1099Copy = My1099Copy_Recipient Then

            If g_strYear = 2026 Then
                Image0 = System.Drawing.Image.FromFile(g_strReportingImagePath & "NEC_Form_2026_Recipient.jpg")
            End If

            C1PdfDocument1.DrawImage(Image0, C1PdfDocument1.PageRectangle)
            printed = True

        ElseIf g_My1099Copy = My1099Copy_Both Then
            If g_strYear = 2026 Then
                Image0 = System.Drawing.Image.FromFile(g_strReportingImagePath & "NEC_Form_2026_Both.jpg")
            End If
            C1PdfDocument1.DrawImage(Image0, C1PdfDocument1.PageRectangle)


        Else
            ' Any other copy value draws no background. It sets printed, printDate and newPage to
            ' True, so Field1 and Field9 are drawn and later pages get no image. rowJump is 0
            ' here, so y is unchanged.
            y += rowJump
            ypos = 396
            printed = True

            printDate = True
            newPage = True
        End If

        Dim pagerec As RectangleF = C1PdfDocument1.PageRectangle 'x,y, width,height
        Dim sf1 As New StringFormat()
        ' A single instance is created and reused for every row's FederalID.
        Dim securityManager_withEvents As MainSecurityManager = New WELSANOR.MainSecurityManager()

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {fnt, Image0})
        Try
            Dim data1099 As Object
            Dim vendor As Main_Vendors

            ' Text is centred vertically in the 25-high rectangle, so each Y value marks the top
            ' of a 25-point band and not a baseline.
            sf1.LineAlignment = StringAlignment.Center
            sf1.Alignment = StringAlignment.Near

            ' One context serves the whole loop, and it is disposed when the loop ends or an
            ' exception leaves it.
            Using mdConnection As New MyDatabaseContext(g_strConnectionString)

            ' Only X and Y change per field after this. The 1000-point width is wider than the
            ' form.
            pagerec = New RectangleF(x, y, 1000, 25)
            Dim FlexRow_Id As Long = 0

            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' Column 2 holds the selection checkbox and column 1 the Main_1099 Id. Hidden or
                ' unchecked rows take no slot on the page.
                If C1FlexGrid1.Rows(i).Visible = False OrElse CBool(C1FlexGrid1.Item(i, 2)) = False Then
                    Continue For
                End If

                FlexRow_Id = C1FlexGrid1.Item(i, 1)

                ' First throws when no record matches, and the Catch below then ends the whole
                ' print run.
                data1099 = mdConnection.Main_1099.Where(Function(p) p.Id.Equals(FlexRow_Id)).First()

                If data1099 Is Nothing Then
                    Continue For
                End If

                Dim vendor_id As String = data1099.VendorID.ToString()

                Dim Room1 As String = String.Empty
                Dim Room2 As String = String.Empty

                ' The vendor Id is matched against the record's VendorID converted to a string. If
                ' no vendor is found, nothing is drawn for this row.
                vendor = mdConnection.Main_Vendors.Where(Function(p) p.Id.Equals(vendor_id)).FirstOrDefault()

                If vendor IsNot Nothing Then

                    ' When two forms are already on the page, a new page starts. For example, the
                    ' third selected row finds printrow = 2, resets it to 0 and is drawn at the
                    ' top of page two.
                    If printrow = rowRecords Then

                        printrow = 0

                        C1PdfDocument1.NewPage()

                        pagerec = New RectangleF(x, y, 1000, 25)


                        ' newPage is True only in the no-image branch, so there the new page gets
                        ' no background.
                        If newPage = False Then
                            C1PdfDocument1.DrawImage(Image0, C1PdfDocument1.PageRectangle)
                        End If

                    End If

                    ' Every field's Y is y plus its form offset plus ypos times printrow. For
                    ' example, this field is at y+17 on the top form and y+413 on the bottom one.
                    pagerec.Y = y + 17 + ypos * printrow
                    pagerec.X = x + 173
                    ' printed is True only for the Recipient copy and the no-image branch, so the
                    ' File and Both copies leave Field1 blank.
                    PdfText = data1099.Field1
                    If printed = True Then
                        C1PdfDocument1.DrawString(PdfText, fnt, Brushes.Black, pagerec, sf1)
                    End If


                    pagerec.X = x + 230
                    PdfText = data1099.Field11
                    C1PdfDocument1.DrawString(PdfText, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 45
                    pagerec.Y = y + 40 + ypos * printrow
                    ' ht_company is read by integer keys 0 through 8. Each key goes to a fixed
                    ' spot in the payer block.
                    C1PdfDocument1.DrawString(ht_company(1), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 50 + ypos * printrow
                    C1PdfDocument1.DrawString(ht_company(2), fnt, Brushes.Black, pagerec, sf1)

                    ' The two drawn values are whatever RetrieveRoomFromAddressLine leaves in
                    ' Room1 and Room2, based on company keys 3 and 4.
                    RetrieveRoomFromAddressLine(Room1, Room2, ht_company(3), ht_company(4))
                    pagerec.X = x + 45
                    pagerec.Y = y + 75 + ypos * printrow
                    C1PdfDocument1.DrawString(Room1, fnt, Brushes.Black, pagerec, sf1)
                    pagerec.X = x + 195
                    C1PdfDocument1.DrawString(Room2, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 85 + ypos * printrow
                    pagerec.X = x + 405
                    C1PdfDocument1.DrawString(g_strYear, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 45
                    pagerec.Y = y + 100 + ypos * printrow
                    C1PdfDocument1.DrawString(ht_company(5), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 195
                    C1PdfDocument1.DrawString(ht_company(8), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 45
                    pagerec.Y = y + 125 + ypos * printrow
                    C1PdfDocument1.DrawString(ht_company(6), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 195
                    ' The zip value is passed through RetrieveZipCode before drawing, as is the
                    ' vendor zip further down.
                    C1PdfDocument1.DrawString(RetrieveZipCode(ht_company(7)), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 305
                    C1PdfDocument1.DrawString(data1099.Field12, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 45
                    pagerec.Y = y + 148 + ypos * printrow
                    C1PdfDocument1.DrawString(ht_company(0), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 170
                    ' FederalID is not drawn as stored; it first goes through StringDecrypt with
                    ' g_MSGText.
                    C1PdfDocument1.DrawString(securityManager_withEvents.StringDecrypt(vendor.FederalID, g_MSGText), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 158 + ypos * printrow
                    pagerec.X = x + 305
                    ' Amounts are printed only when ToDecimal gives more than zero, so zero, negative or
                    ' non-numeric text leaves the box blank. Format gives two decimals, e.g.
                    ' 1234.5 prints as "1234.50".
                    If ToDecimal(data1099.Field2) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field2), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.X = x + 395
                    C1PdfDocument1.DrawString(data1099.Field13, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 445
                    C1PdfDocument1.DrawString(data1099.Field14, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 45
                    pagerec.Y = y + 185 + ypos * printrow
                    C1PdfDocument1.DrawString(vendor.VendorName, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 195 + ypos * printrow
                    pagerec.X = x + 305
                    If ToDecimal(data1099.Field4) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field4), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    ' Room1 and Room2 are refilled here from the vendor's two address lines,
                    ' replacing the company values drawn above.
                    RetrieveRoomFromAddressLine(Room1, Room2, vendor.Main_AddressInfo.Address1, vendor.Main_AddressInfo.Address2)
                    pagerec.Y = y + 218 + ypos * printrow
                    pagerec.X = x + 45
                    C1PdfDocument1.DrawString(Room1, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 228
                    C1PdfDocument1.DrawString(Room2, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 218 + ypos * printrow
                    pagerec.X = x + 467
                    PdfText = data1099.Field15
                    C1PdfDocument1.DrawString(PdfText, fnt, Brushes.Black, pagerec, sf1)


                    pagerec.Y = y + 240 + ypos * printrow
                    pagerec.X = x + 45
                    C1PdfDocument1.DrawString(vendor.Main_AddressInfo.City, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.Y = y + 267 + ypos * printrow
                    pagerec.X = x + 45
                    C1PdfDocument1.DrawString(vendor.Main_AddressInfo.State, fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 195
                    C1PdfDocument1.DrawString(RetrieveZipCode(vendor.Main_AddressInfo.Zip), fnt, Brushes.Black, pagerec, sf1)

                    pagerec.X = x + 305
                    If ToDecimal(data1099.Field3) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field3), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.Y = y + 300 + ypos * printrow
                    pagerec.X = x + 305
                    If ToDecimal(data1099.Field5) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field5), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.Y = y + 328 + ypos * printrow
                    pagerec.X = x + 305
                    If ToDecimal(data1099.Field8) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field8), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.X = x + 405
                    If ToDecimal(data1099.Field6) > 0 Then
                        ' Unlike the other amounts, Field6 is drawn as its stored text, not
                        ' reformatted, though it is still drawn only when ToDecimal gives more
                        ' than zero.
                        C1PdfDocument1.DrawString(data1099.Field6, fnt, Brushes.Black, pagerec, sf1)
                    End If


                    pagerec.X = x + 505
                    If ToDecimal(data1099.Field7) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field7), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    ' In the no-image branch, Field9 is drawn at y+328, x+254. In the image
                    ' branches newPage is False, printDate stays False, and the Else path draws
                    ' nothing.
                    If newPage = True Then
                        pagerec.Y = y + 328 + ypos * printrow
                        pagerec.X = x + 254
                        PdfText = data1099.Field9
                        C1PdfDocument1.DrawString(PdfText, fnt, Brushes.Black, pagerec, sf1)
                    Else
                        pagerec.Y = y + 342 + ypos * printrow
                        pagerec.X = x + 250
                        PdfText = data1099.Field9
                        If printDate = True Then
                            C1PdfDocument1.DrawString(PdfText, fnt, Brushes.Black, pagerec, sf1)
                        End If
                    End If

                    pagerec.X = x + 45
                    pagerec.Y = y + 330 + ypos * printrow
                    ' The vendor's own VendorID is printed near the bottom-left of the form.
                    C1PdfDocument1.DrawString(vendor.VendorID, fnt, Brushes.Black, pagerec, sf1)


                    pagerec.Y = y + 342 + ypos * printrow
                    pagerec.X = x + 305
                    If Val("") > 0 Then
                        C1PdfDocument1.DrawString(Format(Val(""), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.X = x + 405
                    If Val("") > 0 Then
                        C1PdfDocument1.DrawString("", fnt, Brushes.Black, pagerec, sf1)
                    End If

                    pagerec.X = x + 505
                    If ToDecimal(data1099.Field10) > 0 Then
                        C1PdfDocument1.DrawString(Format(ToDecimal(data1099.Field10), "0.00"), fnt, Brushes.Black, pagerec, sf1)
                    End If

                End If

                ' printrow advances even when no vendor was found, so that form slot stays empty
                ' on the page.
                printrow += 1

            Next
            End Using

        Catch ex As Exception
            ' Any exception shows a single message and stops the remaining rows. Pages drawn so
            ' far stay in the document.
            MsgBox("1099-NEC Print: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
