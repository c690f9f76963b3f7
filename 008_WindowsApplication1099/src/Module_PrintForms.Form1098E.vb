' Draws IRS Form 1098-E slips into a C1 PDF document, three slips per page, one for each visible,
' checked row of the supplied grid. A background face image is chosen from Utility.g_My1099Copy
' and Utility.g_strYear. When a face image is set, it is drawn again on each new page. Each row's
' id in grid column 1 is looked up in Main_1099, and that record's VendorId is looked up in
' Main_Vendors. The font and face image go into m_PrintResources so the caller can dispose of them
' after saving.
Partial Module Module_PrintForms
#Region "Print 1098-E"
    ''' <summary>
    ''' x and y are the offset of the first slip. ht_company keys 0 to 7 hold the filer text placed
    ''' in each slip, and keys 5, 6 and 7 are joined with commas on one line. C1FlexGrid1 must carry
    ''' the record id in column 1 and a boolean selection flag in column 2.
    ''' </summary>
    Friend Sub PrintForm_1098_E(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument,
                                ByVal x As Integer, ByVal y As Integer,
                                ByVal ht_company As Hashtable,
                                ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim f12 As Font = New Font(Lang.times_new_roman, 11)
        Dim r1 As RectangleF
        Dim sf1 As StringFormat
        Dim sText As String = ""
        Dim iCount As Integer = 0
        ' Slips are stacked iSeparation units apart. For example, the third slip (iCount 2) starts
        ' 2 × 261 = 522 units below the first.
        Dim iMaxRows As Integer = 3
        Dim iSeparation As Integer = 261
        Dim blnCopy As Boolean = False
        Dim imgFace As Image = Nothing
        ' Copy A and Copy C paint the year's face as the background, and only Copy C and the
        ' fallback branch print the Field2 text. Any other copy value prints on a plain page with
        ' a spacing of 263.
        If Utility.g_My1099Copy = "Copy A" Then
            Select Case Utility.g_strYear
                Case 2020
                    imgFace = My.Resources.f1098e_b_20
                Case 2021
                    imgFace = My.Resources.f1098e_b_21
                Case 2022
                    imgFace = My.Resources.f1098e_b_22
                Case 2023
                    imgFace = My.Resources.f1098e_b_23
                Case 2024
                    imgFace = My.Resources.f1098e_b_24
                Case 2025
                    imgFace = My.Resources.f1098e_b_25
            End Select
            C1PdfDocument1.DrawImage(imgFace, C1PdfDocument1.PageRectangle)
        ElseIf Utility.g_My1099Copy = "Copy C" Then
            Select Case Utility.g_strYear
                Case 2020
                    imgFace = My.Resources.f1098e_c_20
                Case 2021
                    imgFace = My.Resources.f1098e_c_21
                Case 2022
                    imgFace = My.Resources.f1098e_c_22
                Case 2023
                    imgFace = My.Resources.f1098e_c_23
            End Select
            C1PdfDocument1.DrawImage(imgFace, C1PdfDocument1.PageRectangle)
            blnCopy = True
        Else
            iSeparation = 263
            blnCopy = True
        End If

        r1 = C1PdfDocument1.PageRectangle
        sf1 = New StringFormat
        Dim oSecurity = New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {f12, imgFace})
        Try
            sf1.LineAlignment = StringAlignment.Center
            sf1.Alignment = StringAlignment.Near
            Using db As New MyDatabaseContext(Utility.g_strConnectionString)

            ' Every field keeps this 1000 by 25 box and changes only X and Y. Because of the
            ' centered line alignment, each string sits in the middle of a 25-high band starting
            ' at Y.
            r1 = New RectangleF(x, y, 1000, 25)

            Dim fx As Long = 0
            For r = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Starting at Rows.Fixed skips header rows. A row prints only if it is visible and
                ' its column 2 flag is true.
                If Not (CBool(C1FlexGrid1.Rows(r).Visible) AndAlso CBool(C1FlexGrid1(r, 2))) Then Continue For

                fx = C1FlexGrid1(r, 1)
                Dim oRow As Object = db.Main_1099.Where(Function(a) a.Id.Equals(fx)).FirstOrDefault

                If Not oRow Is Nothing Then
                    Dim fy As String = oRow.VendorId.ToString
                    Dim oVendor = db.Main_Vendors.Where(Function(a) a.Id.Equals(fy)).FirstOrDefault

                    If Not oVendor Is Nothing Then
                        ' A full page starts a new one and resets the slot index, so layout
                        ' offsets restart from y.
                        If iCount = iMaxRows Then
                            iCount = 0
                            C1PdfDocument1.NewPage()
                            r1 = New RectangleF(x, y, 1000, 25)

                            If imgFace IsNot Nothing Then _
                               C1PdfDocument1.DrawImage(imgFace, C1PdfDocument1.PageRectangle)
                        End If

                        ' Each Y is y plus a field offset plus iSeparation times the slot index.
                        ' For example, with y = 0 in slot 1, this line lands at 17 + 261 = 278.
                        r1.Y = y + 17 + iSeparation * iCount
                        r1.X = x + 173
                        sText = oRow.Field2
                        If blnCopy Then _
                           C1PdfDocument1.DrawString(sText, f12, Brushes.Black, r1, sf1)

                        r1.X = x + 231
                        sText = ""
                        C1PdfDocument1.DrawString(sText, f12, Brushes.Black, r1, sf1)

                        r1.X = x + 45
                        r1.Y = y + 45 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(1), f12, Brushes.Black, r1, sf1)
                        r1.Y = y + 55 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(2), f12, Brushes.Black, r1, sf1)
                        r1.Y = y + 65 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(3), f12, Brushes.Black, r1, sf1)
                        r1.Y = y + 75 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(4), f12, Brushes.Black, r1, sf1)
                        r1.Y = y + 85 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + ", " + ht_company(7), f12, Brushes.Black, r1, sf1)
                        r1.Y = y + 110 + iSeparation * iCount
                        C1PdfDocument1.DrawString(ht_company(0), f12, Brushes.Black, r1, sf1)

                        r1.X = x + 165
                        ' FederalID is decrypted here through the security manager, passing
                        ' g_MSGText, before it is drawn.
                        C1PdfDocument1.DrawString(oSecurity.StringDecrypt(oVendor.FederalID, g_MSGText), f12, Brushes.Black, r1, sf1)

                        r1.X = x + 305
                        ' Field1 prints only when it is greater than zero, with thousands
                        ' separators and two decimals, so 1234.5 becomes 1,234.50. Zero or a
                        ' negative value leaves the spot blank.
                        If ToDecimal(oRow.Field1) > 0 Then _
                           C1PdfDocument1.DrawString(Format(ToDecimal(oRow.Field1), "#,#0.00"), f12, Brushes.Black, r1, sf1)

                        r1.X = x + 45
                        r1.Y = y + 140 + iSeparation * iCount
                        C1PdfDocument1.DrawString(oVendor.VendorName, f12, Brushes.Black, r1, sf1)

                        r1.Y = y + 150 + iSeparation * iCount
                        ' With no second address line, Address1 moves down to offset 170, right
                        ' above the city line. Otherwise Address1 uses 150 and Address2 takes 170.
                        If oVendor.Main_AddressInfo.Address2.Length = 0 Then
                            r1.X = x + 45
                            r1.Y = y + 170 + iSeparation * iCount
                            C1PdfDocument1.DrawString(oVendor.Main_AddressInfo.Address1, f12, Brushes.Black, r1, sf1)
                        Else
                            r1.X = x + 45
                            C1PdfDocument1.DrawString(oVendor.Main_AddressInfo.Address1, f12, Brushes.Black, r1, sf1)
                            r1.Y = y + 170 + iSeparation * iCount
                            C1PdfDocument1.DrawString(oVendor.Main_AddressInfo.Address2, f12, Brushes.Black, r1, sf1)
                        End If

                        r1.Y = y + 195 + iSeparation * iCount
                        C1PdfDocument1.DrawString(oVendor.Main_AddressInfo.City + ", " + oVendor.Main_AddressInfo.State + " " + oVendor.Main_AddressInfo.Zip, f12, Brushes.Black, r1, sf1)

                        r1.Y = y + 220 + iSeparation * iCount
                        C1PdfDocument1.DrawString(oVendor.VendorID, f12, Brushes.Black, r1, sf1)

                        sText = IIf(oRow.Corrected = False, "", "")
                        r1.X = x + 469
                        C1PdfDocument1.DrawString(sText, f12, Brushes.Black, r1, sf1)
                    End If
                    ' The slot advances for every Main_1099 row that is found, even when its
                    ' vendor is not, so that row leaves an empty slot.
                    iCount = iCount + 1
                End If
            Next r
            End Using
        Catch ex As Exception
            ' Any exception raised while querying or drawing ends the loop and shows this message.
            ' Slips drawn before the exception stay in the document.
            MsgBox("Could not establish the connection to the database: " + ex.Message, vbExclamation, g_MSGText)
        End Try
    End Sub
#End Region

End Module
