' Turns a list of invoice Ids into one PDF file and opens it. Every public entry point, the
' numbered variants included, hands that list to PrintInvoicesToPdf. PrintInvoicesToPdf clears the
' caller's document, looks up the business info once, then loads each invoice and draws it. For
' each invoice page, DrawInvoiceHeader draws the header and returns the y where detail lines
' start; the loop adds 15 per line and starts a new page with a fresh header past 680. The totals
' block goes at a fixed y, the file is saved and then opened.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

''' <summary>
''' Prints invoices to a PDF file, one invoice a page (more when its lines run over), and shows
''' the file. The special layouts named in the setup print the same invoice.
''' </summary>
Module Module_PrintInvoice

    ''' <summary>
    ''' Prints the invoice with this Id. strFileName names the PDF; "" writes AR_Invoices.pdf in the
    ''' company's folder.
    ''' </summary>
    Friend Sub PrintInvoice(ByRef C1PdfDocument1 As C1PdfDocument, ByVal strInvoiceID As String, ByVal strFileName As String)
        ' CLng runs before PrintInvoicesToPdf's Try, so a non-numeric Id raises to the caller
        ' instead of showing the printing message.
        PrintInvoicesToPdf(C1PdfDocument1, New List(Of Long) From {CLng(strInvoiceID)}, strFileName)
    End Sub

    ''' <summary>
    ''' Prints every invoice the grid shows; column 1 holds the invoice Id.
    ''' </summary>
    Friend Sub PrintAllInvoices(ByRef C1PdfDocument1 As C1PdfDocument, ByVal fg As C1FlexGrid, ByVal strFileName As String)
        ' If the list comes back empty, PrintInvoicesToPdf shows a warning and writes no file.
        PrintInvoicesToPdf(C1PdfDocument1, CreateVisibleItemsIDsList(fg), strFileName)
    End Sub

    ''' <summary>
    ''' The numbered variants only forward their arguments, so their output is identical to
    ''' PrintInvoice or PrintAllInvoices.
    ''' </summary>
    Friend Sub PrintInvoice_For3430(ByRef C1PdfDocument1 As C1PdfDocument, ByVal strInvoiceID As String, ByVal strFileName As String)
        PrintInvoice(C1PdfDocument1, strInvoiceID, strFileName)
    End Sub

    Friend Sub PrintInvoice_For2897(ByRef C1PdfDocument1 As C1PdfDocument, ByVal strInvoiceID As String, ByVal strFileName As String)
        PrintInvoice(C1PdfDocument1, strInvoiceID, strFileName)
    End Sub

    Friend Sub PrintInvoice_For2772(ByRef C1PdfDocument1 As C1PdfDocument, ByVal strInvoiceID As String, ByVal strFileName As String)
        PrintInvoice(C1PdfDocument1, strInvoiceID, strFileName)
    End Sub

    Friend Sub PrintAllInvoices_For3430(ByRef C1PdfDocument1 As C1PdfDocument, ByVal fg As C1FlexGrid, ByVal strFileName As String)
        PrintAllInvoices(C1PdfDocument1, fg, strFileName)
    End Sub

    Friend Sub PrintAllInvoices_For2897(ByRef C1PdfDocument1 As C1PdfDocument, ByVal fg As C1FlexGrid, ByVal strFileName As String)
        PrintAllInvoices(C1PdfDocument1, fg, strFileName)
    End Sub

    Friend Sub PrintAllInvoices_For2772(ByRef C1PdfDocument1 As C1PdfDocument, ByVal fg As C1FlexGrid, ByVal strFileName As String)
        PrintAllInvoices(C1PdfDocument1, fg, strFileName)
    End Sub

    Private Sub PrintInvoicesToPdf(ByRef C1PdfDocument1 As C1PdfDocument, ByVal lstInvoiceIDs As List(Of Long), ByVal strFileName As String)
        ' The default name is built by plain concatenation, so it lands inside the folder only
        ' when g_strDatabasePath ends with a separator; for example, a path ending in "\" and
        ' company Id 7 give "...\7AR_Invoices.pdf".
        Dim myFileNameWithPath As String = If(String.IsNullOrEmpty(strFileName), g_strDatabasePath + g_strMyCompanyID + "AR_Invoices.pdf", strFileName)
        Dim fntDefault As New Font("Arial", 10)
        Dim fntBold As New Font("Arial", 10, FontStyle.Bold)
        Dim fntTitle As New Font("Arial", 16, FontStyle.Bold)
        ' Detail rows are 15 high; vFormat centres text vertically, and vRight also right-aligns
        ' the numeric columns.
        Dim vFormat As New StringFormat With {.LineAlignment = StringAlignment.Center}
        Dim vRight As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Far}

        ' This check comes before Clear, so an empty list leaves the caller's document as it was.
        If lstInvoiceIDs.Count = 0 Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "There are no invoices to print.")
            Return
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            ' The document comes from the caller and may hold an earlier print; without Clear the
            ' new pages would follow the old ones.
            C1PdfDocument1.Clear()
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Read once and reused for every header; when no row matches, the header prints
            ' g_strMyCompanyName instead.
            Dim objBusinessInfo = (From si In db.Main_BusinessInfo Where si.BusinessID = g_strMyCompanyID).FirstOrDefault
            Dim blnFirst As Boolean = True

            For Each lngID In lstInvoiceIDs
                Dim inv = (From i In db.AR_Invoices Where i.Id = lngID).FirstOrDefault
                ' A missing invoice is skipped without touching blnFirst, so it leaves no blank
                ' page.
                If inv Is Nothing Then Continue For
                ' The first invoice draws on the page the cleared document starts with; only later
                ' invoices need NewPage.
                If Not blnFirst Then C1PdfDocument1.NewPage()
                blnFirst = False

                Dim y As Single = DrawInvoiceHeader(C1PdfDocument1, inv, objBusinessInfo, fntDefault, fntBold, fntTitle, vFormat)

                For Each d In inv.AR_InvoiceDetails.OrderBy(Function(x) x.Id)
                    ' The header returns 270, so lines go at 270, 285 … 675, which makes 28 lines
                    ' a page; the 29th would sit at 690 and starts a new page with the header
                    ' redrawn.
                    If y > 680 Then
                        C1PdfDocument1.NewPage()
                        y = DrawInvoiceHeader(C1PdfDocument1, inv, objBusinessInfo, fntDefault, fntBold, fntTitle, vFormat)
                    End If
                    ' QtyDecimal wins over Quantity; when both are Nothing the Qty cell is left
                    ' blank.
                    Dim decQty As Decimal? = If(d.QtyDecimal, CType(d.Quantity, Decimal?))
                    C1PdfDocument1.DrawString(If(decQty.HasValue, Format(decQty.Value, "#,##0.###"), ""), fntDefault, Brushes.Black, New RectangleF(40, y, 50, 15), vRight)
                    C1PdfDocument1.DrawString(If(d.AR_SalesItems IsNot Nothing, d.AR_SalesItems.SalesItemID, "") & "", fntDefault, Brushes.Black, New RectangleF(100, y, 80, 15), vFormat)
                    C1PdfDocument1.DrawString(d.Description & "", fntDefault, Brushes.Black, New RectangleF(180, y, 250, 15), vFormat)
                    C1PdfDocument1.DrawString(If(d.UnitPrice.HasValue, Format(d.UnitPrice.Value, "#,##0.00"), ""), fntDefault, Brushes.Black, New RectangleF(430, y, 70, 15), vRight)
                    ' A " T" marks taxable lines, and two spaces take its place otherwise, so all
                    ' amounts keep the same right edge.
                    C1PdfDocument1.DrawString(Format(If(d.Amount, 0D), "#,##0.00") & If(If(d.Taxable, False), " T", "  "), fntDefault, Brushes.Black, New RectangleF(500, y, 75, 15), vRight)
                    y += 15
                Next

                ' Totals at the foot of the last page
                Dim decSubtotal As Decimal = If(inv.TotalAmount, 0D) - If(inv.TaxSalesAmount, 0D) - If(inv.FreightAmount, 0D)
                ' The subtotal is derived, not stored: a total of 118 with 8 tax and 10 freight
                ' gives 100.
                Dim lstTotals As New List(Of KeyValuePair(Of String, Decimal)) From {
                    New KeyValuePair(Of String, Decimal)("Subtotal", decSubtotal),
                    New KeyValuePair(Of String, Decimal)("Sales Tax", If(inv.TaxSalesAmount, 0D)),
                    New KeyValuePair(Of String, Decimal)("Shipping", If(inv.FreightAmount, 0D)),
                    New KeyValuePair(Of String, Decimal)("Total", If(inv.TotalAmount, 0D)),
                    New KeyValuePair(Of String, Decimal)("Balance Due", If(inv.BalanceDue, 0D))}
                ' The line loop never draws below y 675, so totals at 690 to 765 never overlap the
                ' last detail line.
                y = 690
                For Each kv In lstTotals
                    C1PdfDocument1.DrawString(kv.Key, fntBold, Brushes.Black, New RectangleF(380, y, 110, 15), vFormat)
                    C1PdfDocument1.DrawString(Format(kv.Value, "$#,##0.00"), fntBold, Brushes.Black, New RectangleF(490, y, 85, 15), vRight)
                    y += 15
                Next
            Next

            ' Save fails when the file is open elsewhere, which is the case the Catch message
            ' describes.
            C1PdfDocument1.Save(myFileNameWithPath)
            Cursor.Current = Cursors.Default
            StartAndWaitProcess(myFileNameWithPath)
        Catch ex As Exception
            ' Any failure, database errors included, ends here with the same message, and
            ' ex.Message is not shown.
            Cursor.Current = Cursors.Default
            AMEMessageBoxShow(0, AME_Message_Type._Error, "Invoice Printing Problem. Please verify that the invoice pdf file is not open and retry.")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the company, the invoice's numbers and dates, the bill-to and ship-to addresses and
    ''' the column heads; returns where the first line goes.
    ''' </summary>
    Private Function DrawInvoiceHeader(ByVal pdf As C1PdfDocument, ByVal inv As AR_Invoices, ByVal objBusinessInfo As Main_BusinessInfo,
                                       ByVal fntDefault As Font, ByVal fntBold As Font, ByVal fntTitle As Font, ByVal vFormat As StringFormat) As Single
        Dim lstCompany As New List(Of String)
        If objBusinessInfo IsNot Nothing Then
            lstCompany.Add(objBusinessInfo.BusinessName & "")
            If objBusinessInfo.Main_AddressInfo IsNot Nothing Then
                With objBusinessInfo.Main_AddressInfo
                    lstCompany.AddRange({.Address1 & "", .Address2 & "", .City & ", " & .State & "  " & .Zip, .Phone & ""})
                End With
            End If
        Else
            lstCompany.Add(g_strMyCompanyName & "")
        End If
        Dim y As Single = 35
        ' The filter drops empty entries, and city lines that are only ", " because city, state
        ' and zip are empty. The bold font goes to whichever line lands at y 35, usually the
        ' business name.
        For Each s In lstCompany.Where(Function(x) x.Trim(","c, " "c).Length > 0)
            pdf.DrawString(s, If(y = 35, fntBold, fntDefault), Brushes.Black, New RectangleF(40, y, 300, 15), vFormat)
            y += 14
        Next

        pdf.DrawString("INVOICE", fntTitle, Brushes.Black, New RectangleF(400, 35, 175, 25), vFormat)
        Dim lstInfo As String() = {"Invoice #: " & inv.InvoiceNumber,
                                   "Date: " & If(inv.InvoiceDate.HasValue, inv.InvoiceDate.Value.ToShortDateString, ""),
                                   "Due Date: " & If(inv.InvoiceDueDate.HasValue, inv.InvoiceDueDate.Value.ToShortDateString, ""),
                                   "Terms: " & inv.TermsInfo, "P.O. #: " & inv.PONumber}
        ' The five info lines run from y 65 to 121, under the 25-high title.
        y = 65
        For Each s In lstInfo
            pdf.DrawString(s, fntDefault, Brushes.Black, New RectangleF(400, y, 175, 15), vFormat)
            y += 14
        Next

        ' Bill to and ship to
        Dim cus = inv.AR_Customers
        ' "BILL TO:" is drawn first so it takes the bold line at y 150; with no customer, only
        ' this heading prints.
        Dim lstBillTo As New List(Of String) From {"BILL TO:"}
        If cus IsNot Nothing Then
            lstBillTo.Add(cus.CustomerName & " (" & TruncateCustomerCodeForPrinting(cus.CustomerCode) & ")")
            If cus.Main_AddressInfo IsNot Nothing Then
                With cus.Main_AddressInfo
                    lstBillTo.AddRange({.Address1 & "", .Address2 & "", .City & ", " & .State & "  " & .Zip})
                End With
            End If
        End If
        Dim lstShipTo As New List(Of String)
        ' With this setup flag on, the list stays empty and the right column is left blank.
        If Not g_blnDontPrintShipToAddress_Setup Then
            lstShipTo.AddRange({"SHIP TO:", inv.ShipToName & "", inv.ShipToAddress1 & "", inv.ShipToAddress2 & "",
                                inv.ShipToCity & ", " & inv.ShipToState & "  " & inv.ShipToZip})
        End If
        y = 150
        For Each s In lstBillTo.Where(Function(x) x.Trim(","c, " "c).Length > 0)
            pdf.DrawString(s, If(y = 150, fntBold, fntDefault), Brushes.Black, New RectangleF(40, y, 260, 15), vFormat)
            y += 14
        Next
        ' Ship-to restarts at 150 so both columns line up; at most five lines each, ending at y
        ' 206, clear of the column heads at 250.
        y = 150
        For Each s In lstShipTo.Where(Function(x) x.Trim(","c, " "c).Length > 0)
            pdf.DrawString(s, If(y = 150, fntBold, fntDefault), Brushes.Black, New RectangleF(320, y, 260, 15), vFormat)
            y += 14
        Next

        y = 250
        ' These fresh StringFormats align only horizontally, so the heads sit at the top of their
        ' cells instead of being centred.
        pdf.DrawString("Qty", fntBold, Brushes.Black, New RectangleF(40, y, 50, 15), New StringFormat With {.Alignment = StringAlignment.Far})
        pdf.DrawString("Item", fntBold, Brushes.Black, New RectangleF(100, y, 80, 15), vFormat)
        pdf.DrawString("Description", fntBold, Brushes.Black, New RectangleF(180, y, 250, 15), vFormat)
        pdf.DrawString("Unit Price", fntBold, Brushes.Black, New RectangleF(430, y, 70, 15), New StringFormat With {.Alignment = StringAlignment.Far})
        pdf.DrawString("Amount", fntBold, Brushes.Black, New RectangleF(500, y, 75, 15), New StringFormat With {.Alignment = StringAlignment.Far})
        ' The rule sits at 266 and the returned 270 is where PrintInvoicesToPdf draws the first
        ' detail line.
        pdf.DrawLine(Pens.Black, 40, y + 16, 575, y + 16)
        Return y + 20
    End Function

End Module
