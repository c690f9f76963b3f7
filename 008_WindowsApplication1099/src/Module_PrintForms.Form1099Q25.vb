' Fills a C1 PDF document with 1099-Q forms, one for each visible grid row whose column 2 is
' checked, stacked three to a page. For each such row it loads the Main_1099 record by the Id in
' column 1, then loads its Main_Vendors record. It then draws the payer lines from ht_company, the
' record's fields and amounts, the year, the decrypted federal ID, and the vendor's name and
' address. Each field sits at a fixed offset from (x, y), shifted down by OffsetY times the form's
' slot on the page. Fonts and the background image go to m_PrintResources, so the caller must keep
' them alive until the PDF is saved.
Imports WELSANOR

Imports C1.C1Pdf
Imports System.Drawing.Drawing2D

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO

Partial Module Module_PrintForms

    '1099-Q Form
    Friend Sub PrintForm_1099_Q_25(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim fnt_arial_11 As New System.Drawing.Font("Arial", 11)
        Dim fnt_arial_09 As New System.Drawing.Font("Arial", 8)
        Dim cSpace As Integer = 0
        ' nTotalForms is the number of forms per page, and cSpace is the slot index of the next
        ' form on the current page (0 to 2).
        Dim nTotalForms As Integer = 3

        ' OffsetY is the vertical distance between stacked forms. With Copy B (261), the third
        ' form (cSpace = 2) has its first line at y + 17 + 522.
        Dim OffsetY As Integer = 261
        Dim blnDrawBox As Boolean = False
        Dim imgBackground As Image = Nothing

        Dim strText As String = ""

        Dim strMy1099Copy As String = g_My1099Copy

        ' Only "Recipient Copy B" prints over the form image, chosen for 2025 or 2026. Every other
        ' copy prints data alone, with 263 spacing, and also prints Field4.
        Select Case strMy1099Copy
            Case "Recipient Copy B"
                Select Case g_strYear
                    Case 2025, 2026
                        imgBackground = My.Resources.f1099q_b_25
                End Select
                ' This draws the background only for the first page; later pages redraw it at the
                ' page break below.
                C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)
            Case Else
                OffsetY = 263
                blnDrawBox = True
        End Select
        Dim rcArea As RectangleF = C1PdfDocument1.PageRectangle

        ' Every DrawString below uses this format: text is left-aligned (Near) and vertically
        ' centred in the 25-unit-high rcArea.
        Dim fmtRight As StringFormat = New StringFormat()
        Dim oSecurity As New MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {fnt_arial_11, fnt_arial_09, imgBackground})
        Try
            Dim ff As Long

            fmtRight.LineAlignment = StringAlignment.Center
            fmtRight.Alignment = StringAlignment.Near
            Using dbContext As New MyDatabaseContext(g_strConnectionString)

            ' Only X and Y of rcArea change after this, so every field gets the same 1000 x 25
            ' box.
            rcArea = New RectangleF(x, y, 1000, 25)


            ff = 0

            ' A row is printed only if it is visible and CBool of its column 2 value is True;
            ' fixed header rows are skipped by the loop bounds.
            For lc As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                If CBool(C1FlexGrid1.Rows(lc).Visible AndAlso C1FlexGrid1.Item(lc, 2)) = False Then Continue For

                ff = CLng(C1FlexGrid1.Item(lc, 1))

                ' The record's VendorID is matched as a string against Main_Vendors.Id.
                Dim q1 As Object = dbContext.Main_1099.Where(Function(p) p.Id.Equals(ff)).First
                If q1 IsNot Nothing Then
                    Dim ff_Vendor As String = q1.VendorID.ToString

                    ' If no vendor is found, nothing is drawn for this record, but its slot is
                    ' still used (see the increment below).
                    Dim q As Main_Vendors = dbContext.Main_Vendors.Where(Function(p) p.Id.Equals(ff_Vendor)).FirstOrDefault
                    If q IsNot Nothing Then


                        ' The page break is checked before drawing, so a new page is added only
                        ' when a fourth form needs room. No empty trailing page is created.
                        If cSpace = nTotalForms Then 'new page
                            cSpace = 0
                            C1PdfDocument1.NewPage()
                            rcArea = New RectangleF(x, y, 1000, 25)

                            If g_My1099Copy = "Recipient Copy B" Then
                                C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)
                            End If

                        End If

                        ' Every Y in this block is y + field offset + OffsetY * cSpace, so each
                        ' field keeps the same place within its form's slot.
                        rcArea.Y = y + 17 + OffsetY * cSpace
                        rcArea.X = x + 173
                        strText = q1.Field4
                        ' blnDrawBox is True only for copies other than Copy B.
                        If blnDrawBox = True Then

                            C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        End If


                        rcArea.X = x + 231


                        strText = q1.Field5
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 45
                        rcArea.Y = y + 45 + OffsetY * cSpace

                        ' The ht_company entries are drawn by key: 1, 2, 3 and 4 on successive
                        ' lines, 5, 6 and 7 joined as "5, 6 7", and 0 lower down at y + 110.
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        rcArea.X = x + 305
                        rcArea.Y = y + 50 + OffsetY * cSpace
                        ' ToDecimal gives 0 for blank or non-numeric text, so zero, negative and
                        ' unreadable amounts leave the field empty.
                        If ToDecimal(q1.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(q1.Field1), "0.00"), fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        End If

                        rcArea.X = x + 45
                        rcArea.Y = y + 55 + OffsetY * cSpace

                        C1PdfDocument1.DrawString(CStr(ht_company(2)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 65 + OffsetY * cSpace

                        C1PdfDocument1.DrawString(CStr(ht_company(3)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 75 + OffsetY * cSpace

                        C1PdfDocument1.DrawString(CStr(ht_company(4)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 85 + OffsetY * cSpace
                        C1PdfDocument1.DrawString(CStr(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 305
                        ' Field2 uses the same column as Field1 (x + 305) but sits 35 units lower,
                        ' at y + 85; the same zero-or-blank rule applies.
                        If ToDecimal(q1.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(q1.Field2), "0.00"), fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        End If

                        rcArea.X = x + 405
                        rcArea.Y = y + 86 + OffsetY * cSpace
                        strText = CStr(g_strYear)
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 45
                        rcArea.Y = y + 110 + OffsetY * cSpace


                        C1PdfDocument1.DrawString(CStr(ht_company(0)), fnt_arial_11, Brushes.Black, rcArea, fmtRight)


                        rcArea.X = x + 165

                        ' FederalID is stored encrypted and is decrypted here with g_MSGText
                        ' passed as the second argument.
                        C1PdfDocument1.DrawString(oSecurity.StringDecrypt(q.FederalID, g_MSGText), fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 400
                        strText = q1.Field6
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 122 + OffsetY * cSpace

                        rcArea.X = x + 305
                        If ToDecimal(q1.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(q1.Field3), "0.00"), fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        End If

                        rcArea.X = x + 400
                        strText = q1.Field7
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 45
                        rcArea.Y = y + 140 + OffsetY * cSpace

                        C1PdfDocument1.DrawString(q.VendorName, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 147 + OffsetY * cSpace
                        rcArea.X = x + 300
                        strText = q1.Field8
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 160 + OffsetY * cSpace
                        rcArea.X = x + 300
                        strText = q1.Field9
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.Y = y + 170 + OffsetY * cSpace
                        rcArea.X = x + 300
                        ' The Corrected flag prints "X"; any other value prints an empty string.
                        strText = IIf(q1.Corrected = True, "X", "")
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                        rcArea.X = x + 468
                        strText = ""
                        C1PdfDocument1.DrawString(strText, fnt_arial_11, Brushes.Black, rcArea, fmtRight)


                        ' With one address line, Address1 sits at y + 170; with two, Address1
                        ' moves up to y + 150 and Address2 takes y + 170. Either way, the city
                        ' line at y + 195 stays clear.
                        If q.Main_AddressInfo.Address2.Length = 0 Then
                            rcArea.X = x + 45
                            rcArea.Y = y + 170 + OffsetY * cSpace
                            C1PdfDocument1.DrawString(q.Main_AddressInfo.Address1, fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        Else
                            rcArea.X = x + 45
                            rcArea.Y = y + 150 + OffsetY * cSpace
                            C1PdfDocument1.DrawString(q.Main_AddressInfo.Address1, fnt_arial_11, Brushes.Black, rcArea, fmtRight)

                            rcArea.Y = y + 170 + OffsetY * cSpace
                            C1PdfDocument1.DrawString(q.Main_AddressInfo.Address2, fnt_arial_11, Brushes.Black, rcArea, fmtRight)
                        End If


                        rcArea.Y = y + 195 + OffsetY * cSpace
                        C1PdfDocument1.DrawString(q.Main_AddressInfo.City + ", " + q.Main_AddressInfo.State + " " + q.Main_AddressInfo.Zip, fnt_arial_11, Brushes.Black, rcArea, fmtRight)


                        rcArea.Y = y + 220 + OffsetY * cSpace

                        ' X is still x + 45 from the address block, so VendorID lines up under the
                        ' address.
                        C1PdfDocument1.DrawString(q.VendorID, fnt_arial_11, Brushes.Black, rcArea, fmtRight)


                    End If

                    ' The slot advances for every 1099 record that was found, even when the vendor
                    ' lookup failed. A blank slot stays on the page, and the three-per-page break
                    ' still counts it.
                    cSpace = cSpace + 1

                End If

            Next
            End Using

        Catch ex As Exception
            ' Any exception ends the whole run at that row. Forms already drawn stay in the
            ' document.
            MsgBox("Could not print 1099 " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
