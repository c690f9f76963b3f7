' Fills 1099-NEC forms into C1PdfDocument1 for every visible, checked grid row, with two copies of
' the same recipient on each page over a year-specific form image. Column 1 of each selected row
' holds a Main_1099 Id, and that record's ContactId finds the PR_EmployeeInfo row; a row missing
' either record is skipped without using a page. The first background is drawn on the document's
' current page before the loop, and each later record opens a new page and redraws it. The image,
' font and StringFormat are handed to m_PrintResources so they outlive this method, while the
' database context is disposed on exit.
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid
Imports System.Resources
Imports C1.Win.C1Input
Imports C1.C1Report
Imports WELSANOR

Partial Friend Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Expects C1PdfDocument1 to be open on a page, because the background and first record go onto
    ''' whatever page is current. Any exception stops the loop at that record and shows a message
    ''' box, and the pages already drawn stay in the document.
    ''' </summary>
    Friend Sub PrintForm_1099_NEC_3up()
        Dim strText As String = ""
        Dim MyFont = New Font("Courier New", 11)
        ' II_rec counts the records drawn on the current page, and Line_Bottom is the count that
        ' forces a new page, so with 1 each record gets its own page.
        Dim II_rec As Integer = 0
        Dim Line_Bottom As Integer = 1
        ' Vertical distance in page units between the top copy and the lower copy on a page.
        Dim Above_start As Integer = 260

        ' Both flags stay False, so the CORRECTED mark and the second-TIN text are computed below
        ' but never drawn.
        Dim bShow_Marks As Boolean = False
        Dim bShow_Double As Boolean = False
        Dim rectClip As RectangleF
        Dim sf As StringFormat
        Dim img As Image = Nothing

        ' A year outside 2021 to 2025 leaves img Nothing; the text is still drawn, only without a
        ' form background.
        Select Case g_Year
            Case 2025
                img = My.Resources.f1099nec_3_25
            Case 2024
                img = My.Resources.f1099nec_3_24
            Case 2023
                img = My.Resources.f1099nec_3_23
            Case 2022
                img = My.Resources.f1099nec_3_22
            Case 2021
                img = My.Resources.f1099nec_3_21
        End Select
        ' The document reads the image until Print_1099_Nec has saved it.
        m_PrintResources.Add(img)

        ' Draws the form over the whole page so the text positions below line up with its boxes.
        If img IsNot Nothing Then C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

        rectClip = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' The document reads the font and format until Print_1099_Nec has saved it.
        m_PrintResources.AddRange(New IDisposable() {MyFont, sf})

        Dim SecurityManager As New MainSecurityManager()
        Dim dbContext As MyDatabaseContext = Nothing

        Try
            Dim obj_1099 As Object
            Dim obj_employ As PR_EmployeeInfo
            Dim ii_1099ID As Long
            Dim i As Integer

            ' Each string is left-aligned at X and centred vertically in a 25-unit-high box, so a
            ' field's text centre sits 12.5 units below its Y.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            dbContext = New MyDatabaseContext(g_strConnectionString)
            ' Every field position is an offset from the class's x and y origin; only X and Y
            ' change from here on, width 1000 and height 25 stay.
            rectClip = New RectangleF(x, y, 1000, 25)
            ii_1099ID = 0
            ' Starts after the fixed header rows so only data rows are read.
            For i = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Column 2 is the selection check; hidden rows, such as ones filtered out, are
                ' skipped even when checked.
                If C1FlexGrid1.Rows(i).Visible = False OrElse CBool(C1FlexGrid1(i, 2)) = False Then
                    Continue For
                End If

                ii_1099ID = CType(C1FlexGrid1(i, 1), Long)
                ' FirstOrDefault gives Nothing when no Main_1099 row has this Id, and the record
                ' is then skipped silently.
                obj_1099 = (From p In dbContext.Main_1099
                           Where p.Id.Equals(ii_1099ID)).FirstOrDefault()

                If obj_1099 IsNot Nothing Then
                    ' The employee Id is matched against the text form of ContactId, so the value
                    ' is converted before the query.
                    Dim str_ContactID As String = obj_1099.ContactId.ToString()
                    obj_employ = (From p In dbContext.PR_EmployeeInfo
                           Where p.Id.Equals(str_ContactID)).FirstOrDefault()

                    If obj_employ IsNot Nothing Then
                        ' Trace for records A, B, C: A is drawn on the first page with II_rec 0,
                        ' then II_rec becomes 1; B finds 1 = Line_Bottom, opens a page, resets to
                        ' 0 and draws; C repeats this. So the first copy is always drawn with
                        ' II_rec 0.
                        If II_rec = Line_Bottom Then
                            II_rec = 0
                            C1PdfDocument1.NewPage()
                            rectClip = New RectangleF(x, y, 1000, 25)
                            If img IsNot Nothing Then C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                        End If

                        ' With II_rec 0 this row sits at y + 17; the lower copy uses y + 17 + 260
                        ' = y + 277.
                        rectClip.Y = y + 17 + (Above_start * II_rec)

                        rectClip.X = x + 173
                        ' IIf evaluates both branches and returns Object, so strText becomes "X"
                        ' or an empty string.
                        strText = IIf(obj_1099.CorrectedBy, "X", "")
                        If bShow_Marks Then C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 231
                        strText = IIf(obj_1099.VoidBy, "X", "")
                        ' The VOID mark is drawn unconditionally; for a record that is not void it
                        ' draws an empty string.
                        C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        '-----------------left---------------------
                        rectClip.X = x + 45
                        rectClip.Y = y + 45 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 55 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(CStr(ht_company(2)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 65 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(CStr(ht_company(3)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 75 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(CStr(ht_company(4)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 85 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), MyFont, Brushes.Black, rectClip, sf)

                        ' For 2025 the full "2025" prints at x + 405; for 2022 Mid from position 3
                        ' gives "22" at x + 417; 2021 prints no year.
                        If g_Year > 2022 Then
                            rectClip.Y = y + 85 + (Above_start * II_rec)
                            rectClip.X = x + 405
                            C1PdfDocument1.DrawString(CStr(g_Year), MyFont, Brushes.Black, rectClip, sf)
                        ElseIf g_Year > 2021 Then
                            rectClip.Y = y + 85 + (Above_start * II_rec)
                            rectClip.X = x + 417
                            C1PdfDocument1.DrawString(Mid(CStr(g_Year), 3), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 45
                        rectClip.Y = y + 115 + (Above_start * II_rec)
                        ' ht_company entry 0 goes on the TIN row at the left, before the
                        ' recipient's TIN at x + 165.
                        C1PdfDocument1.DrawString(CStr(ht_company(0)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 165
                        ' The top copy always shows the decrypted SSN; the lower copy may show
                        ' FederalID instead.
                        C1PdfDocument1.DrawString(SecurityManager.StringDecrypt(obj_employ.SSN, g_MSGText), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 305
                        ' Amounts under or equal to zero are left blank; 1234.5 formats as
                        ' "$1234.50", without thousands separators.
                        If Not IsNothing(obj_1099.Payer) AndAlso ToDecimal(obj_1099.Payer) > 0 Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.Payer), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 470
                        rectClip.Y = y + 130 + (Above_start * II_rec)
                        ' Direct_Sales is compared as the text "True", and the amount is printed
                        ' as stored, without formatting.
                        strText = IIf(obj_1099.Direct_Sales = "True", obj_1099.Direct_Sales_Amount, "")
                        C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 140 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(obj_employ.FName + " " + obj_employ.LName, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 155 + (Above_start * II_rec)

                        ' With no Address2, Address1 drops to y + 175 so the last street line
                        ' always sits just above the city line at y + 200.
                        If obj_employ.Main_AddressInfo.Address2.Length = 0 Then
                            rectClip.Y = y + 175 + (Above_start * II_rec)
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address1, MyFont, Brushes.Black, rectClip, sf)
                        Else
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address1, MyFont, Brushes.Black, rectClip, sf)
                            rectClip.Y = y + 175 + (Above_start * II_rec)
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address2, MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 305
                        rectClip.Y = y + 161 + (Above_start * II_rec)
                        ' StatePayer is printed only from 2025 on, in the box at y + 161.
                        If g_Year > 2024 AndAlso (Not IsNothing(obj_1099.StatePayer) AndAlso ToDecimal(obj_1099.StatePayer) > 0) Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.StatePayer), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 305
                        rectClip.Y = y + 185 + (Above_start * II_rec)
                        If Not IsNothing(obj_1099.StateTaxWithheld) AndAlso ToDecimal(obj_1099.StateTaxWithheld) > 0 Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.StateTaxWithheld), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 200 + (Above_start * II_rec)
                        C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.City + ", " + obj_employ.Main_AddressInfo.State + " " + obj_employ.Main_AddressInfo.Zip, MyFont, Brushes.Black, rectClip, sf)


                        rectClip.Y = y + 210 + (Above_start * II_rec)
                        rectClip.X = x + 305
                        ' Val reads the leading number of the text, so "12ab" gives 12 and text
                        ' starting with letters gives 0, which leaves the box empty.
                        If Val(obj_1099.State) > 0 Then C1PdfDocument1.DrawString(Format(Val(obj_1099.State), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 405
                        ' PayerID is printed as stored, but only when its leading number is above
                        ' zero.
                        If Val(obj_1099.PayerID) > 0 Then C1PdfDocument1.DrawString(obj_1099.PayerID, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 505
                        If Val(obj_1099.StateID) > 0 Then C1PdfDocument1.DrawString(Format(Val(obj_1099.StateID), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        '-----right------------------------------------------
                        rectClip.Y = y + 220 + (Above_start * II_rec)
                        rectClip.X = x + 250
                        ' SecondBy is compared as the text "True"; with bShow_Double False nothing
                        ' is drawn either way.
                        strText = IIf(obj_1099.SecondBy = "True", obj_1099.SecondTINNot, "")
                        If bShow_Double = True Then C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 305
                        If Val(obj_1099.Other) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(obj_1099.Other), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 405
                        If Val(obj_1099.TaxYear) > 0 Then
                            C1PdfDocument1.DrawString(obj_1099.TaxYear, MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 505
                        If Val(obj_1099.State) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(obj_1099.State), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 45
                        rectClip.Y = y + 220 + (Above_start * II_rec)
                        ' EmpID shares the y + 220 row with the right-hand boxes, at the left
                        ' edge.
                        C1PdfDocument1.DrawString(obj_employ.EmpID, MyFont, Brushes.Black, rectClip, sf)

                        '-----------------second copy---------------------
                        rectClip = New RectangleF(x, y, 1000, 25)
                        rectClip.Y = y + 17 + (Above_start * 1)

                        rectClip.X = x + 173
                        strText = IIf(obj_1099.CorrectedBy, "X", "")
                        If bShow_Marks Then C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 231
                        strText = IIf(obj_1099.VoidBy, "X", "")
                        C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 45 + (Above_start * 1)
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 55 + (Above_start * 1)
                        C1PdfDocument1.DrawString(CStr(ht_company(2)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 65 + (Above_start * 1)
                        C1PdfDocument1.DrawString(CStr(ht_company(3)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 75 + (Above_start * 1)
                        C1PdfDocument1.DrawString(CStr(ht_company(4)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 85 + (Above_start * 1)
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), MyFont, Brushes.Black, rectClip, sf)

                        If g_Year > 2022 Then
                            rectClip.Y = y + 85 + (Above_start * 1)
                            rectClip.X = x + 405
                            C1PdfDocument1.DrawString(CStr(g_Year), MyFont, Brushes.Black, rectClip, sf)
                        ElseIf g_Year > 2021 Then
                            rectClip.Y = y + 85 + (Above_start * 1)
                            rectClip.X = x + 417
                            C1PdfDocument1.DrawString(Mid(CStr(g_Year), 3), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 45
                        rectClip.Y = y + 115 + (Above_start * 1)
                        C1PdfDocument1.DrawString(CStr(ht_company(0)), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 165
                        ' A FederalID that is empty, blank or only dashes, such as "--", fails
                        ' this test and the SSN is shown instead.
                        strText = SecurityManager.StringDecrypt(obj_employ.FederalID, g_MSGText)
                        If strText.Replace("-", "").Trim().Length <> 0 Then
                            C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)
                        Else
                            C1PdfDocument1.DrawString(SecurityManager.StringDecrypt(obj_employ.SSN, g_MSGText), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 305
                        If Not IsNothing(obj_1099.Payer) AndAlso ToDecimal(obj_1099.Payer) > 0 Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.Payer), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 470
                        rectClip.Y = y + 130 + (Above_start * 1)
                        strText = IIf(obj_1099.Direct_Sales = "True", obj_1099.Direct_Sales_Amount, "")
                        C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 140 + (Above_start * 1)
                        ' An empty or missing BusinessName falls back to first and last name, as
                        ' on the top copy.
                        If IsNothing(obj_employ.BusinessName) Then
                            C1PdfDocument1.DrawString(obj_employ.FName + " " + obj_employ.LName, MyFont, Brushes.Black, rectClip, sf)
                        ElseIf obj_employ.BusinessName.Length = 0 Then
                            C1PdfDocument1.DrawString(obj_employ.FName + " " + obj_employ.LName, MyFont, Brushes.Black, rectClip, sf)
                        Else
                            C1PdfDocument1.DrawString(obj_employ.BusinessName, MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 45
                        rectClip.Y = y + 155 + (Above_start * 1)

                        ' Same rule as the top copy: a single street line moves down to y + 175.
                        If obj_employ.Main_AddressInfo.Address2.Length = 0 Then
                            rectClip.Y = y + 175 + (Above_start * 1)
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address1, MyFont, Brushes.Black, rectClip, sf)
                        Else
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address1, MyFont, Brushes.Black, rectClip, sf)
                            rectClip.Y = y + 175 + (Above_start * 1)
                            C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.Address2, MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 305
                        rectClip.Y = y + 161 + (Above_start * 1)
                        If g_Year > 2024 AndAlso (Not IsNothing(obj_1099.StatePayer) AndAlso ToDecimal(obj_1099.StatePayer) > 0) Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.StatePayer), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 305
                        rectClip.Y = y + 185 + (Above_start * 1)
                        ' State tax withheld uses the same positive-only rule and "$#0.00" format
                        ' as the payer amount.
                        If Not IsNothing(obj_1099.StateTaxWithheld) AndAlso ToDecimal(obj_1099.StateTaxWithheld) > 0 Then _
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj_1099.StateTaxWithheld), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 45
                        rectClip.Y = y + 200 + (Above_start * 1)
                        C1PdfDocument1.DrawString(obj_employ.Main_AddressInfo.City + ", " + obj_employ.Main_AddressInfo.State + " " + obj_employ.Main_AddressInfo.Zip, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 210 + (Above_start * 1)
                        rectClip.X = x + 305
                        If Val(obj_1099.State) > 0 Then C1PdfDocument1.DrawString(Format(Val(obj_1099.State), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 405
                        If Val(obj_1099.PayerID) > 0 Then C1PdfDocument1.DrawString(obj_1099.PayerID, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 505
                        ' StateID is parsed with Val and formatted as money, the same as the top
                        ' copy.
                        If Val(obj_1099.StateID) > 0 Then C1PdfDocument1.DrawString(Format(Val(obj_1099.StateID), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)

                        rectClip.Y = y + 220 + (Above_start * 1)
                        rectClip.X = x + 250
                        strText = IIf(obj_1099.SecondBy = "True", obj_1099.SecondTINNot, "")
                        If bShow_Double = True Then C1PdfDocument1.DrawString(strText, MyFont, Brushes.Black, rectClip, sf)

                        rectClip.X = x + 305
                        If Val(obj_1099.Other) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(obj_1099.Other), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 405
                        If Val(obj_1099.TaxYear) > 0 Then
                            C1PdfDocument1.DrawString(obj_1099.TaxYear, MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 505
                        If Val(obj_1099.State) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(obj_1099.State), "$#0.00"), MyFont, Brushes.Black, rectClip, sf)
                        End If

                        rectClip.X = x + 45
                        rectClip.Y = y + 220 + (Above_start * 1)
                        ' The lower copy's EmpID closes the record before II_rec advances.
                        C1PdfDocument1.DrawString(obj_employ.EmpID, MyFont, Brushes.Black, rectClip, sf)

                        ' II_rec advances only for a record drawn, so a record with no matching
                        ' employee leaves no page. The following record then starts a new page.
                        II_rec += 1
                    End If
                End If
            Next

        Catch ex As Exception
            ' g_MSGText is passed as the message box title.
            MsgBox("PrintForm : " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and failure, so the database context is released even when a record
            ' throws.
            If dbContext IsNot Nothing Then dbContext.Dispose()
        End Try
    End Sub
End Class
