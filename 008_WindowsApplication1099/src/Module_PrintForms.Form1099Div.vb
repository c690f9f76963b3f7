' Draws filled-in Form 1099-DIV copies into a C1 PDF document, two forms to a page, one for each
' visible, checked grid row whose Main_1099 record and vendor are found. The global copy name and
' tax year choose a background form image. They also set the flags that decide which optional
' boxes are drawn. Each grid row supplies a Main_1099 Id, which is looked up with its vendor
' through MyDatabaseContext. Payer text comes from ht_company by integer key, and amounts print
' only when positive. The font and image go to m_PrintResources so they stay alive until the
' caller saves the PDF.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid


Partial Module Module_PrintForms
    ''' <summary>
    ''' x and y are offsets added to every drawing position on the page, so the whole form can be
    ''' shifted. The document must already have a current page, because the background image is
    ''' drawn onto it straight away. ht_company must hold keys 0 through 7.
    ''' </summary>
    Friend Sub PrintForm_1099_DIV(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument,
                              ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)
        Dim textFont As New Font("Arial", 11)
        Dim HtmlTextLeft As String = ""
        Dim offSet As Integer = 0
        ' totRows is the number of forms per page, and offSet counts the forms already drawn on
        ' the current page. PrintRowSpacing is the vertical distance between the first and the
        ' second form.
        Dim totRows As Integer = 2
        Dim PrintRowSpacing As Integer = 396
        Dim ShowCheckBoxes As Boolean = False
        Dim Show1Only As Boolean = False
        Dim bmp As Image = Nothing

        ' The copy names are compared exactly, including the run of spaces before "Copy", so any
        ' other spelling falls through to the Else branch.
        If g_My1099Copy = "Form 1099-DIV" Then
            ' Years not listed here leave bmp as Nothing. Copy C has no case for 2024 and later.
            Select Case g_strYear
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099div_b_24
                Case 2022, 2023
                    bmp = My.Resources.f1099div_b_22
                Case 2021
                    bmp = My.Resources.f1099div_b_21
            End Select
            ' The image is stretched over the whole page rectangle and drawn before any text, so
            ' all later strings land on top of the form.
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
        ElseIf g_My1099Copy = "Form 1099-DIV     Copy C" Then
            Select Case g_strYear
                Case 2022, 2023
                    bmp = My.Resources.f1099div_c_22
                Case 2021
                    bmp = My.Resources.f1099div_c_21
            End Select
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            ' Copy C turns on both flags. Copies 1 and 2 turn on only ShowCheckBoxes, and Copy B
            ' turns on neither, so Copy B never prints Field1.
            ShowCheckBoxes = True
            Show1Only = True

        ElseIf g_My1099Copy = "Form 1099-DIV     Copy 1" Then
            Select Case g_strYear
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099div_1_24
                Case 2022, 2023
                    bmp = My.Resources.f1099div_1_22
                Case 2021
                    bmp = My.Resources.f1099div_1_21
            End Select
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            ShowCheckBoxes = True

        ElseIf g_My1099Copy = "Form 1099-DIV     Copy 2" Then
            Select Case g_strYear
                Case 2024, 2025, 2026
                    bmp = My.Resources.f1099div_2_24
                Case 2022, 2023
                    bmp = My.Resources.f1099div_2_22
                Case 2021
                    bmp = My.Resources.f1099div_2_21
            End Select
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            ShowCheckBoxes = True

        Else
            ' An unrecognised copy name draws no background, so the text is placed on a blank
            ' page. Both flags are on, as for Copy C.
            PrintRowSpacing = 396
            ShowCheckBoxes = True
            Show1Only = True
        End If
        ' This value is replaced before use when Rec is rebuilt from x and y.
        Dim Rec As System.Drawing.RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As System.Drawing.StringFormat = New System.Drawing.StringFormat()
        Dim clsSecurity As New WELSANOR.MainSecurityManager
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {textFont, bmp})
        Try
            Dim recordId As Long

            ' Every Rec is 25 units tall, so each string is left-aligned and vertically centred in
            ' a 25-unit band that starts at Rec.Y.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' The context is disposed when the loop ends and also when an exception leaves for the
            ' Catch.
            Using db As New MyDatabaseContext(Utility.g_strConnectionString)

            Rec = New RectangleF(x, y, 1000, 25)


            recordId = 0
            ' The loop starts below the fixed header rows, so only data rows are considered.
            For I = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' AndAlso reads column 2 only for visible rows, and that cell's value is taken as
                ' the row's checked state.
                If Not (C1FlexGrid1.Rows(I).Visible AndAlso C1FlexGrid1(I, 2)) Then Continue For
                ' Column 1 holds the Main_1099 Id used for the lookup below.
                recordId = C1FlexGrid1(I, 1)
                ' FirstOrDefault gives Nothing when no Main_1099 row has this Id, and so does the vendor
                ' lookup below; that row is then skipped and the checked rows after it still print.
                Dim mainRecord As Object = (From V As Main_1099 In db.Main_1099 Where V.Id.Equals(recordId)).FirstOrDefault
                ' mainRecord is typed Object, so every member used on it is late-bound. A wrong
                ' member name fails only at run time and ends up in the Catch.
                If mainRecord IsNot Nothing Then
                    Dim vendorId As String = mainRecord.VendorID.ToString
                    Dim vendorName = (From V As Main_Vendors In db.Main_Vendors Where V.Id.Equals(vendorId)).FirstOrDefault
                    If vendorName IsNot Nothing Then

                        ' The page break is checked before drawing rather than after, so a new
                        ' page is added only when another form is actually about to print. For
                        ' example, the third printed form finds offSet = 2, resets it to 0 and
                        ' starts page two.
                        If offSet = totRows Then
                            offSet = 0
                            C1PdfDocument1.NewPage()
                            Rec = New RectangleF(x, y, 1000, 25)
                            ' Each new page gets the form image again, when the copy has one.
                            If bmp IsNot Nothing Then
                                C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
                            End If
                        End If
                        ' Each Y is the page offset plus a fixed position within the form plus one
                        ' spacing per earlier form on the page. With y = 0, the second form's
                        ' Field1 line sits at 17 + 396 × 1 = 413.
                        Rec.Y = CInt(y + 17 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 173)
                        HtmlTextLeft = mainRecord.Field1
                        If ShowCheckBoxes Then
                            C1PdfDocument1.DrawString(HtmlTextLeft, textFont, Brushes.Black, Rec, sf)
                        End If

                        Rec.X = CInt(x + 231)
                        ' A Corrected value of True prints "X" in that box, and False prints an
                        ' empty string.
                        HtmlTextLeft = IIf(mainRecord.Corrected, "X", "")

                        C1PdfDocument1.DrawString(HtmlTextLeft, textFont, Brushes.Black, Rec, sf)

                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 45 + (PrintRowSpacing * offSet))
                        ' Key 1 starts the payer block, and keys 2 to 4 follow at 10-unit steps.
                        ' Keys 5, 6 and 7 are joined as "5 6, 7" on the last line.
                        C1PdfDocument1.DrawString(ht_company.Item(1), textFont, Brushes.Black, Rec, sf)

                        Rec.X = CInt(x + 305)
                        Rec.Y = CInt(y + 52 + (PrintRowSpacing * offSet))
                        ' ToDecimal yields 0 for blank or non-numeric text, so empty, zero and negative
                        ' amounts leave the box empty; the same rule holds for every amount below.
                        If Val(mainRecord.Corrected) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(mainRecord.Corrected), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 55 + (PrintRowSpacing * offSet))
                        C1PdfDocument1.DrawString(ht_company.Item(2), textFont, Brushes.Black, Rec, sf)
                        Rec.Y = CInt(y + 65 + (PrintRowSpacing * offSet))
                        C1PdfDocument1.DrawString(ht_company.Item(3), textFont, Brushes.Black, Rec, sf)
                        Rec.Y = CInt(y + 75 + (PrintRowSpacing * offSet))
                        C1PdfDocument1.DrawString(ht_company.Item(4), textFont, Brushes.Black, Rec, sf)
                        Rec.Y = CInt(y + 85 + (PrintRowSpacing * offSet))
                        C1PdfDocument1.DrawString(ht_company.Item(5) + " " + ht_company.Item(6) + ", " + ht_company.Item(7), textFont, Brushes.Black, Rec, sf)
                        ' The year box is filled only after 2021. From 2024 the full year prints
                        ' at x + 405. For 2022 and 2023 only the part after the first two
                        ' characters prints, at x + 417.
                        If g_strYear > 2021 Then
                            Rec.Y = CInt(y + 85 + (PrintRowSpacing * offSet)) 'CalendarYear
                            If g_strYear > 2023 Then
                                Rec.X = CInt(x + 405) 'CalendarYear
                                C1PdfDocument1.DrawString(g_strYear, textFont, Brushes.Black, Rec, sf) 'CalendarYear
                            Else
                                Rec.X = CInt(x + 417) 'CalendarYear
                                ' Mid from position 3 turns "2023" into "23".
                                C1PdfDocument1.DrawString(Mid(g_strYear, 3), textFont, Brushes.Black, Rec, sf)
                            End If
                        End If

                        Rec.X = CInt(x + 305)
                        Rec.Y = CInt(y + 87 + (PrintRowSpacing * offSet))
                        ' Amounts use two columns, x + 305 and x + 405, and share the Y of the row
                        ' they belong to.
                        If ToDecimal(mainRecord.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field2), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 112 + (PrintRowSpacing * offSet))

                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field3) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field3), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field4) > 0 Then

                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field4), ""), textFont, Brushes.Black, Rec, sf)
                        End If

                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 136 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field5) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field5), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field6) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field6), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 160 + (PrintRowSpacing * offSet))
                        ' Key 0 of ht_company prints on the same line as the vendor's FederalID.
                        C1PdfDocument1.DrawString(ht_company.Item(0), textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 165)
                        ' FederalID is passed through StringDecrypt with g_MSGText before it is
                        ' drawn.
                        C1PdfDocument1.DrawString(clsSecurity.StringDecrypt(vendorName.FederalID, g_MSGText), textFont, Brushes.Black, Rec, sf)

                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field7) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field7), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field8) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field8), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.Y = CInt(y + 185 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field9) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field9), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field10) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field10), ""), textFont, Brushes.Black, Rec, sf)
                        End If

                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 195 + (PrintRowSpacing * offSet))

                        C1PdfDocument1.DrawString(vendorName.VendorName, textFont, Brushes.Black, Rec, sf)

                        Rec.Y = CInt(y + 208 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field11) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field11), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field12) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field12), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.Y = CInt(y + 220 + (PrintRowSpacing * offSet))

                        ' With no Address2, Address1 moves down to the y + 230 line. Otherwise
                        ' Address1 prints on the y + 220 line that was set before this test, and
                        ' Address2 prints below it.
                        If vendorName.Main_AddressInfo.Address2.Length = 0 Then
                            Rec.X = CInt(x + 45)
                            Rec.Y = CInt(y + 230 + (PrintRowSpacing * offSet))
                            C1PdfDocument1.DrawString(vendorName.Main_AddressInfo.Address1, textFont, Brushes.Black, Rec, sf)
                        Else
                            Rec.X = CInt(x + 45)
                            C1PdfDocument1.DrawString(vendorName.Main_AddressInfo.Address1, textFont, Brushes.Black, Rec, sf)
                            Rec.Y = CInt(y + 230 + (PrintRowSpacing * offSet))
                            C1PdfDocument1.DrawString(vendorName.Main_AddressInfo.Address2, textFont, Brushes.Black, Rec, sf)
                        End If


                        Rec.Y = CInt(y + 245 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field13) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field13), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        ' Field14 is tested as a number but drawn as its stored text, not
                        ' reformatted like the other amounts.
                        If ToDecimal(mainRecord.Field14) > 0.0 Then
                            C1PdfDocument1.DrawString(mainRecord.Field14, textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 268 + (PrintRowSpacing * offSet))
                        C1PdfDocument1.DrawString(
                            vendorName.Main_AddressInfo.City + ", " +
                            vendorName.Main_AddressInfo.State + " " +
                            vendorName.Main_AddressInfo.Zip, textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field15) > 0.0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field15), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field16) > 0.0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field16), ""), textFont, Brushes.Black, Rec, sf)
                        End If

                        Rec.Y = CInt(y + 303 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 251)
                        ' Field23 is drawn whatever its content, with no positive-amount test.
                        HtmlTextLeft = mainRecord.Field23
                        C1PdfDocument1.DrawString(HtmlTextLeft, textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 305)
                        If ToDecimal(mainRecord.Field17) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field17), ""), textFont, Brushes.Black, Rec, sf)
                        End If

                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field18) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field18), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.Y = CInt(y + 325 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 285)
                        ' Field19, Field20, Field22 and Field24 are drawn as stored, with no
                        ' numeric test.
                        C1PdfDocument1.DrawString(mainRecord.Field19, textFont, Brushes.Black, Rec, sf)

                        Rec.X = CInt(x + 320)
                        C1PdfDocument1.DrawString(mainRecord.Field20, textFont, Brushes.Black, Rec, sf)

                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field21) > 0.0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field21), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.Y = CInt(y + 328 + (PrintRowSpacing * offSet))
                        Rec.X = CInt(x + 251)
                        HtmlTextLeft = ""
                        If Show1Only Then
                            C1PdfDocument1.DrawString(HtmlTextLeft, textFont, Brushes.Black, Rec, sf)
                        End If
                        Rec.X = CInt(x + 45)
                        Rec.Y = CInt(y + 340 + (PrintRowSpacing * offSet))
                        ' The vendor's VendorID prints in the left column on the last line of the
                        ' form.
                        C1PdfDocument1.DrawString(vendorName.VendorID, textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 285)
                        C1PdfDocument1.DrawString(mainRecord.Field22, textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 320)
                        C1PdfDocument1.DrawString(mainRecord.Field24, textFont, Brushes.Black, Rec, sf)
                        Rec.X = CInt(x + 405)
                        If ToDecimal(mainRecord.Field25) > 0.0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(mainRecord.Field25), ""), textFont, Brushes.Black, Rec, sf)
                        End If
                    End If
                    ' offSet advances for each Main_1099 record found, outside the vendor test. A
                    ' record whose vendor is missing therefore still uses up a form position on
                    ' the page.
                    offSet += 1
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any exception shows the message and stops the loop, so later checked rows are not
            ' drawn. Pages already drawn stay in the document.
            MsgBox("From Print 1099 Form:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Module
