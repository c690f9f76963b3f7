' Fills 1099-NEC forms into a C1 PDF document, three forms per page, one for each visible grid row
' whose column 2 is checked. A copy setting and the tax year choose a background image. That image
' is drawn on the first page and redrawn on each new page. Each chosen row's 1099 record is loaded
' by id, its vendor is loaded by VendorID, and the code draws payer lines from ht_company,
' recipient details and amounts at fixed offsets from (x, y). Any exception stops the rest of the
' printing and is reported in a message box.
Imports C1.C1Pdf
Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv
Partial Module Module_PrintForms

    Friend Sub PrintForm_1099_NEC_21(ByRef C1PdfDocument1 As C1PdfDocument, _
                                  ByVal x As Integer, _
                                  ByVal y As Integer, _
                                  ByVal ht_company As Hashtable, _
                                  ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim myText As String = ""
        ' Size-11 font used for every string drawn below; only the font name comes from the lookup
        ' table.
        Dim myFont As New Drawing.Font(eHJNYN113(26826), 11)
        Dim offset_factor As Integer = 0
        ' Number of form slots on one page; `en` counts up to this value before a page break.
        Dim perpage As Integer = 3
        ' Vertical distance in points between form slots on a page, added as `vert_offset * en` to
        ' every Y position. For example, the third form (en = 2) draws Field1 at y + 17 + 520.
        Dim vert_offset As Integer = 1 * 260
        ' Applied to y only in the final Else branch, which draws no background image.
        Dim vert2 As Integer = -5
        ' Flag A decides whether Field1 is drawn; flag B decides whether the blank string on the y
        ' + 220 row is drawn. Which copy branch runs decides which flags are turned on.
        Dim print_state_bottomA As Boolean = False
        Dim print_state_bottomB As Boolean = False
        Dim my_image As System.Drawing.Image = Nothing
        ' Each copy branch picks its resource image by year (2022 and 2023 share one image) and
        ' draws it over the whole page before any text is placed.
        If g_My1099Copy = eHJNYN113(26840) Then
            Select Case g_strYear
                Case 2021
                    my_image = My.Resources.f1099nec_b_21
                Case 2022, 2023
                    my_image = My.Resources.f1099nec_b_22
                Case 2024
                    my_image = My.Resources.f1099nec_b_24
                Case 2025, 2026
                    my_image = My.Resources.f1099nec_b_25
            End Select
            C1PdfDocument1.DrawImage(my_image, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = eHJNYN113(26856) Then
            Select Case g_strYear
                Case 2021
                    my_image = My.Resources.f1099nec_c_21
                Case 2022, 2023
                    my_image = My.Resources.f1099nec_c_22
            End Select
            C1PdfDocument1.DrawImage(my_image, C1PdfDocument1.PageRectangle)
            ' This copy turns on both flags A and B.
            print_state_bottomA = True
            print_state_bottomB = True
        ElseIf g_My1099Copy = eHJNYN113(26872) Then
            Select Case g_strYear
                Case 2021
                    my_image = My.Resources.f1099nec_1_21
                Case 2022, 2023
                    my_image = My.Resources.f1099nec_1_22
                Case 2024
                    my_image = My.Resources.f1099nec_1_24
                Case 2025, 2026
                    my_image = My.Resources.f1099nec_1_25
            End Select
            C1PdfDocument1.DrawImage(my_image, C1PdfDocument1.PageRectangle)
            ' This copy turns on flag A only, so Field1 prints but the blank bottom-row string
            ' does not.
            print_state_bottomA = True
        ElseIf g_My1099Copy = eHJNYN113(26888) Then
            Select Case g_strYear
                Case 2021
                    my_image = My.Resources.f1099nec_2_21
                Case 2022, 2023
                    my_image = My.Resources.f1099nec_2_22
                Case 2024
                    my_image = My.Resources.f1099nec_2_24
                Case 2025, 2026
                    my_image = My.Resources.f1099nec_2_25
            End Select
            C1PdfDocument1.DrawImage(my_image, C1PdfDocument1.PageRectangle)
        Else
            ' With no background image, every form moves up 5 points and the slot spacing grows to
            ' 263. For example, slot 1's Field1 row lands at y - 5 + 17 + 263.
            y += vert2
            vert_offset = 1 * 263
            print_state_bottomA = True
            print_state_bottomB = True
        End If

        Dim MyRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()
        Dim oMainSecurityManager As New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {myFont, my_image})
        Try
            Dim current_id As Long
            ' Text is centred vertically in each 25-point-high rectangle and aligned to its left
            ' edge, so each Y value marks the middle of a text line.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near

            ' The Using block disposes the database context when the loop ends, and also when an
            ' exception leaves it for the Catch below.
            Using db As New MyDatabaseContext(g_strConnectionString)

            MyRect = New RectangleF(x, y, 1000, 25)

            ' `en` is the slot index (0 to 2) on the current page. It grows only when a 1099
            ' record is found.
            Dim en As Integer = 0
            current_id = 0

            ' The loop starts after the fixed header rows. Column 1 holds the 1099 record id and
            ' column 2 the selection mark; hidden or unchecked rows are passed over.
            For nvr1 As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(nvr1).Visible = False OrElse _
                   CBool(C1FlexGrid1(nvr1, 2)) = False Then Continue For
                current_id = CLng(C1FlexGrid1(nvr1, 1))
                ' FirstOrDefault() gives Nothing when no row matches, so a missing record is skipped
                ' and the later rows still print.
                Dim oRecord_1099 As Object = (From [oR] In db.Main_1099 Where [oR].Id.Equals(current_id) Select [oR]).FirstOrDefault()

                If oRecord_1099 IsNot Nothing Then
                    ' The 1099 record's VendorID is matched against the Id of a vendor row, not
                    ' against the vendor's own VendorID.
                    Dim vendor_key As String = oRecord_1099.VendorID.ToString()
                    Dim oRecord_Vendor = (From [oR] In db.Main_Vendors Where [oR].Id.Equals(vendor_key) Select [oR]).FirstOrDefault()

                    If oRecord_Vendor IsNot Nothing Then
                        ' Before the fourth form is drawn, `en` equals 3. The code starts a new
                        ' page, resets to slot 0 and redraws the background image, except for one
                        ' copy setting. So forms 1–3 go on page 1 and form 4 goes in page 2's top
                        ' slot.
                        If en = perpage Then
                            en = 0
                            C1PdfDocument1.NewPage()
                            MyRect = New RectangleF(x, y, 1000, 25)

                            If g_My1099Copy <> eHJNYN113(26936) Then
                                C1PdfDocument1.DrawImage(my_image, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        MyRect.Y = y + 17 + (vert_offset * en)
                        MyRect.X = x + 173
                        ' Field1 is drawn at x + 173 only when flag A is set.
                        myText = oRecord_1099.Field1
                        If print_state_bottomA Then
                            C1PdfDocument1.DrawString(myText, myFont, Brushes.Black, MyRect, stringFormat)
                        End If
                        MyRect.X = x + 231
                        ' A corrected record prints a marker string at x + 173 + 58. An
                        ' uncorrected record draws an empty string there.
                        myText = IIf(oRecord_1099.Corrected, eHJNYN113(27014), "")
                        C1PdfDocument1.DrawString(myText, myFont, Brushes.Black, MyRect, stringFormat)

                        MyRect.X = x + 45
                        MyRect.Y = (y + 45) + (vert_offset * en)
                        ' Payer lines use hashtable keys 1 to 4, 10 points apart starting at y +
                        ' 45. Keys 5, 6 and 7 are joined with separators on one line at y + 85.
                        C1PdfDocument1.DrawString(ht_company.Item(1), myFont, Brushes.Black, MyRect, stringFormat)
                        MyRect.X = x + 45
                        MyRect.Y = (y + 55) + (vert_offset * en)
                        C1PdfDocument1.DrawString(ht_company.Item(2), myFont, Brushes.Black, MyRect, stringFormat)
                        MyRect.Y = (y + 65) + (vert_offset * en)
                        C1PdfDocument1.DrawString(ht_company.Item(3), myFont, Brushes.Black, MyRect, stringFormat)
                        MyRect.Y = (y + 75) + (vert_offset * en)
                        C1PdfDocument1.DrawString(ht_company.Item(4), myFont, Brushes.Black, MyRect, stringFormat)
                        MyRect.Y = (y + 85) + (vert_offset * en)
                        C1PdfDocument1.DrawString(ht_company.Item(5) + eHJNYN113(27020) + ht_company.Item(6) + eHJNYN113(27028) + ht_company.Item(7), myFont, Brushes.Black, MyRect, stringFormat)

                        ' Years after 2021 print the year on the payer's last line. From 2024 on,
                        ' all four digits go at x + 405. For 2022 and 2023, Mid keeps only the
                        ' last two digits, so 2022 prints "22" at x + 417.
                        If g_strYear > 2021 Then
                            MyRect.Y = (y + 85) + (vert_offset * en)
                            ' Don't truncate and don't shift the state right like we do for 2022
                            If (g_strYear > 2023) Then
                                MyRect.X = x + 405
                                C1PdfDocument1.DrawString(CStr(g_strYear), myFont, Brushes.Black, MyRect, stringFormat)

                            Else
                                MyRect.X = x + 417
                                C1PdfDocument1.DrawString(Mid(CStr(g_strYear), 3), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                        End If
                        MyRect.X = x + 45
                        MyRect.Y = (y + 111) + (vert_offset * en)
                        ' Key 12 is tested after one substring is removed and the result is
                        ' trimmed. If anything is left, key 12 is printed unchanged. Otherwise key
                        ' 0 is printed on this line.
                        Dim fake_address As String = ht_company.Item(12)
                        fake_address = fake_address.Replace(eHJNYN113(27034), "").Trim()
                        If fake_address.Length > 0 Then
                            C1PdfDocument1.DrawString(CStr(ht_company.Item(12)), myFont, Brushes.Black, MyRect, stringFormat)

                        Else
                            C1PdfDocument1.DrawString(CStr(ht_company.Item(0)), myFont, Brushes.Black, MyRect, stringFormat)
                        End If
                        MyRect.X = x + 165
                        ' The vendor's federal id is stored encrypted and is decrypted with
                        ' g_MSGText just before it is drawn at x + 165.
                        C1PdfDocument1.DrawString(CStr(oMainSecurityManager.StringDecrypt(oRecord_Vendor.FederalID, g_MSGText)), myFont, Brushes.Black, MyRect, stringFormat)
                        MyRect.X = x + 305

                        ' Field3 is printed at x + 305 only when it is present and above zero, so
                        ' a zero amount leaves the box blank. IsNothing runs first, so CStr never
                        ' sees a missing value.
                        If Not IsNothing(oRecord_1099.Field3) AndAlso ToDecimal(CStr(oRecord_1099.Field3)) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(CStr(oRecord_1099.Field3)), eHJNYN113(27088)), myFont, Brushes.Black, MyRect, stringFormat)
                        End If
                        MyRect.X = x + 470
                        MyRect.Y = (y + 130) + (vert_offset * en)
                        ' Field11 goes at the far right (x + 470), 10 points above the recipient
                        ' name row.
                        myText = oRecord_1099.Field11
                        C1PdfDocument1.DrawString(myText, myFont, Brushes.Black, MyRect, stringFormat)

                        MyRect.X = x + 45
                        MyRect.Y = (y + 140) + (vert_offset * en)
                        C1PdfDocument1.DrawString(oRecord_Vendor.VendorName, myFont, Brushes.Black, MyRect, stringFormat)

                        MyRect.X = x + 45
                        MyRect.Y = (y + 151) + (vert_offset * en)

                        ' Without an Address2, Address1 drops to the y + 171 line, which leaves
                        ' the y + 151 line blank. Otherwise Address1 uses y + 151 and Address2
                        ' uses y + 171.
                        If oRecord_Vendor.Main_AddressInfo.Address2.Length = 0 Then
                            MyRect.X = x + 45
                            MyRect.Y = (y + 171) + (vert_offset * en)
                            C1PdfDocument1.DrawString(oRecord_Vendor.Main_AddressInfo.Address1, myFont, Brushes.Black, MyRect, stringFormat)
                        Else
                            C1PdfDocument1.DrawString(oRecord_Vendor.Main_AddressInfo.Address1, myFont, Brushes.Black, MyRect, stringFormat)
                            MyRect.X = x + 45
                            MyRect.Y = (y + 171) + (vert_offset * en)
                            C1PdfDocument1.DrawString(oRecord_Vendor.Main_AddressInfo.Address2, myFont, Brushes.Black, MyRect, stringFormat)
                        End If


                        MyRect.X = x + 305

                        ' Field4 has a place on the form only for years after 2024, at y + 161 in
                        ' the amount column.
                        If g_strYear > 2024 Then
                            MyRect.Y = (y + 161) + (vert_offset * en)
                            If ToDecimal(oRecord_1099.Field4) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field4), eHJNYN113(27164)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                        End If


                        MyRect.X = x + 305
                        MyRect.Y = (y + 181) + (vert_offset * en)
                        ' Field5 goes in the amount column at y + 181 when it is positive.
                        If ToDecimal(oRecord_1099.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field5), eHJNYN113(27202)), myFont, Brushes.Black, MyRect, stringFormat)
                        End If

                        MyRect.X = x + 45
                        MyRect.Y = (y + 196) + (vert_offset * en)
                        ' City, state and zip are joined with two separator strings on one line at
                        ' y + 196.
                        C1PdfDocument1.DrawString(oRecord_Vendor.Main_AddressInfo.City & eHJNYN113(27208) & oRecord_Vendor.Main_AddressInfo.State & eHJNYN113(27216) & oRecord_Vendor.Main_AddressInfo.Zip, myFont, Brushes.Black, MyRect, stringFormat)

                        ' Both branches draw Field6, Field9 and Field10 at the same spots. Only
                        ' this copy draws Field8's text at x + 405 when Field7 is positive; the
                        ' other branch draws an empty string there. The other branch also draws
                        ' the y + 220 blank string only when flag B is set.
                        If g_My1099Copy = eHJNYN113(27222) Then
                            MyRect.Y = (y + 210) + (vert_offset * en)
                            MyRect.X = x + 305
                            If ToDecimal(oRecord_1099.Field6) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field6), eHJNYN113(27292)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 405
                            If ToDecimal(oRecord_1099.Field7) > 0 Then
                                C1PdfDocument1.DrawString(oRecord_1099.Field8, myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 505
                            If ToDecimal(oRecord_1099.Field9) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field9), eHJNYN113(27362)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.Y = (y + 220) + (vert_offset * en)
                            MyRect.X = x + 250
                            myText = ""
                            C1PdfDocument1.DrawString(myText, myFont, Brushes.Black, MyRect, stringFormat)
                            MyRect.X = x + 305
                            If ToDecimal(oRecord_1099.Field10) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field10), eHJNYN113(27442)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 405
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString("", myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 505
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), eHJNYN113(27516)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                        Else
                            MyRect.Y = (y + 210) + (vert_offset * en)
                            MyRect.X = x + 305
                            If ToDecimal(oRecord_1099.Field6) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field6), eHJNYN113(27554)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 405
                            If ToDecimal(oRecord_1099.Field7) > 0 Then
                                C1PdfDocument1.DrawString("", myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 505
                            If ToDecimal(oRecord_1099.Field9) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field9), eHJNYN113(27624)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If

                            MyRect.Y = (y + 220) + (vert_offset * en)
                            MyRect.X = x + 250
                            myText = ""
                            If print_state_bottomB Then
                                C1PdfDocument1.DrawString(myText, myFont, Brushes.Black, MyRect, stringFormat)
                            End If

                            MyRect.X = x + 305
                            If ToDecimal(oRecord_1099.Field10) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(oRecord_1099.Field10), eHJNYN113(27704)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 405
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString("", myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                            MyRect.X = x + 505
                            If Val("") > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(""), eHJNYN113(27778)), myFont, Brushes.Black, MyRect, stringFormat)
                            End If
                        End If

                        ' The vendor's own VendorID is printed in the left column at y + 220, on
                        ' the same row as Field10.
                        MyRect.X = x + 45
                        MyRect.Y = (y + 220) + (vert_offset * en)


                        C1PdfDocument1.DrawString(oRecord_Vendor.VendorID, myFont, Brushes.Black, MyRect, stringFormat)
                    End If
                    ' The slot advances for every 1099 record that was found, even when no vendor
                    ' matched. In that case the slot's area is left empty.
                    en += 1
                End If
            Next
            End Using


        Catch ex As Exception
            ' A failure anywhere in the loop ends printing for all remaining rows. Pages and forms
            ' already drawn stay in the document, and the exception's message is shown after a
            ' fixed prefix.
            MsgBox(eHJNYN113(27784) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
