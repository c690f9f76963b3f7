' Renders 1099-S forms into a C1 PDF document, three per page, for the grid rows the user has
' checked. The copy letter in g_My1099Copy and the tax year in g_strYear pick a form image that is
' stretched over each page; other copy letters print text with no background. Each checked row's
' Id is looked up in Main_1099 and its vendor in Main_Vendors, while payer text comes from the
' ht_company table. Every field is drawn at a fixed offset from x and y, shifted down by one slot
' height for each form already on the page.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports System.Linq
Imports System.Data
Imports System.Data.Linq.SqlClient
Imports WELSANOR

Partial Module Module_PrintForms

    ''' <summary>
    ''' Expects the PDF to already hold a page, because the first background is drawn on the current
    ''' page and new pages are added only after three forms. x and y are the origin for every offset
    ''' below.
    ''' </summary>
    Friend Sub PrintForm_1099_S(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal x As Integer, ByVal y As Integer, _
                            ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim font1 As New Font("Arial", 11)
        Dim Field_Count_Per_Page As Integer = 3
        ' Each form takes Text_Height units of page height. With 261, the third form (nn = 2) has
        ' Box 1 at y + 17 + 522 = y + 539.
        Dim Text_Height As Integer = 261
        ' blTest only controls whether Box 1 (Field6) is drawn, and copy B leaves it False.
        Dim blTest As Boolean = False

        Dim imgTemp As Image = Nothing
        ' Copies B and C draw their year's form image on the current page. Any other letter leaves
        ' imgTemp Nothing, uses a 263-unit slot and prints text alone.
        Select Case g_My1099Copy
            Case "B"
                Select Case g_strYear
                    Case 2025
                        imgTemp = My.Resources.f1099s_b_25
                    Case 2022, 2023, 2024
                        imgTemp = My.Resources.f1099s_b_22
                    Case 2021
                        imgTemp = My.Resources.f1099s_b_21
                    Case 2020
                        imgTemp = My.Resources.f1099s_b_20
                End Select
                C1PdfDocument1.DrawImage(imgTemp, C1PdfDocument1.PageRectangle)
            Case "C"
                Select Case g_strYear
                    Case 2022, 2023, 2024
                        imgTemp = My.Resources.f1099s_c_22
                    Case 2021
                        imgTemp = My.Resources.f1099s_c_21
                    Case 2020
                        imgTemp = My.Resources.f1099s_c_20
                End Select
                C1PdfDocument1.DrawImage(imgTemp, C1PdfDocument1.PageRectangle)
                blTest = True
            Case Else
                Text_Height = 263
                blTest = True

        End Select

        Dim rect As RectangleF = C1PdfDocument1.PageRectangle

        Dim fmt As New StringFormat
        Dim Security_Manager = New WELSANOR.MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {font1, imgTemp})
        Try
            ' Center line alignment puts text in the middle of the 25-unit-high rect, so each
            ' rect.Y marks the top of a text band rather than a baseline.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            Using oDB As New MyDatabaseContext(g_strConnectionString)
            Dim strSearch As String = ""
            Dim nn As Integer = 0

            ' One band is reused for every field, and only its X and Y change between draws.
            rect = New RectangleF(x, y, (1000), 25)
            Dim Where_Id As Long = 0L
            For intRow As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row is printed only when it is visible and its column 2 check value is True.
                ' Fixed header rows are excluded by the loop's start index.
                If (C1FlexGrid1.Rows(intRow).Visible AndAlso C1FlexGrid1(intRow, 2)) = False Then Continue For
                Where_Id = C1FlexGrid1(intRow, 1)
                ' First throws when no Main_1099 row has this Id, which jumps to the Catch and
                ' stops printing all remaining rows.
                Dim objMain_1099 As Object = oDB.Main_1099.Where(Function(s) s.Id.Equals(Where_Id)).First
                If (objMain_1099 IsNot Nothing) Then
                    Dim Where_Vendor_Id As String = objMain_1099.VendorID.ToString
                    ' When no vendor matches, nothing is drawn, yet nn still advances below, so
                    ' that form slot is left blank.
                    Dim objMain_Vendors As Main_Vendors = oDB.Main_Vendors.Where(Function(s) s.Id.Equals(Where_Vendor_Id)).FirstOrDefault
                    If (objMain_Vendors IsNot Nothing) Then
                        ' The page break comes before the fourth form. The new page gets the
                        ' background again, except for copy D or when no image was chosen.
                        If nn = Field_Count_Per_Page Then
                            nn = 0
                            C1PdfDocument1.NewPage()
                            rect = New RectangleF(x, y, (1000), 25)
                            If g_My1099Copy <> "D" AndAlso imgTemp IsNot Nothing Then C1PdfDocument1.DrawImage(imgTemp, C1PdfDocument1.PageRectangle)
                        End If

                        'Print Box 1
                        rect.Y = y + 17 + Text_Height * nn
                        rect.X = x + 173
                        strSearch = objMain_1099.Field6
                        If blTest Then C1PdfDocument1.DrawString(strSearch, font1, Brushes.Black, rect, fmt)

                        'Print Box 2
                        rect.X = x + 231
                        strSearch = objMain_1099.Field7
                        C1PdfDocument1.DrawString(strSearch, font1, Brushes.Black, rect, fmt)

                        'Print Payer's Name, Address, Phone and Federal ID
                        rect.X = x + 45
                        rect.Y = y + 45 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(ht_company.Item(1), String), font1, Brushes.Black, rect, fmt)
                        rect.X = x + 305
                        C1PdfDocument1.DrawString(CType(objMain_1099.Field1, String), font1, Brushes.Black, rect, fmt)

                        rect.X = x + 45
                        rect.Y = y + 55 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(ht_company.Item(2), String), font1, Brushes.Black, rect, fmt)
                        rect.Y = y + 65 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(ht_company.Item(3), String), font1, Brushes.Black, rect, fmt)
                        rect.Y = y + 75 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(ht_company.Item(4), String), font1, Brushes.Black, rect, fmt)
                        rect.Y = y + 85 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(ht_company.Item(5) + ", " + ht_company.Item(6) + " " + ht_company.Item(7), String), font1, Brushes.Black, rect, fmt)
                        ' Years after 2024 print all four digits at x+405. Years 2022 through 2024
                        ' print only the last two digits at x+417, for example 2023 becomes "23".
                        ' Years 2021 and earlier print no year.
                        If g_strYear > 2024 Then
                            rect.Y = y + 85 + Text_Height * nn
                            rect.X = x + 405
                            C1PdfDocument1.DrawString(CType(g_strYear, String), font1, Brushes.Black, rect, fmt)
                        ElseIf g_strYear > 2021 Then
                            rect.Y = y + 85 + Text_Height * nn
                            rect.X = x + 417
                            C1PdfDocument1.DrawString(Mid(CStr(g_strYear), 3), font1, Brushes.Black, rect, fmt)
                        End If

                        rect.X = x + 305
                        ' ToDecimal gives 0 for empty or non-numeric text, so such amounts stay blank;
                        ' 1234.5 prints as "1,234.50".
                        If ToDecimal(objMain_1099.Field2) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field2), "##,##0.00"), font1, Brushes.Black, rect, fmt)

                        'Print Filer's Name, Address and Phone
                        rect.X = x + 45
                        rect.Y = y + 110 + Text_Height * nn

                        C1PdfDocument1.DrawString(CType(ht_company.Item(0), String), font1, Brushes.Black, rect, fmt)
                        rect.X = x + 165
                        ' The vendor's FederalID is passed through StringDecrypt with g_MSGText
                        ' before it is printed.
                        C1PdfDocument1.DrawString(Security_Manager.StringDecrypt(objMain_Vendors.FederalID, g_MSGText), font1, Brushes.Black, rect, fmt)

                        rect.X = x + 305
                        ' Field3 is printed as stored, without number formatting, and only when it
                        ' converts to a positive value.
                        If (ToDecimal(objMain_1099.Field3) > 0) Then C1PdfDocument1.DrawString(CType(objMain_1099.Field3, String), font1, Brushes.Black, rect, fmt)

                        rect.Y = y + 120 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(objMain_1099.Field4, String), font1, Brushes.Black, rect, fmt)

                        'Print Recipent's Name, Address and Phone
                        rect.Y = y + 130 + Text_Height * nn
                        C1PdfDocument1.DrawString(CType(objMain_1099.Field5, String), font1, Brushes.Black, rect, fmt)

                        rect.X = x + 45
                        rect.Y = y + 140 + Text_Height * nn
                        C1PdfDocument1.DrawString(CStr(objMain_Vendors.VendorName), font1, Brushes.Black, rect, fmt)

                        rect.Y = y + 155 + Text_Height * nn
                        rect.X = x + 468
                        ' An empty string is drawn, so nothing appears at x+468 on this line.
                        ' rect.Y stays at y+155 for the address logic below.
                        strSearch = ""
                        C1PdfDocument1.DrawString(strSearch, font1, Brushes.Black, rect, fmt)

                        ' With no second address line, Address1 moves down to y+170. Otherwise
                        ' Address1 prints at y+155 (rect.Y from above) and Address2 takes y+170.
                        ' The city line stays at y+195 either way.
                        If (objMain_Vendors.Main_AddressInfo.Address2.Length = 0) Then
                            rect.X = x + 45
                            rect.Y = y + 170 + Text_Height * nn
                            C1PdfDocument1.DrawString(CStr(objMain_Vendors.Main_AddressInfo.Address1), font1, Brushes.Black, rect, fmt)
                        Else
                            rect.X = x + 45
                            C1PdfDocument1.DrawString(CStr(objMain_Vendors.Main_AddressInfo.Address1), font1, Brushes.Black, rect, fmt)
                            rect.Y = y + 170 + Text_Height * nn
                            C1PdfDocument1.DrawString(CStr(objMain_Vendors.Main_AddressInfo.Address2), font1, Brushes.Black, rect, fmt)
                        End If

                        ' VendorID is drawn twice: here in the right-hand column, and again on the
                        ' left at y+218.
                        rect.X = x + 468
                        rect.Y = y + 188 + Text_Height * nn
                        strSearch = objMain_Vendors.VendorID
                        C1PdfDocument1.DrawString(strSearch, font1, Brushes.Black, rect, fmt)

                        rect.Y = y + 195 + Text_Height * nn
                        rect.X = x + 45
                        C1PdfDocument1.DrawString(objMain_Vendors.Main_AddressInfo.City + ", " + objMain_Vendors.Main_AddressInfo.State + " " + objMain_Vendors.Main_AddressInfo.Zip, font1, Brushes.Black, rect, fmt)

                        rect.Y = y + 218 + Text_Height * nn
                        C1PdfDocument1.DrawString(CStr(objMain_Vendors.VendorID), font1, Brushes.Black, rect, fmt)
                        rect.X = x + 305
                        If ToDecimal(objMain_1099.Field8) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(objMain_1099.Field8), "##,##0.00"), font1, Brushes.Black, rect, fmt)

                    End If
                    ' nn counts the slots used on the current page and resets to 0 at the page
                    ' break above.
                    nn += 1
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any failure ends the whole loop. Forms already drawn stay in the document.
            MsgBox("Error system, (Error Message=" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Module
