' Draws 1099-R data onto a PDF, one form slot per grid row that is visible and checked, over a
' background image picked from Utility.g_My1099Copy. For each such row, the record Id in column 1
' is looked up in Main_1099 and its vendor in Main_Vendors through one MyDatabaseContext. Two
' slots fit on each page, and every Y position adds nJumpLines times the slot index. The copy type
' sets bHasState_Fed, which gates Box 1, and bHasState2, which shifts a few columns and stops the
' background from being redrawn on new pages. Payer text comes from integer keys of ht_company.
Imports System.Data.SqlClient
Imports WELSANOR
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq

Imports System.Math
Partial Module Module_PrintForms

    ''' <summary>
    ''' Writes onto the page that C1PdfDocument1 already has open. x and y are the origin that every
    ''' box offset is added to, and ht_company supplies the payer values.
    ''' </summary>
    Friend Sub PrintForm_1099_R_26(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, _
                                     ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        ' One Arial 11 font is used for every string on every page.
        Dim PrintFont As New Font("Arial", 11)
        Dim strData As String = ""
        ' RecordCount is the index of the slot on the current page, 0 or 1. It grows for each
        ' Main_1099 record found, and it returns to 0 on a new page.
        Dim RecordCount As Integer = 0
        ' This is the number of slots per page. When RecordCount reaches it, the next record opens
        ' a new page.
        Dim RowCount As Integer = 2
        ' This is the vertical distance between the two slots. The second slot's Box 1 lands at y
        ' + 15 + 396 = y + 411.
        Dim nJumpLines As Integer = 396

        ' When True, Box 1 is printed. Only the "VA Copy" and Else branches set it.
        Dim bHasState_Fed As Boolean = False
        ' When True, the Box 6 and state columns use their alternate offsets and the background is
        ' not redrawn after a page break. Only the "IRS Noncompliant Copy" and Else branches set
        ' it.
        Dim bHasState2 As Boolean = False
        Dim m_ImageOri As Image = Nothing

        ' Each named copy draws its background image on the current page. The image file is loaded
        ' only when Utility.g_strYear equals 2026, otherwise m_ImageOri stays Nothing. The Else
        ' branch loads no image and sets both flags.
        Select Case Utility.g_My1099Copy
            Case "C Copy"
                If Utility.g_strYear = 2026 Then
                    m_ImageOri = System.Drawing.Image.FromFile(Utility.g_strReportingImagePath & "PrintForm_1099R_EmployerC2026.jpg")
                End If
                C1PdfDocument1.DrawImage(m_ImageOri, C1PdfDocument1.PageRectangle)

            Case "Employee Copy B"
                If Utility.g_strYear = 2026 Then
                    m_ImageOri = System.Drawing.Image.FromFile(Utility.g_strReportingImagePath & "PrintForm_1099R_Rec2026.jpg")
                End If
                C1PdfDocument1.DrawImage(m_ImageOri, C1PdfDocument1.PageRectangle)

            Case "VA Copy"
                If Utility.g_strYear = 2026 Then
                    m_ImageOri = System.Drawing.Image.FromFile(Utility.g_strReportingImagePath & "PrintForm_1099R_IRSVA2026.jpg")
                End If
                C1PdfDocument1.DrawImage(m_ImageOri, C1PdfDocument1.PageRectangle)

                bHasState_Fed = True

            Case "IRS Noncompliant Copy"
                If Utility.g_strYear = 2026 Then
                    m_ImageOri = System.Drawing.Image.FromFile(Utility.g_strReportingImagePath & "PrintForm_1099R_IRSNONCO2026.jpg")
                End If
                C1PdfDocument1.DrawImage(m_ImageOri, C1PdfDocument1.PageRectangle)

                bHasState2 = True

            Case Else
                ' This branch keeps the same slot spacing as the declaration and turns on both the
                ' Box 1 and the alternate-layout flags.
                nJumpLines = 396
                bHasState2 = True
                bHasState_Fed = True

        End Select

        ' The rectangle is 1000 wide and 25 high. With LineAlignment set to Center below, each
        ' string is centred vertically in a 25-unit band starting at the given Y.
        Dim PrintRectangle As New RectangleF(x, y, 1000, 25)
        Dim PrintFormat As New StringFormat

        ' The vendor's stored federal ID is passed through StringDecrypt before it is printed.
        Dim eSecurity As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {PrintFont, m_ImageOri})
        ' Any exception ends the loop, so later rows are not drawn. Pages already drawn stay in
        ' the document, and the message is shown in a box.
        Try
            Dim oPageSetting As New clsPageSetting
            PrintFormat.LineAlignment = StringAlignment.Center
            PrintFormat.Alignment = StringAlignment.Near

            ' The context is disposed when the loop ends. Every Main_1099 and Main_Vendors query
            ' for every row runs through it.
            Using db = New MyDatabaseContext(Utility.g_strConnectionString)

            PrintRectangle = New RectangleF(x, y, 1000, 25)

            oPageSetting.RecID = 0
            ' The loop walks the non-fixed grid rows in order, so the page order follows the grid
            ' order.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row is skipped unless it is visible and column 2 converts to True. Column 1
                ' must hold the Main_1099 Id as a number.
                If Not (CBool(C1FlexGrid1.Rows(i).Visible) AndAlso CBool(C1FlexGrid1(i, 2))) Then Continue For
                oPageSetting.RecID = CLng(C1FlexGrid1(i, 1))

                ' First raises an exception when no Main_1099 row has this Id. Control then jumps
                ' to the Catch, and the rest of the rows are abandoned.
                Dim _Main1099 = db.Main_1099.Where(Function(p) p.Id.Equals(oPageSetting.RecID)).First

                If Not _Main1099 Is Nothing Then
                    Dim oCompany As New clsCompany
                    oCompany.strCompanyId = g_strMyCompanyID

                    Dim strFederalID As String = String.Empty
                    Dim strRoomNo As String = String.Empty

                    ' FirstOrDefault returns Nothing for an unknown VendorID. That record then
                    ' draws nothing, but RecordCount still advances, so its slot stays blank.
                    Dim _Vendor = db.Main_Vendors.Where(Function(p) p.Id.Equals(_Main1099.VendorID)).FirstOrDefault

                    If Not _Vendor Is Nothing Then
                        ' The page break is checked before drawing. For example, the third printed
                        ' record finds RecordCount = 2, starts a new page, resets the count to 0,
                        ' and draws at the top slot.
                        If RecordCount = RowCount Then
                            RecordCount = 0

                            C1PdfDocument1.NewPage()
                            PrintRectangle = New RectangleF(x, y, 1000, 25)

                            ' The background is redrawn on the new page only when bHasState2 is
                            ' False. That covers the C Copy, Employee Copy B and VA Copy images.
                            If bHasState2 = False Then
                                C1PdfDocument1.DrawImage(m_ImageOri, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        'Box 1
                        PrintRectangle.Y = y + 15 + nJumpLines * RecordCount
                        ' Box 1 (Field1) is drawn only when bHasState_Fed is set. Box 2 (Field2)
                        ' is drawn on the same line for every copy.
                        PrintRectangle.X = x + 173
                        strData = _Main1099.Field1

                        If bHasState_Fed = True Then
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Box 2
                        PrintRectangle.X = x + 231
                        strData = _Main1099.Field2
                        C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Fedeal ID.
                        PrintRectangle.X = x + 45
                        PrintRectangle.Y = y + 48 + nJumpLines * RecordCount
                        ' ht_company(1) is printed in the payer block, on the line the code marks
                        ' as the federal ID.
                        C1PdfDocument1.DrawString(ht_company(1), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Box 4
                        PrintRectangle.X = x + 305
                        ' An amount is printed only when ToDecimal gives a value above zero, so
                        ' zero or negative values leave the box empty. Format "0.00" adds no
                        ' thousands separator, so 1234.5 prints as "1234.50".
                        If ToDecimal(_Main1099.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field6), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Address
                        Call RetrieveRoomFromAddressLine(strFederalID, strRoomNo, ht_company(3), ht_company(4))

                        ' strFederalID and strRoomNo are passed to RetrieveRoomFromAddressLine
                        ' together with ht_company(3) and (4). Whatever the two strings hold
                        ' afterwards is printed on this payer address line, at x+45 and x+195.
                        PrintRectangle.X = x + 45
                        PrintRectangle.Y = y + 75 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(strFederalID, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 195
                        C1PdfDocument1.DrawString(strRoomNo, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Box 5
                        PrintRectangle.Y = y + 83 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field7), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Company Name
                        PrintRectangle.X = x + 45
                        ' ht_company(5) goes in the left column and ht_company(8) in the right
                        ' column on the same line.
                        PrintRectangle.Y = y + 100 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(ht_company(5), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 195
                        C1PdfDocument1.DrawString(ht_company(8), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        ' Field3 and Field4 are drawn on both layouts. Only Field3's position
                        ' changes: y+100 and x+362 when bHasState2 is set, y+105 and x+360
                        ' otherwise. Field4 stays at x+447.
                        If bHasState2 = True Then
                            'Box 6
                            PrintRectangle.Y = y + 100 + nJumpLines * RecordCount
                            PrintRectangle.X = x + 362
                            strData = _Main1099.Field3
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                            PrintRectangle.X = x + 447
                            strData = _Main1099.Field4
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        Else
                            'Box 6
                            PrintRectangle.Y = y + 105 + nJumpLines * RecordCount
                            PrintRectangle.X = x + 360
                            strData = _Main1099.Field3
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                            PrintRectangle.X = x + 447
                            strData = _Main1099.Field4
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'City and State
                        PrintRectangle.X = x + 45
                        ' ht_company(6) is drawn in the left column. ht_company(7), after passing
                        ' through RetrieveZipCode, is drawn at x+195.
                        PrintRectangle.Y = y + 125 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(ht_company(6), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        PrintRectangle.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(ht_company(7)), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Box 7
                        PrintRectangle.X = x + 305
                        PrintRectangle.Y = y + 140 + nJumpLines * RecordCount
                        ' Two amounts share this line: Field9 at x+305 and Field15 at x+405. Each
                        ' is printed only when it is positive.
                        If ToDecimal(_Main1099.Field9) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field9), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        If ToDecimal(_Main1099.Field15) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field15), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Vendor Information *****************************************
                        PrintRectangle.X = x + 45
                        ' The block starting here is labelled vendor information, yet it begins by
                        ' printing ht_company(0) at x+45. The decrypted vendor federal ID follows
                        ' at x+165.
                        PrintRectangle.Y = y + 160 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(ht_company(0), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Fedeal ID.
                        PrintRectangle.X = x + 165
                        ' StringDecrypt receives the stored FederalID with g_MSGText as its second
                        ' argument, and its result is drawn as-is.
                        C1PdfDocument1.DrawString(eSecurity.StringDecrypt(_Vendor.FederalID, g_MSGText), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        PrintRectangle.X = x + 45
                        PrintRectangle.Y = y + 183 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(_Vendor.VendorName, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        ' Field18 goes at x+305 and Field20 at x+405, on the same line as the
                        ' vendor name.
                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field18) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field18), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        If ToDecimal(_Main1099.Field20) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field20), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If


                        ' The same two strings are reused for the vendor's Address1 and Address2.
                        ' The payer values they held are overwritten here, after they have already
                        ' been printed.
                        Call RetrieveRoomFromAddressLine(strFederalID, strRoomNo, _Vendor.Main_AddressInfo.Address1, _Vendor.Main_AddressInfo.Address2)
                        PrintRectangle.Y = y + 220 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 45
                        C1PdfDocument1.DrawString(strFederalID, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        PrintRectangle.X = x + 228
                        C1PdfDocument1.DrawString(strRoomNo, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 285
                        ' The vendor City is drawn here at x+285. It is drawn again on the next
                        ' line at x+45.
                        C1PdfDocument1.DrawString(_Vendor.Main_AddressInfo.City, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        ' An empty string is drawn first, then the vendor State. Their X positions
                        ' are 352 and 402 with bHasState2, and 350 and 398 without it.
                        If bHasState2 = True Then
                            PrintRectangle.X = x + 352
                            strData = ""
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                            PrintRectangle.X = x + 402
                            strData = _Vendor.Main_AddressInfo.State
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        Else
                            PrintRectangle.X = x + 350
                            strData = ""
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                            PrintRectangle.X = x + 398
                            strData = _Vendor.Main_AddressInfo.State
                            C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If
                        PrintRectangle.X = x + 435
                        ' Field29 goes at x+435 on the vendor address line, printed only when it
                        ' is positive.
                        If ToDecimal(_Main1099.Field29) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field29), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.Y = y + 243 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 45
                        C1PdfDocument1.DrawString(_Vendor.Main_AddressInfo.City, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field21) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field21), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        ' Field22 is drawn as raw text with no amount check. Field16, Field19,
                        ' Field11, Field12, Field13, Field25, Field30 and Field32 are drawn the
                        ' same way.
                        PrintRectangle.X = x + 445
                        C1PdfDocument1.DrawString(_Main1099.Field22, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        ' The vendor State is drawn here and the vendor Zip after RetrieveZipCode.
                        ' Field16 follows at x+335, and Field24 at x+405 when it is positive.
                        PrintRectangle.Y = y + 267 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 45
                        C1PdfDocument1.DrawString(_Vendor.Main_AddressInfo.State, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        PrintRectangle.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(_Vendor.Main_AddressInfo.Zip), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 335
                        C1PdfDocument1.DrawString(_Main1099.Field16, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 405
                        If ToDecimal(_Main1099.Field24) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field24), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Second State
                        PrintRectangle.Y = y + 290 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field31) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field31), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        C1PdfDocument1.DrawString(_Main1099.Field19, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 505
                        If ToDecimal(_Main1099.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field17), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        'Box 10
                        PrintRectangle.Y = y + 305 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 45
                        If ToDecimal(_Main1099.Field27) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field27), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 165
                        C1PdfDocument1.DrawString(_Main1099.Field11, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Box 9a
                        PrintRectangle.X = x + 247
                        strData = _Main1099.Field13
                        C1PdfDocument1.DrawString(strData, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        'Box 9b
                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field14) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field14), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        C1PdfDocument1.DrawString(_Main1099.Field12, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        ' x + 45 + 460 equals x + 505, the rightmost column, which is also used by
                        ' Field26 and Field28 below.
                        PrintRectangle.X = x + 45 + 460
                        If ToDecimal(_Main1099.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field5), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat) 'HealthSaving
                        End If

                        'Distribution Code
                        PrintRectangle.Y = y + 325 + nJumpLines * RecordCount
                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field8) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field8), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        C1PdfDocument1.DrawString(_Main1099.Field32, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 45 + 460
                        If ToDecimal(_Main1099.Field26) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field26), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 45
                        ' The last line of the slot, at y+340, holds the vendor's VendorID,
                        ' Field25, Field23, Field30 and Field28. It stays within the 396-unit slot
                        ' height.
                        PrintRectangle.Y = y + 340 + nJumpLines * RecordCount
                        C1PdfDocument1.DrawString(_Vendor.VendorID, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 225
                        C1PdfDocument1.DrawString(_Main1099.Field25, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 305
                        If ToDecimal(_Main1099.Field23) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field23), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                        PrintRectangle.X = x + 405
                        C1PdfDocument1.DrawString(_Main1099.Field30, PrintFont, Brushes.Black, PrintRectangle, PrintFormat)

                        PrintRectangle.X = x + 45 + 460
                        If ToDecimal(_Main1099.Field28) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(_Main1099.Field28), "0.00"), PrintFont, Brushes.Black, PrintRectangle, PrintFormat)
                        End If

                    End If

                    ' The counter advances for every Main_1099 record found, even when its vendor
                    ' is missing. The check at the top of the next iteration then decides whether
                    ' a new page is needed.
                    RecordCount = RecordCount + 1


                End If

            Next
            End Using

        Catch ex As Exception
            ' g_MSGText is used as the message box title. The Sub returns normally after the
            ' message, so the caller goes on to use whatever pages were drawn.
            MsgBox("Exception: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub


End Module
