' Fills selected W-2 records onto a PDF as a printed form. The method first picks a background
' image for the selected form type and tax year and draws it on the page. It then walks the
' checked, visible grid rows. For each row it loads the W-2 record and its employee, and draws
' amounts, names, addresses and state lines at fixed offsets. Each page holds two forms, one above
' the other, with every position shifted by a page-half height. Fonts, the image and the string
' format are handed to m_PrintResources instead of being disposed here.
Imports System.Data.Linq.SqlClient
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Imports System.Data
Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.Drawing.Printing
Imports C1.C1Preview
Imports C1.Win.C1Ribbon
Imports System.Linq

Partial Class PR_W2Report
    Inherits C1RibbonForm
    ''' <summary>
    ''' Draws into C1PdfDocument1, which is assumed to already have a current page. It reads
    ''' g_SelectedForm, g_Year, ht_company and the grid selection, and writes the x and y offsets
    ''' that every position below is added to.
    ''' </summary>
    Private Sub Print_Form_W2()
        ' fontT, fontTb and fontB are all plain Arial 12. They differ only in which fields use
        ' them, so the box 14 codes and captions can be restyled apart from the amounts.
        Dim fontT As Font = New System.Drawing.Font("Arial", 12)
        Dim fontTb As Font = New System.Drawing.Font("Arial", 12)
        Dim fontB As Font = New System.Drawing.Font("Arial", 12)
        ' Large fonts are used only for the year printed in the form title area. fontRB is used on
        ' the plain W-2, and fontRF on the other form types.
        Dim fontRB As Font = New System.Drawing.Font("Arial", 20, FontStyle.Bold)
        Dim fontRF As Font = New System.Drawing.Font("Arial", 24)
        Dim bLine As Boolean = False
        ' RectangleF is a structure, so this is a copy of the page rectangle. Moving its Y for the
        ' W-2 background does not change C1PdfDocument1.PageRectangle.
        Dim rectPage As RectangleF = C1PdfDocument1.PageRectangle
        ' idx_printR is the slot (0 = top, 1 = bottom) of the form being drawn on the current
        ' page. It multiplies page_Height to shift every Y coordinate.
        Dim idx_printR As Integer = 0
        ' pagerow is the number of forms per page. When idx_printR reaches it, a new page is
        ' started and idx_printR goes back to 0.
        Dim pagerow As Integer = 2
        ' page_Height is the vertical distance between the two copies on one page. For example,
        ' the SSN line is at y+40 in slot 0 and at y+40+396 = y+436 in slot 1.
        Dim page_Height As Integer = 396
        ' bBlankDocument only decides whether the void "X" is drawn. It is set for the laser form
        ' and for the fallback form type, whose images include the whole form.
        Dim bBlankDocument As Boolean = False
        Dim img As Image = Nothing
        ' Each named form type has two image variants: a _26 image for years after 2025, and a _16
        ' image for all earlier years.
        If g_SelectedForm = "W-2" Then
            If g_Year > 2025 Then
                img = My.Resources.fw2_b_26
            Else
                img = My.Resources.fw2_b_16 'fw2_b_16 is used for 2021
            End If
        ElseIf g_SelectedForm = "W-2c" Then
            If g_Year > 2025 Then
                img = My.Resources.fw2_c_26
            Else
                img = My.Resources.fw2_c_16 'fw2_c_16 is used for 2021
            End If
        ElseIf g_SelectedForm = "W-2-1" Then
            If g_Year > 2025 Then
                img = My.Resources.fw2_1_26
            Else
                img = My.Resources.fw2_1_16 'fw2_1_16 is used for 2021
            End If
        ElseIf g_SelectedForm = "W-2-2" Then
            If g_Year > 2025 Then
                img = My.Resources.fw2_2_26
            Else
                img = My.Resources.fw2_2_16 'fw2_2_16 is used for 2021
            End If
        ElseIf g_SelectedForm = "W-2 Laser" Then
            ' The laser image is chosen per year from the offset to 2021. For example, 2024 gives
            ' 3 and selects fw2_l_24. Years before 2021 or after 2026 fall to Case Else and use
            ' fw2_l_20.
            Select Case g_Year - 2021
                Case 5
                    img = My.Resources.fw2_l_26
                Case 4
                    img = My.Resources.fw2_l_25
                Case 3
                    img = My.Resources.fw2_l_24
                Case 2
                    img = My.Resources.fw2_l_23
                Case 1
                    img = My.Resources.fw2_l_22
                Case 0
                    img = My.Resources.fw2_l_21
                Case Else
                    img = My.Resources.fw2_l_20
            End Select
            bBlankDocument = True
        Else
            If g_Year > 2025 Then
                img = My.Resources.fw2_d_26
            Else
                img = My.Resources.fw2_d_16 'fw2_d_16 is used for 2021
            End If
            bBlankDocument = True
        End If

        ' Only the plain W-2 reads stored x and y adjustments. Its background is shifted by the
        ' same y as the text, so the image and the data move together. All other form types reset
        ' the offsets to zero and draw the image on the full page.
        If g_SelectedForm = "W-2" Then
            Module_XML.GetAdjustFormInformation("W-2", x, y)
            rectPage.Y = y
            C1PdfDocument1.DrawImage(img, rectPage)
        Else
            x = 0
            y = 0
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        End If


        ' rectF1 is reused as the drawing cell for every field. Only its X and Y are moved between
        ' calls, and its 1000 by 25 size stays fixed.
        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim StringFormat1 As New System.Drawing.StringFormat
        Dim att As String = ""
        ' This object is used only to run StringDecrypt on the stored SSN before drawing it.
        Dim wDispAdd As New WELSANOR.MainSecurityManager()

        Try
            ' Text is vertically centered in the 25-unit cell. This means each Y below is the
            ' middle of the printed line, not its top.
            StringFormat1.LineAlignment = StringAlignment.Center
            StringFormat1.Alignment = StringAlignment.Near

            ' The context is shared by all queries in the loop: W-2 records, employees and state
            ' IDs.
            Dim db9 As New MyDatabaseContext(g_strConnectionString)

            rectF1 = New RectangleF(x, y, 1000.0F, 25.0F)

            If bLine Then
                rectF1.Y = y + 355 + (page_Height * idx_printR)
                rectF1.X = x + 326
                C1PdfDocument1.DrawString("Form " + g_SelectedForm, fontTb, Brushes.Black, rectF1, StringFormat1)
                rectF1.Y = y + 348 + (page_Height * 1)
                rectF1.X = x + 328
                C1PdfDocument1.DrawString("Form " + g_SelectedForm, fontTb, Brushes.Black, rectF1, StringFormat1)
            Else
                Dim w2_id As Long = 0
                ' Only rows that are visible and whose column 2 is checked are printed. Column 1
                ' holds the W-2 record Id used for the lookup.
                For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                    If Not C1FlexGrid1.Rows(i).Visible OrElse Not CBool(C1FlexGrid1(i, 2)) Then
                        Continue For
                    End If
                    w2_id = C1FlexGrid1(i, 1)
                    ' First raises an exception when no record has this Id. The loop then ends in
                    ' the Catch, and the pages already drawn stay in the document.
                    Dim W2Obj As Object = db9.PR_W2Information.Where(Function(p) p.Id.Equals(w2_id)).First
                    If Not W2Obj Is Nothing Then
                        Dim emp_id As String = W2Obj.EmpID.ToString
                        ' The employee is found through the W-2 record's EmpID, converted to text
                        ' for the comparison.
                        Dim EMPObj = db9.PR_EmployeeInfo.Where(Function(p) p.Id.Equals(emp_id)).First
                        If Not EMPObj Is Nothing Then
                            ' A third form would not fit on the page. The method starts a new
                            ' page, rebuilds the cell and redraws the background the same way as
                            ' for the first page before drawing this record in slot 0.
                            If idx_printR = pagerow Then
                                idx_printR = 0
                                C1PdfDocument1.NewPage()

                                rectF1 = New RectangleF(x, y, 1000.0F, 25.0F)

                                If g_SelectedForm = "W-2" Then
                                    rectPage.Y = y
                                    C1PdfDocument1.DrawImage(img, rectPage)
                                Else
                                    x = 0
                                    y = 0
                                    C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                                End If
                            End If

                            ' X is set twice here, so the void mark lands at x+132. It is drawn
                            ' only for the image types where bBlankDocument is set.
                            rectF1.Y = y + 35 + (page_Height * idx_printR)
                            rectF1.X = x + 50
                            rectF1.X = x + 132
                            ' IIf evaluates to "X" when FieldVoid is true and to an empty string
                            ' otherwise. The checkbox code further down uses the same pattern.
                            att = IIf(W2Obj.FieldVoid, "X", "")

                            If bBlankDocument Then
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                            End If

                            rectF1.Y = y + 40 + (page_Height * idx_printR)
                            rectF1.X = x + 165
                            ' The SSN is stored encrypted and is decrypted with g_MSGText before
                            ' printing.
                            C1PdfDocument1.DrawString(wDispAdd.StringDecrypt(EMPObj.SSN, g_MSGText), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 63 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            ' ht_company entries 0 to 7 are printed down the left column as the
                            ' company block. Entries 5, 6 and 7 are joined with spaces on one
                            ' line.
                            C1PdfDocument1.DrawString(ht_company(0), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 345
                            ' Amounts are printed only when Val gives a value above zero, so zero,
                            ' negative or non-numeric values leave the box blank. The format puts
                            ' in group separators and two decimals. For example, 52345.5 becomes
                            ' "$52,345.50" and 0.5 becomes "$.50".
                            If (Not IsNothing(W2Obj.Field1) AndAlso Val(W2Obj.Field1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 465
                            If (Not IsNothing(W2Obj.Field2) AndAlso Val(W2Obj.Field2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 85 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            C1PdfDocument1.DrawString(ht_company(1), fontT, Brushes.Black, rectF1, StringFormat1)
                            ' The amount row sits 3 units below the company line on its left, so
                            ' the left and right columns use slightly different Y values.
                            rectF1.Y = y + 88 + (page_Height * idx_printR)
                            rectF1.X = x + 345
                            If (Not IsNothing(W2Obj.Field3) AndAlso Val(W2Obj.Field3) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field3), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 465
                            If (Not IsNothing(W2Obj.Field4) AndAlso Val(W2Obj.Field4) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field4), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 95 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            C1PdfDocument1.DrawString(ht_company(2), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 105 + (page_Height * idx_printR)
                            C1PdfDocument1.DrawString(ht_company(3), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 112 + (page_Height * idx_printR)
                            rectF1.X = x + 345
                            If (Not IsNothing(W2Obj.Field5) AndAlso Val(W2Obj.Field5) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field5), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 465
                            If (Not IsNothing(W2Obj.Field6) AndAlso Val(W2Obj.Field6) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field6), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 115 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            C1PdfDocument1.DrawString(ht_company(4), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 125 + (page_Height * idx_printR)
                            C1PdfDocument1.DrawString(ht_company(5) + " " + ht_company(6) + " " + ht_company(7), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 135 + (page_Height * idx_printR)
                            rectF1.X = x + 345
                            If (Not IsNothing(W2Obj.Field7) AndAlso Val(W2Obj.Field7) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field7), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 465
                            If (Not IsNothing(W2Obj.Field8) AndAlso Val(W2Obj.Field8) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field8), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 160 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            ' Field 9 is not printed. The right column at this Y holds only
                            ' Field10.
                            C1PdfDocument1.DrawString(EMPObj.EmpID, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 465
                            If (Not IsNothing(W2Obj.Field10) AndAlso Val(W2Obj.Field10) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field10), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 183 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            ' The first name and middle initial share one cell, and the last name
                            ' starts at x+180 on the same line.
                            C1PdfDocument1.DrawString(EMPObj.FName + " " + EMPObj.MInitial, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 180
                            C1PdfDocument1.DrawString(EMPObj.LName, fontT, Brushes.Black, rectF1, StringFormat1)
                            ' From 2026 on, Field11 moves up to y+173. For earlier years it stays
                            ' at y+183, on the employee-name line set above.
                            If g_Year > 2025 Then
                                rectF1.Y = y + 173 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                If (Not IsNothing(W2Obj.Field11) AndAlso Val(W2Obj.Field11) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field11), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            Else
                                rectF1.X = x + 345
                                If (Not IsNothing(W2Obj.Field11) AndAlso Val(W2Obj.Field11) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field11), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            End If

                            rectF1.Y = y + 203 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            C1PdfDocument1.DrawString(EMPObj.Main_AddressInfo.Address1, fontT, Brushes.Black, rectF1, StringFormat1)
                            ' The three box 13 checkboxes are 36 units apart. From 2026 on, the
                            ' row sits at y+197 and starts at x+346, instead of y+209 and x+348.
                            If g_Year > 2025 Then
                                rectF1.Y = y + 197 + (page_Height * idx_printR)
                                rectF1.X = x + 346
                                att = IIf(W2Obj.Field13_1, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 382
                                att = IIf(W2Obj.Field13_2, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 418
                                att = IIf(W2Obj.Field13_3, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                            Else
                                rectF1.Y = y + 209 + (page_Height * idx_printR)
                                rectF1.X = x + 348
                                att = IIf(W2Obj.Field13_1, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 384
                                att = IIf(W2Obj.Field13_2, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 420
                                att = IIf(W2Obj.Field13_3, "X", "")
                                C1PdfDocument1.DrawString(att, fontT, Brushes.Black, rectF1, StringFormat1)
                            End If

                            rectF1.Y = y + 213 + (page_Height * idx_printR)
                            rectF1.X = x + 45
                            C1PdfDocument1.DrawString(EMPObj.Main_AddressInfo.Address2, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 223 + (page_Height * idx_printR)
                            ' This is the city, state and ZIP line. VB string concatenation treats
                            ' a Nothing part as empty, so missing parts only leave gaps.
                            C1PdfDocument1.DrawString(EMPObj.Main_AddressInfo.City + ", " + EMPObj.Main_AddressInfo.State + " " + EMPObj.Main_AddressInfo.Zip, fontT, Brushes.Black, rectF1, StringFormat1)

                            ' Box 14 has four code and amount lines, with codes at x+345 and
                            ' amounts at x+400. The 2026 layout starts 13 units higher, and puts
                            ' its fourth line at y+268 instead of y+265.
                            If g_Year > 2025 Then
                                rectF1.Y = y + 222 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_1Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_1) AndAlso Val(W2Obj.Field14_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 232 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_2Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_2) AndAlso Val(W2Obj.Field14_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 242 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_3Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_3) AndAlso Val(W2Obj.Field14_3) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_3), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 268 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                ' In the 2026 layout, the fourth box 14 code and value are printed
                                ' as stored, with no positive-amount test or currency formatting.
                                If (Not IsNothing(W2Obj.Field14_4Code)) Then C1PdfDocument1.DrawString(W2Obj.Field14_4Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_4)) Then C1PdfDocument1.DrawString(W2Obj.Field14_4, fontB, Brushes.Black, rectF1, StringFormat1)
                            Else
                                rectF1.Y = y + 235 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_1Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_1) AndAlso Val(W2Obj.Field14_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 245 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_2Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_2) AndAlso Val(W2Obj.Field14_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 255 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_3Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_3) AndAlso Val(W2Obj.Field14_3) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_3), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.Y = y + 265 + (page_Height * idx_printR)
                                rectF1.X = x + 345
                                C1PdfDocument1.DrawString(W2Obj.Field14_4Code, fontB, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 400
                                If (Not IsNothing(W2Obj.Field14_4) AndAlso Val(W2Obj.Field14_4) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field14_4), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            End If

                            ' Box 12 has four code and amount pairs, spaced about 25 units apart,
                            ' with the code at x+470 and the amount at x+500. Their positions do
                            ' not change with the year.
                            rectF1.Y = y + 184 + (page_Height * idx_printR)
                            rectF1.X = x + 470
                            C1PdfDocument1.DrawString(W2Obj.Field12_1Code, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 500
                            If (Not IsNothing(W2Obj.Field12_1) AndAlso Val(W2Obj.Field12_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field12_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 209 + (page_Height * idx_printR)
                            rectF1.X = x + 470
                            C1PdfDocument1.DrawString(W2Obj.Field12_2Code, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 500
                            If (Not IsNothing(W2Obj.Field12_2) AndAlso Val(W2Obj.Field12_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field12_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 233 + (page_Height * idx_printR)
                            rectF1.X = x + 470
                            C1PdfDocument1.DrawString(W2Obj.Field12_3Code, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 500
                            If (Not IsNothing(W2Obj.Field12_3) AndAlso Val(W2Obj.Field12_3) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field12_3), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.Y = y + 258 + (page_Height * idx_printR)
                            rectF1.X = x + 470
                            C1PdfDocument1.DrawString(W2Obj.Field12_4Code, fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 500
                            If (Not IsNothing(W2Obj.Field12_4) AndAlso Val(W2Obj.Field12_4) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field12_4), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)

                            ' The first state line is at y+293 and the second at y+313. The state
                            ' code, state ID and the Field16 and Field17 amounts are printed only
                            ' when the state code is not empty.
                            rectF1.Y = y + 293 + (page_Height * idx_printR)
                            rectF1.X = x + 40
                            If Len(W2Obj.Field15_1) > 0 Then
                                C1PdfDocument1.DrawString(W2Obj.Field15_1, fontT, Brushes.Black, rectF1, StringFormat1)
                                att = W2Obj.Field15_1 & ""
                                ' The state ID is looked up by state code. FirstOrDefault gives
                                ' Nothing when there is no match, and appending "" then prints an
                                ' empty cell.
                                att = db9.PR_StateID.Where(Function(p) p.StateCode = att).Select(Function(p) p.SWTID).FirstOrDefault
                                rectF1.X = x + 70
                                C1PdfDocument1.DrawString(att + "", fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 200
                                If (Not IsNothing(W2Obj.Field16_1) AndAlso Val(W2Obj.Field16_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field16_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 285
                                If (Not IsNothing(W2Obj.Field17_1) AndAlso Val(W2Obj.Field17_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field17_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            End If
                            ' Field18, Field19 and Field20 are drawn whether or not a state code
                            ' exists, so they can appear on a line without state data.
                            rectF1.X = x + 365
                            If (Not IsNothing(W2Obj.Field18_1) AndAlso Val(W2Obj.Field18_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field18_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 455
                            If (Not IsNothing(W2Obj.Field19_1) AndAlso Val(W2Obj.Field19_1) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field19_1), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 530
                            C1PdfDocument1.DrawString(W2Obj.Field20_1, fontT, Brushes.Black, rectF1, StringFormat1)

                            rectF1.Y = y + 313 + (page_Height * idx_printR)
                            rectF1.X = x + 40
                            ' The second state line repeats the first one's columns, 20 units
                            ' lower.
                            If Len(W2Obj.Field15_2) > 0 Then
                                C1PdfDocument1.DrawString(W2Obj.Field15_2, fontT, Brushes.Black, rectF1, StringFormat1)
                                att = W2Obj.Field15_2 & ""
                                att = db9.PR_StateID.Where(Function(p) p.StateCode = att).Select(Function(p) p.SWTID).FirstOrDefault
                                rectF1.X = x + 70
                                C1PdfDocument1.DrawString(att + "", fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 200
                                If (Not IsNothing(W2Obj.Field16_2) AndAlso Val(W2Obj.Field16_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field16_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                                rectF1.X = x + 285
                                If (Not IsNothing(W2Obj.Field17_2) AndAlso Val(W2Obj.Field17_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field17_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            End If
                            rectF1.X = x + 365
                            If (Not IsNothing(W2Obj.Field18_2) AndAlso Val(W2Obj.Field18_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field18_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 455
                            If (Not IsNothing(W2Obj.Field19_2) AndAlso Val(W2Obj.Field19_2) > 0) Then C1PdfDocument1.DrawString(Format(Val(W2Obj.Field19_2), "$###,###.00"), fontT, Brushes.Black, rectF1, StringFormat1)
                            rectF1.X = x + 530
                            C1PdfDocument1.DrawString(W2Obj.Field20_2, fontT, Brushes.Black, rectF1, StringFormat1)
                            ' The title block of the plain W-2 depends on the year. After 2024 it
                            ' shows only "Form W-2 RPT". 2024 shows "Form W-2 STMT" plus a
                            ' caption. Earlier years print the year in large bold with "W-2 STMT"
                            ' and the caption.
                            If g_SelectedForm = "W-2" Then
                                If idx_printR = 0 Then
                                    ' The top slot uses slightly different title offsets from the
                                    ' bottom slot, for example y+355 and x+326 here against y+348
                                    ' and x+328 below.
                                    If g_Year > 2024 Then
                                        rectF1.Y = y + 355 + (page_Height * idx_printR)
                                        rectF1.X = x + 326
                                        C1PdfDocument1.DrawString("Form W-2 RPT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                    ElseIf g_Year > 2023 Then
                                        rectF1.Y = y + 355 + (page_Height * idx_printR)
                                        rectF1.X = x + 326
                                        C1PdfDocument1.DrawString("Form W-2 STMT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 365 + (page_Height * idx_printR)
                                        rectF1.X = x + 439
                                        ' Mid takes the last two digits of the year. For example,
                                        ' 2024 gives "Wage and Tax 24 Statement".
                                        att = "Wage and Tax " + Mid(g_Year.ToString, 3, 2) + " Statement"
                                        C1PdfDocument1.DrawString(att, fontB, Brushes.Black, rectF1, StringFormat1)
                                    Else
                                        rectF1.Y = y + 336 + (page_Height * idx_printR)
                                        rectF1.X = x + 293
                                        C1PdfDocument1.DrawString(g_Year, fontRB, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 355 + (page_Height * idx_printR)
                                        rectF1.X = x + 296
                                        C1PdfDocument1.DrawString("W-2 STMT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 365 + (page_Height * idx_printR)
                                        rectF1.X = x + 439
                                        att = "Wage and Tax " + Mid(g_Year.ToString, 3, 2) + " Statement"
                                        C1PdfDocument1.DrawString(att, fontB, Brushes.Black, rectF1, StringFormat1)
                                    End If

                                Else
                                    ' In the bottom slot, page_Height is already added through
                                    ' idx_printR = 1, so these smaller base offsets place the
                                    ' titles a few units higher than in the top slot.
                                    If g_Year > 2024 Then
                                        rectF1.Y = y + 348 + (page_Height * idx_printR)
                                        rectF1.X = x + 328
                                        C1PdfDocument1.DrawString("Form W-2 RPT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                    ElseIf g_Year > 2023 Then
                                        rectF1.Y = y + 349 + (page_Height * idx_printR)
                                        rectF1.X = x + 329
                                        C1PdfDocument1.DrawString("Form W-2 STMT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 365 + (page_Height * idx_printR)
                                        rectF1.X = x + 439
                                        att = "Wage and Tax " + Mid(g_Year.ToString, 3, 2) + " Statement"
                                        C1PdfDocument1.DrawString(att, fontB, Brushes.Black, rectF1, StringFormat1)
                                    Else
                                        rectF1.Y = y + 334 + (page_Height * idx_printR)
                                        rectF1.X = x + 295
                                        C1PdfDocument1.DrawString(g_Year, fontRB, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 350 + (page_Height * idx_printR)
                                        rectF1.X = x + 298
                                        C1PdfDocument1.DrawString("W-2 STMT", fontTb, Brushes.Black, rectF1, StringFormat1)
                                        rectF1.Y = y + 365 + (page_Height * idx_printR)
                                        rectF1.X = x + 439
                                        att = "Wage and Tax " + Mid(g_Year.ToString, 3, 2) + " Statement"
                                        C1PdfDocument1.DrawString(att, fontB, Brushes.Black, rectF1, StringFormat1)
                                    End If
                                End If
                            Else
                                ' The other form types print only the year, in fontRF, at the
                                ' title position. From 2026 on, nothing is drawn here.
                                If idx_printR = 0 Then
                                    rectF1.Y = y + 336 + (page_Height * idx_printR)
                                    rectF1.X = x + 293
                                    If g_Year < 2026 Then
                                        C1PdfDocument1.DrawString(g_Year, fontRF, Brushes.Black, rectF1, StringFormat1)
                                    End If
                                Else
                                    rectF1.Y = y + 334 + (page_Height * idx_printR)
                                    rectF1.X = x + 295
                                    If g_Year < 2026 Then
                                        C1PdfDocument1.DrawString(g_Year, fontRF, Brushes.Black, rectF1, StringFormat1)
                                    End If
                                End If
                            End If
                        End If
                        ' The slot advances for every W-2 record that was found. Each printed
                        ' record takes one half of a page, so every second record fills a page.
                        idx_printR = idx_printR + 1
                    End If
                Next
            End If
        Catch ex As Exception
            ' Any failure while drawing is shown as a message box. The partly filled document is
            ' kept, and no error is passed to the caller.
            MsgBox("Print Data Filling Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs on success and on failure. The image, fonts and string format are added to
            ' m_PrintResources instead of being disposed inside this method.
            m_PrintResources.AddRange(New IDisposable() {img, fontT, fontTb, fontB, fontRB, fontRF, StringFormat1})
        End Try

    End Sub
End Class
