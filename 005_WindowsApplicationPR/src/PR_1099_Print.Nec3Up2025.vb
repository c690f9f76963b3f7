' Fills a two-copy form as a PDF over a background image, giving each selected grid row its own
' page. For every visible, checked row of C1FlexGrid1 it loads the Main_1099 record whose Id is in
' column 1, then the PR_EmployeeInfo record for that record's EmployeeId. It draws the fields
' twice, in block 0 and in block 1, with block 1 sitting 250 units lower. Payer lines come from
' ht_company, recipient lines from the employee record, and tax ids are decrypted through
' MainSecurityManager. The font, format and image go to m_PrintResources so they outlive this
' method; the data context is disposed in the Finally block.
Imports System.Data.Linq.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports WELSANOR
Imports C1.Win.C1FlexGrid

Partial Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend Sub PrintForm_1099_NEC_3up_25()

        Dim ls_name As String = ""
        ' An 11-point font whose family name comes from the lookup call; every string on the page
        ' uses it.
        Dim lf_font As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(410948), 11)
        Dim n As Integer = 0
        ' Records per page. The block counter n reaches this value after each record, so every
        ' record after the first starts a new page.
        Dim li_printRow = 1
        ' Vertical distance between the two copies. Each Y below is a fixed offset plus ldc_block
        ' times the block index.
        Dim ldc_block = 250
        Dim li_checkTypeFlag = False
        Dim is_has_Federal = False
        Dim imageBack As Image = Nothing

        ' The background image is loaded only when g_Year is 2025. It is added to m_PrintResources
        ' so it stays alive for the later DrawImage calls.
        If Utility.g_Year = 2025 Then
            imageBack = Image.FromFile(g_strPayrollImagePath + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(410962))
            m_PrintResources.Add(imageBack)
        End If

        ' Background for the first page, drawn before the loop. Each later page draws its own
        ' background after NewPage.
        C1PdfDocument1.DrawImage(imageBack, C1PdfDocument1.PageRectangle)

        Dim rect = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat()
        ' The document reads the font and format until Print_1099_Nec has saved it.
        m_PrintResources.AddRange(New IDisposable() {lf_font, sf})
        Dim sm As New MainSecurityManager
        Dim dc As MyDatabaseContext = Nothing
        Try
            Dim checkid As Long
            ' Text is centred vertically in the 25-unit-high rectangle and starts at its left
            ' edge, so rect.X is where each field begins.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            dc = New MyDatabaseContext(Utility.g_strConnectionString)


            ' Each field rectangle is 1000 wide and 25 high, anchored at x and y; from here on
            ' only X and Y are changed.
            rect = New RectangleF(x, y, 1000, 25)
            checkid = 0
            ' Starts after the fixed header rows, so only data rows are considered.
            For ln_LOOP As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row is printed only when it is visible (not filtered out) and its column 2
                ' value converts to True; all other rows are skipped.
                If Not (CType(C1FlexGrid1.Rows(ln_LOOP).Visible, Boolean) = True AndAlso CBool(C1FlexGrid1(ln_LOOP, 2)) = True) Then Continue For
                checkid = C1FlexGrid1(ln_LOOP, 1)

                ' First raises an exception when no record has this id. The Catch then shows the
                ' message and the remaining rows are not printed.
                Dim q As Object = dc.Main_1099.Where(Function(t) t.Id.Equals(checkid)).First

                If q IsNot Nothing Then
                    Dim empId As String = q.EmployeeId.ToString
                    ' The employee is found by matching its Id to the record's EmployeeId
                    ' converted to text.
                    Dim empInfo = dc.PR_EmployeeInfo.Where(Function(t) t.Id.Equals(empId)).First
                    If empInfo IsNot Nothing Then
                        ' Page break. When n equals li_printRow (1), a new page starts with a
                        ' fresh rectangle and background. Example: record one prints with n=0 and
                        ' n becomes 1; record two sees n=1, so it gets a new page and n resets to
                        ' 0.
                        If n = li_printRow Then
                            n = 0
                            C1PdfDocument1.NewPage()
                            rect = New RectangleF(x, y, 1000, 25)
                            C1PdfDocument1.DrawImage(imageBack, C1PdfDocument1.PageRectangle)
                        End If
                        ' Top line of block n. With n=0 it is y+17; the second copy's matching
                        ' line is y+17+250 = y+267.
                        rect.Y = y + 17 + ldc_block * n
                        rect.X = x + 247
                        ' Either CORRECTED or an empty string is drawn, depending on the record's
                        ' CORRECTION flag.
                        ls_name = IIf(q.CORRECTION, "CORRECTED", "")
                        C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)


                        'Payer Info 
                        rect.X = x + 55
                        rect.Y = y + 45 + (ldc_block * n)
                        ' ht_company(1) to (4) are drawn as one line each, 10 units apart,
                        ' starting at y+45.
                        C1PdfDocument1.DrawString(ht_company(1), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.X = x + 55
                        rect.Y = y + 55 + (ldc_block * n)
                        C1PdfDocument1.DrawString(ht_company(2), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 65 + (ldc_block * n)
                        C1PdfDocument1.DrawString(ht_company(3), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 75 + (ldc_block * n)
                        C1PdfDocument1.DrawString(ht_company(4), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 85 + (ldc_block * n)
                        ' Entries 5, 6 and 7 are joined with ", " on one line. For example "A",
                        ' "B" and "C" give "A, B, C".
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + ", " + ht_company(7), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 85 + (ldc_block * n)

                        'YEAR BOX
                        rect.X = x + 420
                        ' The year shares the Y of the last payer line (y+85) and sits 420 units
                        ' in.
                        C1PdfDocument1.DrawString(Utility.g_Year, lf_font, System.Drawing.Brushes.Black, rect, sf)


                        'row 1
                        'FID
                        rect.X = x + 55
                        rect.Y = y + 112 + (ldc_block * n)
                        ' ht_company(0) is drawn in the first box of row 1, at y+112.
                        C1PdfDocument1.DrawString(ht_company(0), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        'EIN
                        rect.X = x + 175
                        ' This copy always shows the decrypted SSN; the second copy prefers
                        ' FederalID.
                        C1PdfDocument1.DrawString(sm.StringDecrypt(empInfo.SSN, g_MSGText), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 305
                        ' Amounts are drawn only when the value is present and above zero. The
                        ' format gives at least one integer digit and two decimals, so 1234.5
                        ' prints as "1234.50" and 0.5 as "0.50".
                        If Not IsNothing(q.Q9) AndAlso ToDecimal(q.Q9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q9), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        'row2
                        rect.X = x + 488
                        rect.Y = y + 130 + (ldc_block * n)
                        ' CHK is compared as text, so only the exact string "True" draws an X.
                        ls_name = IIf(q.CHK = "True", "X", "")
                        C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        'row3
                        rect.X = x + 55
                        rect.Y = y + 135 + (ldc_block * n)
                        C1PdfDocument1.DrawString(empInfo.FName + " " + empInfo.LName, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        'row4
                        rect.X = x + 55
                        rect.Y = y + 150 + (ldc_block * n)
                        ' With no second address line, Address1 moves down to y+175, next to the
                        ' city line. Otherwise Address1 stays at y+150 and Address2 takes y+175.
                        If empInfo.Main_AddressInfo.Address2.Length = 0 Then
                            rect.Y = y + 175 + (ldc_block * n)
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address1, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        Else
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address1, lf_font, System.Drawing.Brushes.Black, rect, sf)
                            rect.Y = y + 175 + (ldc_block * n)
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address2, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        End If
                        rect.X = x + 305
                        rect.Y = y + 161 + (ldc_block * n)
                        If Not IsNothing(q.Q1) AndAlso ToDecimal(q.Q1) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q1), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 305
                        rect.Y = y + 185 + (ldc_block * n)
                        If Not IsNothing(q.Q3) AndAlso ToDecimal(q.Q3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q3), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '5
                        rect.X = x + 55
                        rect.Y = y + 195 + (ldc_block * n)
                        C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.City + ", " + empInfo.Main_AddressInfo.State + ", " + empInfo.Main_AddressInfo.Zip, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 210 + (ldc_block * n)
                        rect.X = x + 305
                        ' Val reads the leading numeric part of the text, so text that doesn't
                        ' start with a number gives 0 and nothing is drawn.
                        If Val(q.Q4) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q4), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '6
                        rect.X = x + 405
                        ' Q5 and Q10 pass the same Val test but are drawn as stored, without the
                        ' two-decimal format.
                        If Val(q.Q5) > 0 Then C1PdfDocument1.DrawString(q.Q5, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '13-14
                        rect.X = x + 505
                        If Val(q.Q7) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q7), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.Y = y + 220 + (ldc_block * n)
                        rect.X = x + 250
                        ls_name = IIf(q.FATCA = "False", q.FATCA, "")
                        If is_has_Federal = True Then C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 305
                        If Val(q.Q7A) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q7A), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '10
                        rect.X = x + 405
                        If Val(q.Q10) > 0 Then C1PdfDocument1.DrawString(q.Q10, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 505
                        If Val(q.Q6B) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q6B), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 55
                        rect.Y = y + 220 + (ldc_block * n)
                        ' EmpID goes at the left on the y+220 line, the same line as the Q7A, Q10
                        ' and Q6B amounts.
                        C1PdfDocument1.DrawString(empInfo.EmpID, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        '--2nd copy


                        rect = New RectangleF(x, y, 1000, 25)

                        ' The second copy always uses block index 1 rather than n. This works
                        ' because each page holds one record, so block 0 is always the first copy.
                        rect.Y = y + 17 + (ldc_block * 1)
                        rect.X = x + 188
                        ls_name = IIf(q.CORRECTION, "CORRECTED", "")
                        C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 248
                        ' VOID appears only on this copy, and CORRECTED is moved left to x+188 to
                        ' make room beside it.
                        ls_name = IIf(q.VOID, "VOID", "")
                        C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        'Payer Info 
                        rect.X = x + 55
                        rect.Y = y + 45 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(1), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.X = x + 55
                        rect.Y = y + 55 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(2), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 65 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(3), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 75 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(4), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 85 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(5) + ", " + ht_company(6) + ", " + ht_company(7), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 85 + (ldc_block * 1)

                        'YEAR BOX
                        rect.X = x + 420
                        C1PdfDocument1.DrawString(Utility.g_Year, lf_font, System.Drawing.Brushes.Black, rect, sf)


                        'row 1
                        'FID
                        rect.X = x + 55
                        rect.Y = y + 112 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(ht_company(0), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        'EIN
                        rect.X = x + 175

                        ' The decrypted FederalID is used when anything is left after removing
                        ' dashes and trimming; otherwise the SSN is used. Example: "12-3456789"
                        ' prints as is, while "--" or blanks fall back to the SSN.
                        ls_name = sm.StringDecrypt(empInfo.FederalID, Module_MSG.g_MSGText)
                        If ls_name.Replace("-", "").Trim.Length <> 0 Then
                            C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        Else
                            C1PdfDocument1.DrawString(sm.StringDecrypt(empInfo.SSN, Module_MSG.g_MSGText), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        End If

                        rect.X = x + 305
                        If Not IsNothing(q.Q9) AndAlso ToDecimal(q.Q9) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q9), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        'row2
                        rect.X = x + 488
                        rect.Y = y + 130 + (ldc_block * 1)
                        ls_name = IIf(q.CHK = "True", "X", "")
                        C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        'row3
                        rect.X = x + 55
                        rect.Y = y + 135 + (ldc_block * 1)
                        ' A missing or empty BusinessName falls back to first and last name;
                        ' otherwise the business name replaces the personal name on this copy
                        ' only.
                        If IsNothing(empInfo.BusinessName) Then
                            C1PdfDocument1.DrawString(empInfo.FName + " " + empInfo.LName, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        Else
                            If empInfo.BusinessName.Length = 0 Then
                                C1PdfDocument1.DrawString(empInfo.FName + " " + empInfo.LName, lf_font, System.Drawing.Brushes.Black, rect, sf)
                            Else
                                C1PdfDocument1.DrawString(empInfo.BusinessName, lf_font, System.Drawing.Brushes.Black, rect, sf)
                            End If
                        End If

                        'row4
                        rect.X = x + 55
                        rect.Y = y + 150 + (ldc_block * 1)
                        If empInfo.Main_AddressInfo.Address2.Length = 0 Then
                            rect.Y = y + 175 + (ldc_block * 1)
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address1, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        Else
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address1, lf_font, System.Drawing.Brushes.Black, rect, sf)
                            rect.Y = y + 175 + (ldc_block * 1)
                            C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.Address2, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        End If

                        rect.X = x + 305
                        rect.Y = y + 161 + (ldc_block * 1)
                        ' Q1 on the second copy is drawn only for years after 2024, while the
                        ' first copy draws it for any year.
                        If Utility.g_Year > 2024 Then
                            If Not IsNothing(q.Q1) AndAlso ToDecimal(q.Q1) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q1), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        End If

                        rect.X = x + 305
                        rect.Y = y + 185 + (ldc_block * 1)
                        If Not IsNothing(q.Q3) AndAlso ToDecimal(q.Q3) > 0 Then C1PdfDocument1.DrawString(Format(ToDecimal(q.Q3), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '5
                        rect.X = x + 55
                        rect.Y = y + 195 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(empInfo.Main_AddressInfo.City + ", " + empInfo.Main_AddressInfo.State + ", " + empInfo.Main_AddressInfo.Zip, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        rect.Y = y + 210 + (ldc_block * 1)
                        rect.X = x + 305
                        If Val(q.Q4) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q4), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '6
                        rect.X = x + 405
                        If Val(q.Q5) > 0 Then C1PdfDocument1.DrawString(q.Q5, lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '13-14
                        rect.X = x + 505
                        If Val(q.Q7) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q7), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.Y = y + 220 + (ldc_block * 1)
                        rect.X = x + 250
                        ls_name = IIf(q.FATCA = "False", q.FATCA, "")
                        If is_has_Federal = True Then C1PdfDocument1.DrawString(ls_name, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 305
                        If Val(q.Q7A) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q7A), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)
                        '10
                        rect.X = x + 405
                        If Val(q.Q10) > 0 Then C1PdfDocument1.DrawString(q.Q10, lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 505
                        If Val(q.Q6B) > 0 Then C1PdfDocument1.DrawString(Format(Val(q.Q6B), "#######0.00"), lf_font, System.Drawing.Brushes.Black, rect, sf)

                        rect.X = x + 55
                        rect.Y = y + 220 + (ldc_block * 1)
                        C1PdfDocument1.DrawString(empInfo.EmpID, lf_font, System.Drawing.Brushes.Black, rect, sf)
                    End If
                    ' n advances once per record that was found, so the next selected row triggers
                    ' the page break above.
                    n += 1
                End If
            Next
        Catch ex As Exception
            ' Any failure during lookup, decryption or drawing ends the loop with a message box;
            ' pages already drawn stay in the document.
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Only the data context is released here. The font, format and image were handed to
            ' m_PrintResources and are left for it to release.
            If dc IsNot Nothing Then dc.Dispose()
        End Try
    End Sub

End Class
