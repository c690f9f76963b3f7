' Fills 1099-NEC form content into a C1 PDF document, placing up to two forms per page, one for
' each visible, checked grid row. For each such row it looks up the Main_1099 record by the id in
' grid column 1, then the vendor by that record's VendorId. Payer lines come from ht_company and
' recipient lines from the vendor, all at fixed offsets from (x, y). The global g_My1099Copy picks
' the background image and which optional fields are drawn. Any exception ends the run with a
' message box, and pages already drawn stay in the document.
Imports System.Data.SqlServerCe
Imports System.Data
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Partial Module Module_PrintForms

    ''' <summary>
    ''' Drawing starts on the document's current page, so the caller must have a page open.
    ''' ht_company is read at keys 0 through 8, and the grid must hold the record id in column 1 and
    ''' a Boolean-convertible flag in column 2.
    ''' </summary>
    Friend Sub PrintForm_1099_NEC(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim tempStr As String = ""

        Dim normalFont As New Font("Arial", 11)

        ' Index of the next form slot on the current page (0 or 1). It is multiplied by
        ' ResultRowHeight to shift every Y coordinate of the second form down the page.
        Dim ROWindColumnsPerPage As Integer = 0
        Dim ColumnsPerPage As Integer = 2
        Dim ResultRowHeight As Integer = 396
        ' Used only by the plain-paper layout in the Else branch below, where it moves the origin
        ' up 15 points and widens the slot to 415.
        Dim HeaderHeight As Integer = -15
        Dim UseFooter As Boolean = False
        Dim UseHeader As Boolean = False
        Dim myImage As Image = Nothing
        ' Each copy letter draws its own background over the full page before any text, so the
        ' text lands on top. UseFooter gates only the Field1 text, and UseHeader is read only in
        ' the non-B amount layout.
        If g_My1099Copy = "A" Then
            myImage = My.Resources.f1099nec_b_20
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "B" Then
            myImage = My.Resources.f1099nec_c_20
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
            UseFooter = True
            UseHeader = True
        ElseIf g_My1099Copy = "C" Then
            myImage = My.Resources.f1099nec_1_20
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
            UseFooter = True
        ElseIf g_My1099Copy = "D" Then
            myImage = My.Resources.f1099nec_2_20
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
        Else
            y += HeaderHeight
            ResultRowHeight = 415
            UseFooter = True
            UseHeader = True
        End If

        ' Reused as a moving cursor. Its 25-point height with centered LineAlignment puts each
        ' string's vertical middle 12.5 points below the Y that is set.
        Dim ResultRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat
        Dim MSM As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {normalFont, myImage})
        Try
            Dim ROW_ID As Long
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near
            Using db As New MyDatabaseContext(g_strConnectionString)

            ResultRect = New RectangleF(x, y, 1000, 25)
            ROW_ID = 0

            ' Starting at Rows.Fixed skips the grid's header rows.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden (filtered) rows and unchecked rows are skipped. A column-2 value that
                ' CBool cannot convert throws and ends the whole run in the Catch.
                If (CBool(C1FlexGrid1.Rows(i).Visible) = False OrElse CBool(C1FlexGrid1(i, 2)) = False) Then Continue For
                ROW_ID = C1FlexGrid1(i, 1)
                ' FirstOrDefault gives Nothing when no record matches, and then the row uses no
                ' slot. fData is typed Object, so the FieldN members below are resolved late, at
                ' run time.
                Dim fData As Object = db.Main_1099.Where(Function(p) p.Id.Equals(ROW_ID)).FirstOrDefault
                If Not (fData Is Nothing) Then 'Found a match
                    Dim VendorId As String = fData.VendorId.ToString()
                    ' The vendor is matched on its Id against the 1099 record's VendorId text.
                    ' When no vendor matches, nothing is drawn for this record.
                    Dim data = db.Main_Vendors.Where(Function(d) d.Id.Equals(VendorId)).FirstOrDefault
                    If Not (data Is Nothing) Then
                        ' The page break is taken lazily, just before the third form, so an even
                        ' count never leaves a trailing blank page. Example: four rows fill slots
                        ' 0 and 1 on page one, then a break, then slots 0 and 1 on page two.
                        If ROWindColumnsPerPage = ColumnsPerPage Then
                            ROWindColumnsPerPage = 0
                            C1PdfDocument1.NewPage()

                            ' The cursor is reset to the origin on each new page. Each Y below is
                            ' recomputed from y and the slot anyway, so only the width and height
                            ' carry over.
                            ResultRect = New RectangleF(x, y, 1000, 25)
                            If Not (myImage Is Nothing) Then
                                C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        ' Example with y = 0 in the second slot of a copy A page: 0 + 17 + 396 * 1
                        ' = 413. Field1 and Field10 share this line at X offsets 173 and 231.
                        ResultRect.Y = y + 17 + (ResultRowHeight * ROWindColumnsPerPage)
                        ResultRect.X = x + 173
                        tempStr = fData.Field1
                        If UseFooter Then C1PdfDocument1.DrawString(tempStr, normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.X = x + 231
                        tempStr = fData.Field10
                        C1PdfDocument1.DrawString(tempStr, normalFont, Brushes.Black, ResultRect, stringFormat)

                        ' The payer block is drawn at 10-point line spacing from ht_company(1) to
                        ' (4). Keys 5, 6 and 7 are then joined as "a, b c" on the next line.
                        ResultRect.X = x + 45
                        ResultRect.Y = y + 45 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(ht_company(1), normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.X = x + 45
                        ResultRect.Y = y + 55 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(ht_company(2), normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.Y = y + 65 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(ht_company(3), normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.Y = y + 75 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(ht_company(4), normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.Y = y + 85 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), normalFont, Brushes.Black, ResultRect, stringFormat)
                        'Payer Federal ID
                        ResultRect.X = x + 45
                        ResultRect.Y = y + 110 + (ResultRowHeight * ROWindColumnsPerPage)
                        ' This Y stays in effect for the withheld amount drawn next, at x + 305.
                        C1PdfDocument1.DrawString(ht_company(8), normalFont, Brushes.Black, ResultRect, stringFormat)


                        'Payer Fed Tax Withheld 
                        ResultRect.X = x + 305
                        ' Amounts are printed only when positive. ToDecimal turns non-numeric text into
                        ' 0, so such text leaves the box blank. Example: 1234.5 prints as
                        ' "1234.50".
                        If ToDecimal(fData.Field2) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field2), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.X = x + 45
                        ResultRect.Y = y + 160 + (ResultRowHeight * ROWindColumnsPerPage)
                        ' ht_company(0) and the vendor's decrypted FederalID share the y + 160
                        ' line, with the ID at x + 165.
                        C1PdfDocument1.DrawString(ht_company(0), normalFont, Brushes.Black, ResultRect, stringFormat)
                        ResultRect.X = x + 165
                        C1PdfDocument1.DrawString(MSM.StringDecrypt(data.FederalID, g_MSGText), normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.X = x + 45
                        ResultRect.Y = y + 195 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(data.VendorName, normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.X = x + 45
                        ResultRect.Y = y + 225 + (ResultRowHeight * ROWindColumnsPerPage)
                        ' The address comes through the vendor's Main_AddressInfo navigation; if
                        ' that is Nothing, the access throws and the Catch ends the run.
                        C1PdfDocument1.DrawString(data.Main_AddressInfo.Address1, normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.X = x + 305
                        ' Field3 is drawn on the same line as Address1 (y + 225), in the
                        ' right-hand amount column.
                        If ToDecimal(fData.Field3) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field3), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.X = x + 45
                        ResultRect.Y = y + 235 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(data.Main_AddressInfo.Address2, normalFont, Brushes.Black, ResultRect, stringFormat)


                        ResultRect.X = x + 45
                        ResultRect.Y = y + 268 + (ResultRowHeight * ROWindColumnsPerPage)
                        ' The city, state and zip line is joined with "+". Each part must be a
                        ' String for the concatenation to produce the expected text.
                        C1PdfDocument1.DrawString(data.Main_AddressInfo.City + ", " + data.Main_AddressInfo.State + " " + data.Main_AddressInfo.Zip, normalFont, Brushes.Black, ResultRect, stringFormat)

                        ResultRect.Y = y + 305 + (ResultRowHeight * ROWindColumnsPerPage)
                        C1PdfDocument1.DrawString(data.VendorID, normalFont, Brushes.Black, ResultRect, stringFormat)


                        tempStr = ""
                        ResultRect.X = x + 45 + 208
                        C1PdfDocument1.DrawString(tempStr, normalFont, Brushes.Black, ResultRect, stringFormat)
                        ' Copy B places its two amount rows at y + 335 and y + 350 and fills
                        ' Field4 through Field9. The other copies use y + 328 and y + 342.
                        If g_My1099Copy = "B" Then
                            ResultRect.Y = y + 335 + (ResultRowHeight * ROWindColumnsPerPage)
                            ResultRect.X = x + 45 + 208
                            tempStr = ""
                            C1PdfDocument1.DrawString(tempStr, normalFont, Brushes.Black, ResultRect, stringFormat)

                            ResultRect.X = x + 305
                            ' The three amount columns sit at x + 305, 405 and 505. Field4 to
                            ' Field6 fill the first row, and Field7 to Field9 fill the second.
                            If ToDecimal(fData.Field4) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field4), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)

                            ResultRect.X = x + 405
                            If ToDecimal(fData.Field5) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field5), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 505
                            If ToDecimal(fData.Field6) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field6), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)

                            ResultRect.Y = y + 350 + (ResultRowHeight * ROWindColumnsPerPage)
                            ResultRect.X = x + 305
                            If ToDecimal(fData.Field7) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field7), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 405
                            If ToDecimal(fData.Field8) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field8), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 505
                            If ToDecimal(fData.Field9) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field9), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                        Else
                            ResultRect.Y = y + 328 + (ResultRowHeight * ROWindColumnsPerPage)
                            ResultRect.X = x + 45 + 208
                            tempStr = ""
                            If UseHeader Then C1PdfDocument1.DrawString(tempStr, normalFont, Brushes.Black, ResultRect, stringFormat)

                            ResultRect.X = x + 305
                            If ToDecimal(fData.Field4) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field4), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 405
                            If ToDecimal(fData.Field5) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field5), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 505
                            If ToDecimal(fData.Field6) > 0.0 Then C1PdfDocument1.DrawString(Format(ToDecimal(fData.Field6), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.Y = y + 342 + (ResultRowHeight * ROWindColumnsPerPage)
                            ResultRect.X = x + 305
                            If Val("") > 0.0 Then C1PdfDocument1.DrawString(Format(Val(""), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 405
                            If Val("") > 0.0 Then C1PdfDocument1.DrawString(Format(Val(""), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                            ResultRect.X = x + 505
                            If Val("") > 0.0 Then C1PdfDocument1.DrawString(Format(Val(""), "0.00"), normalFont, Brushes.Black, ResultRect, stringFormat)
                        End If
                    End If
                    ' The slot advances whenever a Main_1099 record was found, whether or not its
                    ' vendor was found.
                    ROWindColumnsPerPage += 1
                End If
            Next
            End Using
        Catch ex As Exception
            ' The message starts with a line break and is titled with g_MSGText. Rows after the
            ' failing one are not printed.
            MsgBox(vbNewLine & ex.Message, MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub

End Module
