' Prints 1099-C forms into a C1 PDF document, one form for each selected grid row, stacked three
' to a page. The chosen copy and tax year pick a scanned form image as the page background, or
' none in blank-form mode, and set flags that move or hide some fields. For each row the Main_1099
' record is read by the grid's key, its vendor is then read through the record's VendorID, and
' company fields from ht_company, vendor fields and record fields are drawn at fixed offsets from
' x and y. The font and bitmap go into m_PrintResources so they stay alive until the caller
' disposes them after saving.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

Partial Module Module_PrintForms

    Friend Sub PrintForm_1099_C(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        Dim PrintFont As Font = New Font("Arial", 11)
        Dim i As Integer = 0
        ' Forms per page: when the slot counter i reaches this value a new page begins and i goes
        ' back to 0.
        Dim l_Y As Integer = 3
        ' Vertical distance between the three form slots on a page. In blank-form mode it becomes
        ' 263, so the third slot starts 4 points lower than with a background.
        Dim y_add As Integer = 261
        Dim bolIs2015 As Boolean = False
        Dim bolIs2020RecipBlank As Boolean = False
        Dim bitmap1 As Image = Nothing
        Dim strAddress As String = ""
        Dim stmp As String = ""

        ' The copy string sets both the background image and the flags. Copy B leaves
        ' bolIs2020RecipBlank False, so its Corrected box is never printed. Copy C and blank mode
        ' both print it.
        Select Case Utility.g_My1099Copy
            Case "1-Recipient's Copy B"
                Select Case Utility.g_strYear
                    Case 2025, 2026
                        bitmap1 = My.Resources.f1099c_b_25
                    Case 2022, 2023, 2024
                        bitmap1 = My.Resources.f1099c_b_22
                    Case 2021
                        bitmap1 = My.Resources.f1099c_b_21
                    Case 2020
                        bitmap1 = My.Resources.f1099c_b_20
                End Select
                C1PdfDocument1.DrawImage(bitmap1, C1PdfDocument1.PageRectangle)
            Case "2-Recipient's Copy C"
                Select Case Utility.g_strYear
                    Case 2022, 2023, 2024
                        bitmap1 = My.Resources.f1099c_c_22
                    Case 2021
                        bitmap1 = My.Resources.f1099c_c_21
                    Case 2020
                        bitmap1 = My.Resources.f1099c_c_20
                End Select
                C1PdfDocument1.DrawImage(bitmap1, C1PdfDocument1.PageRectangle)
                bolIs2020RecipBlank = True
            Case Else '"No Blank Form"
                y_add = 263
                bolIs2020RecipBlank = True
                ' In blank mode bitmap1 stays Nothing, and bolIs2015 stops it from being drawn on
                ' later pages.
                bolIs2015 = True
        End Select

        Dim RectangleF1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim StringFormat1 As StringFormat = New StringFormat()
        Dim oManageME As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {PrintFont, bitmap1})
        Try
            ' Every field is drawn in a 25-point-tall box that is centered vertically, so a Y
            ' value is the box top and the text sits about 12.5 points below it.
            StringFormat1.LineAlignment = StringAlignment.Center
            StringFormat1.Alignment = StringAlignment.Near

            Using db As New MyDatabaseContext(Utility.g_strConnectionString)
            RectangleF1 = New RectangleF(x, y, 1000, 25)

            Dim Main_1099_instance As Object
            Dim Main_Vendors As Main_Vendors
            Dim fkey As Long = 0

            ' Only visible rows whose column 2 is true are printed. Column 1 holds the Main_1099
            ' Id.
            For i_row_count As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(i_row_count).Visible AndAlso C1FlexGrid1(i_row_count, 2) Then  'check if row is visible and this is where it has been issued for most recent year only
                    fkey = CLng(C1FlexGrid1(i_row_count, 1))

                    Main_1099_instance = db.Main_1099.Where(Function(m) m.Id.Equals(fkey)).FirstOrDefault()
                    ' A missing Main_1099 record is skipped without using a slot. A record whose
                    ' vendor is missing still increments i below, so its slot on the page stays
                    ' empty.
                    If Not Main_1099_instance Is Nothing Then
                        Dim ckey As String = Main_1099_instance.VendorID.ToString
                        Main_Vendors = db.Main_Vendors.Where(Function(d) d.Id.Equals(ckey)).FirstOrDefault()
                        If Not Main_Vendors Is Nothing Then
                            ' Page break check made before drawing. With l_Y = 3, the fourth
                            ' printed form calls NewPage and is drawn at slot 0 of the new page,
                            ' and the background is redrawn unless blank mode is on.
                            If i = l_Y Then
                                i = 0
                                C1PdfDocument1.NewPage()
                                RectangleF1 = New RectangleF(x, y, 1000, 25)
                                If Not bolIs2015 Then
                                    C1PdfDocument1.DrawImage(bitmap1, C1PdfDocument1.PageRectangle)
                                End If
                            End If
                            ' Slot offset: at i = 2 with y_add 261, this line lands at y + 17 +
                            ' 522 = y + 539.
                            RectangleF1.Y = y + 17 + (y_add * i)
                            RectangleF1.X = x + 173
                            stmp = IIf(Main_1099_instance.Corrected, "X", "")
                            If bolIs2020RecipBlank Then
                                C1PdfDocument1.DrawString(stmp, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If

                            RectangleF1.X = x + 231
                            stmp = IIf(Main_1099_instance.Void, "X", "")
                            C1PdfDocument1.DrawString(stmp, PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 45 + (y_add * i)
                            ' ht_company entries are used by index: 1 to 4 are drawn as separate
                            ' lines, 5, 6 and 7 are joined as "5, 6 7", and 0 goes in the account
                            ' area further down.
                            C1PdfDocument1.DrawString(ht_company(1), PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 305
                            C1PdfDocument1.DrawString("", PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 55 + (y_add * i)
                            C1PdfDocument1.DrawString(ht_company(2), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            RectangleF1.Y = y + 65 + (y_add * i)
                            C1PdfDocument1.DrawString(ht_company(3), PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 305
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), "(###) ###-####"), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If

                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 75 + (y_add * i)
                            C1PdfDocument1.DrawString(ht_company(4), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            RectangleF1.Y = y + 85 + (y_add * i)
                            C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + " " + ht_company(7), PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            'date paid
                            If Utility.g_strYear > 2024 Then
                                RectangleF1.Y = y + 85 + (y_add * i)
                                RectangleF1.X = x + 400
                                C1PdfDocument1.DrawString(Utility.g_strYear, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            ElseIf Utility.g_strYear > 2021 Then
                                RectangleF1.Y = y + 85 + (y_add * i)
                                RectangleF1.X = x + 417
                                C1PdfDocument1.DrawString(Mid(Utility.g_strYear, 3), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If

                            'employee fica and next is state id
                            RectangleF1.X = x + 305
                            RectangleF1.Y = y + 90 + (y_add * i)
                            ' The amount is printed only when ToDecimal gives more than zero,
                            ' formatted with two decimals, so 1234.5 prints as "1234.50". Zero or
                            ' negative values leave the box empty.
                            If ToDecimal(Main_1099_instance.Field2) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099_instance.Field2), "0.00"), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If

                            'payer account
                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 115 + (y_add * i)
                            C1PdfDocument1.DrawString(ht_company(0), PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            'payer federal it id number
                            RectangleF1.X = x + 165
                            ' The vendor's FederalID is passed through
                            ' MainSecurityManager.StringDecrypt, with g_MSGText as the second
                            ' argument, before it is drawn.
                            C1PdfDocument1.DrawString(oManageME.StringDecrypt(Main_Vendors.FederalID, Module_MSG.g_MSGText), PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 305
                            C1PdfDocument1.DrawString(Main_1099_instance.Field3, PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            'recipent's name and tin
                            RectangleF1.Y = y + 125 + (y_add * i)
                            C1PdfDocument1.DrawString(Main_1099_instance.Field4, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            RectangleF1.Y = y + 135 + (y_add * i)
                            C1PdfDocument1.DrawString(Main_1099_instance.Field5, PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 140 + (y_add * i)
                            C1PdfDocument1.DrawString(Main_Vendors.VendorName, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            ' The box at x + 468 sits 2 points lower in blank mode (y + 170) than
                            ' over a background image (y + 168).
                            If bolIs2015 Then
                                RectangleF1.Y = y + 170 + (y_add * i)
                                RectangleF1.X = x + 468
                            Else
                                RectangleF1.Y = y + 168 + (y_add * i)
                                RectangleF1.X = x + 468
                            End If
                            ' Field6 is printed only when the record's VendorID equals the literal
                            ' "-22". Otherwise an empty string is drawn.
                            stmp = IIf(Main_1099_instance.VendorID = "-22", Main_1099_instance.Field6, "")
                            C1PdfDocument1.DrawString(stmp, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            ' This Y is used only in the two-line branch. With no Address2,
                            ' Address1 moves down to the y + 175 line. Otherwise Address1 is at y
                            ' + 150 and Address2 at y + 175, and both are followed by the city
                            ' line at y + 195.
                            RectangleF1.Y = y + 150 + (y_add * i)
                            If Main_Vendors.Main_AddressInfo.Address2.Length = 0 Then
                                RectangleF1.X = x + 45
                                RectangleF1.Y = y + 175 + (y_add * i)
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            Else
                                RectangleF1.X = x + 45
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                                RectangleF1.Y = y + 175 + (y_add * i)
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address2, PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If

                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 195 + (y_add * i)
                            C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.City & ", " & Main_Vendors.Main_AddressInfo.State & " " & Main_Vendors.Main_AddressInfo.Zip, PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            'vendor number/ code
                            RectangleF1.X = x + 45
                            RectangleF1.Y = y + 220 + (y_add * i)
                            C1PdfDocument1.DrawString(Main_Vendors.VendorID, PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 305
                            C1PdfDocument1.DrawString("", PrintFont, Brushes.Black, RectangleF1, StringFormat1)

                            RectangleF1.X = x + 405
                            ' Same rule as the first amount: drawn at x + 405 only when greater
                            ' than zero, with "0.00" formatting.
                            If ToDecimal(Main_1099_instance.Field7) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099_instance.Field7), "0.00"), PrintFont, Brushes.Black, RectangleF1, StringFormat1)
                            End If
                        End If
                        ' i counts slots used on the current page, and the page-break check at the
                        ' top of the next printed row reads it.
                        i += 1
                    End If
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any exception ends the loop, so later rows are not printed. Pages already drawn stay
            ' in the document, and the message is shown with g_MSGText as its title.
            MsgBox("Prepare PDF C. 1. " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
