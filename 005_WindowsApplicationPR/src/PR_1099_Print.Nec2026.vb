' Lays out a filled-in tax form into C1PdfDocument1, two copies per page, for each visible and
' checked row of C1FlexGrid1. Utility.g_SelectedForm decides which background image is drawn and
' sets two flags that control a few optional fields. For each chosen row, the grid's key finds a
' Main_1099 record and a PR_EmployeeInfo record through MyDatabaseContext. Payer text then comes
' from ht_company, and recipient and amount text from the two records, each placed at a fixed
' offset from x, y plus the copy's slot offset. The font, format and image go to m_PrintResources,
' while the database context is disposed here.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports System.Drawing.Printing

Partial Friend Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Friend Sub PrintForm_1099_NEC_26()

        ' Holds the text of conditional fields, not a query.
        Dim ssql As String = ""
        Dim fnt As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407480), 11)
        Dim row_cnt As Integer = 0
        ' Each copy takes rowGap units of height, and two copies fill a page; slot 1 starts 396
        ' units below slot 0.
        Dim maxRowPerPage As Integer = 2
        Dim rowGap As Integer = 396
        Dim pageGap As Integer = 0
        Dim bCorrection As Boolean = False
        Dim blnCorrection As Boolean = False
        Dim imgPayroll As Image = Nothing

        ' Each named form loads its background file only when g_Year is 2026; for other years
        ' imgPayroll stays Nothing.
        Select Case CStr(Utility.g_SelectedForm)
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407494)
                Select Case Utility.g_Year
                    Case 2026
                        imgPayroll = Image.FromFile(Utility.g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407500))
                End Select
                C1PdfDocument1.DrawImage(imgPayroll, C1PdfDocument1.PageRectangle)
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407538)
                Select Case Utility.g_Year
                    Case 2026
                        imgPayroll = Image.FromFile(Utility.g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407544))
                End Select
                C1PdfDocument1.DrawImage(imgPayroll, C1PdfDocument1.PageRectangle)
                ' Only this case and Case Else set bCorrection, which gates the EconomicOutcome
                ' mark below.
                bCorrection = True
            Case eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407582)
                Select Case Utility.g_Year
                    Case 2026
                        imgPayroll = Image.FromFile(Utility.g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407588))
                End Select
                C1PdfDocument1.DrawImage(imgPayroll, C1PdfDocument1.PageRectangle)
            ' Unmatched form names load no background and set both flags, so the EconomicOutcome
            ' and ARSate3 text are drawn in this case.
            Case Else
                y += pageGap
                rowGap = 396
                bCorrection = True
                blnCorrection = True
        End Select
        Dim rgn As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As New StringFormat
        ' The document reads the font, format and image until Print_1099_Nec has saved it.
        m_PrintResources.AddRange(New IDisposable() {fnt, strFormat, imgPayroll})
        ' Used only to decrypt the recipient's SSN.
        Dim sm As New WELSANOR.MainSecurityManager
        Dim db As MyDatabaseContext = Nothing
        Try
            ' Vertical centering places each string in the middle of a 25-unit-high box starting
            ' at rgn.Y, so rgn.Y is the top of the text band rather than a baseline.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            db = New MyDatabaseContext(Utility.g_strConnectionString)
            Dim id As PR_EmployeeInfo
            Dim row As Object
            rgn = New Drawing.RectangleF(x, y, 1000, 25)
            Dim rptKey As Long = 0


            ' Starts after the fixed header rows; column 1 holds the Main_1099 key and column 2 a
            ' flag that must be true for the row to print.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1


                If Not (CBool(C1FlexGrid1.Rows(i).Visible) AndAlso
                    CBool(C1FlexGrid1(i, 2))) Then
                    Continue For
                End If


                rptKey = C1FlexGrid1(i, 1)

                ' First throws when no record matches. The Catch below then ends the whole loop,
                ' and pages already drawn stay in the document.
                row = db.Main_1099.Where(Function(x) x.Id.Equals(rptKey)).First()
                If row IsNot Nothing Then
                    Dim w2_key As String = row.Id.ToString
                    Dim Address1 As String = String.Empty
                    Dim Address2 As String = String.Empty

                    ' The employee record is matched on the 1099 record's Id as text, not on a
                    ' separate employee key.
                    id = db.PR_EmployeeInfo.Where(
                         Function(x) x.Id.Equals(w2_key)).First()


                    If id IsNot Nothing Then
                        ' Page break before the third copy: row_cnt goes 0, 1, then at 2 it resets
                        ' to 0 and a new page starts.
                        If row_cnt = maxRowPerPage Then
                            row_cnt = 0

                            C1PdfDocument1.NewPage()
                            rgn = New Drawing.RectangleF(x, y, 1000, 25)

                            ' Later pages redraw the background unless the selected form is
                            ' literally "Form_1099_NEC_Corrected_26", so that form's image appears
                            ' only on the first page.
                            If imgPayroll IsNot Nothing AndAlso CStr(Utility.g_SelectedForm) <> "Form_1099_NEC_Corrected_26" Then
                                C1PdfDocument1.DrawImage(imgPayroll, C1PdfDocument1.PageRectangle)
                            End If

                        End If

                        ' Every Y below adds rowGap * row_cnt. For example, for the second copy on
                        ' a page, y + 17 + 396 * 1 = y + 413.
                        rgn.Y = y + 17 + rowGap * row_cnt

                        rgn.X = x + 173
                        ' IIf evaluates both arguments; the mark is the string returned by
                        ' eHJNYN113 when EconomicOutcome is true, else blank.
                        ssql = IIf(row.EconomicOutcome, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407676), "")

                        If bCorrection Then
                            C1PdfDocument1.DrawString(ssql, fnt, Brushes.Black, rgn, strFormat)
                        End If
                        rgn.X = x + 230

                        ' Unlike the line above, this mark is drawn whatever the form flags are.
                        ssql = IIf(row.FirstYearExecption, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407704), "")
                        C1PdfDocument1.DrawString(ssql, fnt, Brushes.Black, rgn, strFormat)

                        rgn.X = x + 45
                        rgn.Y = y + 40 + rowGap * row_cnt
                        ' ht_company is read by index: 1 and 2 here, 3 and 4 for the address, 5 to
                        ' 8 for the next lines, and 0 for the payer TIN line.
                        C1PdfDocument1.DrawString(CStr(ht_company(1)), fnt, Brushes.Black, rgn, strFormat)
                        rgn.Y = y + 50 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(CStr(ht_company(2)), fnt, Brushes.Black, rgn, strFormat)

                        ' Address1 and Address2 are passed in and then drawn, so the text printed
                        ' comes from this call's handling of ht_company entries 3 and 4.
                        RetrieveRoomFromAddressLine(Address1, Address2, CStr(ht_company(3)), CStr(ht_company(4)))
                        rgn.X = x + 45
                        rgn.Y = y + 75 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(Address1, fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 195
                        C1PdfDocument1.DrawString(Address2, fnt, Brushes.Black, rgn, strFormat)

                        rgn.Y = y + 85 + rowGap * row_cnt
                        rgn.X = x + 405
                        C1PdfDocument1.DrawString(CStr(Utility.g_Year), fnt, Brushes.Black, rgn, strFormat)


                        rgn.X = x + 45
                        rgn.Y = y + 100 + rowGap * row_cnt

                        C1PdfDocument1.DrawString(CStr(ht_company(5)), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 195
                        C1PdfDocument1.DrawString(CStr(ht_company(8)), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 45
                        rgn.Y = y + 125 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(CStr(ht_company(6)), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(CStr(ht_company(7))), fnt, Brushes.Black, rgn, strFormat)


                        rgn.X = x + 305
                        C1PdfDocument1.DrawString(CStr(row.ARPayerTIN), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 45
                        rgn.Y = y + 148 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(CStr(ht_company(0)), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 170
                        ' The stored SSN is passed through StringDecrypt together with g_MSGText,
                        ' and the result is drawn.
                        C1PdfDocument1.DrawString(sm.StringDecrypt(id.SSN, g_MSGText), fnt, Brushes.Black, rgn, strFormat)
                        rgn.Y = y + 158 + rowGap * row_cnt
                        rgn.X = x + 305
                        ' Val gives 0 for empty or non-numeric text, so this box prints only for
                        ' positive values, formatted with the returned pattern.
                        If Val(row.ARTIN) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(row.ARTIN), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407762)), fnt, Brushes.Black, rgn, strFormat)
                        End If
                        rgn.X = x + 395
                        C1PdfDocument1.DrawString(row.ARGroup, fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 445
                        C1PdfDocument1.DrawString(row.ARSubGroup, fnt, Brushes.Black, rgn, strFormat)


                        rgn.X = x + 45
                        rgn.Y = y + 185 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(id.FName & " " & id.LName, fnt, Brushes.Black, rgn, strFormat)
                        rgn.Y = y + 195 + rowGap * row_cnt
                        rgn.X = x + 305
                        If (Val(row.ARTIN2)) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(row.ARTIN2), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407846)), fnt, Brushes.Black, rgn, strFormat)
                        End If
                        ' Reuses the same two variables for the recipient's address, overwriting
                        ' the payer text already drawn.
                        RetrieveRoomFromAddressLine(Address1, Address2, id.Main_AddressInfo.Address1, id.Main_AddressInfo.Address2)

                        rgn.Y = y + 218 + rowGap * row_cnt
                        rgn.X = x + 45
                        C1PdfDocument1.DrawString(Address1, fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 228
                        C1PdfDocument1.DrawString(Address2, fnt, Brushes.Black, rgn, strFormat)

                        rgn.Y = y + 218 + rowGap * row_cnt
                        rgn.X = x + 467
                        ' ARState2 prints only when ARForeign equals the string returned by
                        ' eHJNYN113.
                        ssql = IIf(row.ARForeign = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407870), row.ARState2, "")
                        C1PdfDocument1.DrawString(ssql, fnt, Brushes.Black, rgn, strFormat)

                        rgn.Y = y + 240 + rowGap * row_cnt
                        rgn.X = x + 45
                        C1PdfDocument1.DrawString(id.Main_AddressInfo.City, fnt, Brushes.Black, rgn, strFormat)

                        rgn.Y = y + 267 + rowGap * row_cnt
                        rgn.X = x + 45
                        C1PdfDocument1.DrawString(id.Main_AddressInfo.State, fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 195
                        C1PdfDocument1.DrawString(RetrieveZipCode(id.Main_AddressInfo.Zip), fnt, Brushes.Black, rgn, strFormat)
                        rgn.X = x + 305
                        If Val(row.ARFedTax) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(row.ARFedTax), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407926)), fnt, Brushes.Black, rgn, strFormat)

                        End If

                        rgn.Y = y + 300 + rowGap * row_cnt
                        rgn.X = x + 305
                        If Val(row.ARFedIncomeTaxWithHeld) > 0 Then
                            C1PdfDocument1.DrawString(Format(Val(row.ARFedIncomeTaxWithHeld), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407964)), fnt, Brushes.Black, rgn, strFormat)

                        End If

                        ' The two branches draw the same state and local boxes. They differ only
                        ' in that this one always draws the ARSate3 text, while the Else branch
                        ' draws it only when blnCorrection is set.
                        If CStr(Utility.g_SelectedForm) = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(407970) Then
                            rgn.Y = y + 328 + rowGap * row_cnt
                            rgn.X = x + 305
                            If Val(row.ARAmtStateTaxWith) > 0 Then

                                C1PdfDocument1.DrawString(Format(Val(row.ARAmtStateTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408008)), fnt, Brushes.Black, rgn, strFormat)

                            End If

                            rgn.X = x + 405
                            If Val(row.ARIncTaxWithHeld) > 0 Then
                                ' Draws ARIncTaxWithHeld as stored, not through Format like the
                                ' neighbouring amounts.
                                C1PdfDocument1.DrawString(row.ARIncTaxWithHeld, fnt, Brushes.Black, rgn, strFormat)
                            End If
                            rgn.X = x + 505
                            ' The same ARAmtStateTaxWith value goes to both x + 305 and x + 505 on
                            ' this line.
                            If Val(row.ARAmtStateTaxWith) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARAmtStateTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408078)), fnt, Brushes.Black, rgn, strFormat)
                            End If


                            rgn.Y = y + 342 + rowGap * row_cnt
                            rgn.X = x + 250
                            ssql = IIf(row.ARForeign2 = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408102), row.ARSate3, "")
                            C1PdfDocument1.DrawString(ssql, fnt, Brushes.Black, rgn, strFormat)


                            rgn.X = x + 305
                            If Val(row.ARIncTaxWithHeld1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARIncTaxWithHeld1), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408158)), fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.X = x + 405
                            ' Whether the locality name prints depends on ARIncTaxWithHeld1, not
                            ' on the name itself.
                            If Val(row.ARIncTaxWithHeld1) > 0 Then
                                C1PdfDocument1.DrawString(row.ARLocalityName, fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.X = x + 505
                            If Val(row.ARLocaTaxWith1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARLocaTaxWith1), "###,###,##0.00"), fnt, Brushes.Black, rgn, strFormat)
                            End If
                        Else
                            rgn.Y = y + 328 + rowGap * row_cnt
                            rgn.X = x + 305
                            If Val(row.ARAmtStateTaxWith) > 0 Then

                                C1PdfDocument1.DrawString(Format(Val(row.ARAmtStateTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408270)), fnt, Brushes.Black, rgn, strFormat)

                            End If

                            rgn.X = x + 405
                            If Val(row.ARIncTaxWithHeld) > 0 Then
                                C1PdfDocument1.DrawString(row.ARIncTaxWithHeld, fnt, Brushes.Black, rgn, strFormat)
                            End If
                            rgn.X = x + 505
                            If Val(row.ARAmtStateTaxWith) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARAmtStateTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408340)), fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.Y = y + 342 + rowGap * row_cnt
                            rgn.X = x + 250
                            ssql = IIf(row.ARForeign2 = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408364), row.ARSate3, "")
                            ' blnCorrection is true only in the Case Else form path.
                            If blnCorrection Then
                                C1PdfDocument1.DrawString(ssql, fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.X = x + 305
                            If Val(row.ARIncTaxWithHeld1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARIncTaxWithHeld1), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408420)), fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.X = x + 405
                            If Val(row.ARIncTaxWithHeld1) > 0 Then
                                C1PdfDocument1.DrawString(row.ARLocalityName, fnt, Brushes.Black, rgn, strFormat)
                            End If

                            rgn.X = x + 505
                            If Val(row.ARLocaTaxWith1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(row.ARLocaTaxWith1), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408494)), fnt, Brushes.Black, rgn, strFormat)
                            End If
                        End If

                        rgn.X = x + 45
                        ' EmpID sits at y + 330, overlapping the band of the y + 328 state line
                        ' but at the left column.
                        rgn.Y = y + 330 + rowGap * row_cnt
                        C1PdfDocument1.DrawString(id.EmpID, fnt, Brushes.Black, rgn, strFormat)
                    End If


                    ' The slot advances for every matched 1099 record, after its copy is drawn.
                    row_cnt += 1
                End If

            Next


        Catch ex As Exception
            ' Shows the returned prefix plus the exception text, with g_MSGText as the box title;
            ' drawing stops at the failing row.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408500) & ex.Message, vbExclamation + vbOKOnly, g_MSGText)
        Finally
            ' The font, format and form image are disposed by Print_1099_Nec after its Save.
            If db IsNot Nothing Then db.Dispose()
        End Try

    End Sub

End Class
