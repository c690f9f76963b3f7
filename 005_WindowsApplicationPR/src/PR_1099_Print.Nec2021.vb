' Lays out the visible, ticked rows of C1FlexGrid1 onto pages of C1PdfDocument1, drawing each
' record's fields over a background form image picked by Utility.g_SelectedForm and
' Utility.g_Year. Each row's Id loads a Main_1099 record and its PR_EmployeeInfo through a
' MyDatabaseContext that lives only for this call. Company lines come from ht_company, and the
' other fields are drawn at fixed offsets from the form's x and y. Each record on a page is pushed
' down by x_offset times its slot index. When a page is full, a new page starts and the template
' is drawn again.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Linq
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Ribbon

Partial Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend Sub PrintForm_1099_NEC_21()
        Dim SelectTemplate As String = ""
        ' The font family name is looked up through eHJNYN113 and the size is fixed at 11. Every
        ' field below uses this one font.
        Dim DataFont = New Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408598), 11)
        ' Counts the records already placed on the current page. It is the slot index that
        ' multiplies x_offset, so it resets to 0 on each new page.
        Dim i As Integer = 0
        Dim j As Integer = 3 '3 record per page
        ' The vertical distance between record slots on a page. For example, slot 2 puts the
        ' company line at y + 45 + 520. The last branch of the form check changes it to 263.
        Dim x_offset As Integer = 260
        Dim y_offset As Integer = 0
        ' When set, the mark for a corrected return is drawn. It is set by the second and third
        ' form branches and by the final Else.
        Dim top_space As Boolean = False
        ' When set, the no_INC-dependent SpouseName text at offset 220 is drawn in the
        ' non-matching branch of the later form check. It is set only by the second form branch
        ' and by the final Else.
        Dim no_d As Boolean = False
        Dim img As Image = Nothing
        ' Each branch draws the first page's template before the loop. Later pages get it again
        ' when the page fills.
        If Utility.g_SelectedForm = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408612) Then
            Select Case Utility.g_Year
                Case 2025
                    img = My.Resources.f1099nec_b_25
                Case 2024
                    img = My.Resources.f1099nec_b_24
                Case 2023
                    img = My.Resources.f1099nec_b_23
                Case 2022
                    img = My.Resources.f1099nec_b_22
                Case 2021
                    img = My.Resources.f1099nec_b_21
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        ElseIf Utility.g_SelectedForm = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408618) Then
            Select Case Utility.g_Year
                ' For these years, this branch has no image, so the later per-page redraw is
                ' skipped because img is Nothing.
                Case (2024),(2023),(2025)
                    img = Nothing
                Case 2022
                    img = My.Resources.f1099nec_c_22
                Case 2021
                    img = My.Resources.f1099nec_c_21
            End Select

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            top_space = True
            no_d = True
        ElseIf Utility.g_SelectedForm = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408624) Then
            Select Case Utility.g_Year
                Case 2025
                    img = My.Resources.f1099nec_1_25
                Case 2024
                    img = My.Resources.f1099nec_1_24
                Case 2023
                    img = My.Resources.f1099nec_1_23
                Case 2022
                    img = My.Resources.f1099nec_1_22
                Case 2021
                    img = My.Resources.f1099nec_1_21
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            top_space = True
        ElseIf Utility.g_SelectedForm = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408630) Then
            Select Case Utility.g_Year
                Case 2025
                    img = My.Resources.f1099nec_2_25
                Case 2024
                    img = My.Resources.f1099nec_2_24
                Case 2023
                    img = My.Resources.f1099nec_2_23
                Case 2022
                    img = My.Resources.f1099nec_2_22
                Case 2021
                    img = My.Resources.f1099nec_2_21
            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        Else
            y += y_offset
            x_offset = 263
            top_space = True
            no_d = True
        End If
        Dim text_print_rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As StringFormat = New StringFormat()
        Dim m_objSecurity As New WELSANOR.MainSecurityManager
        Dim l_decryptBuff As String
        Dim db As MyDatabaseContext = Nothing
        ' The document reads the font, format and image until Print_1099_Nec has saved it.
        m_PrintResources.AddRange(New IDisposable() {DataFont, strFormat, img})
        Try
            Dim rowId As Long
            ' Text is vertically centred in each 25-unit-high band. Each Y offset below therefore
            ' sets the top of the band, not the text baseline.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            db = New MyDatabaseContext(Utility.g_strConnectionString)
            text_print_rect = New Drawing.RectangleF(x, y, 1000, 25)
            rowId = 0
            ' Rows below Rows.Fixed are data rows. Row order in the grid sets print order.
            For k As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' A row is printed only when it is visible (not filtered out) and its column 2
                ' value is true. Column 1 holds the Main_1099 Id.
                If Not ((C1FlexGrid1.Rows(k).Visible) AndAlso (C1FlexGrid1(k, 2))) Then Continue For
                rowId = C1FlexGrid1(k, 1)
                ' A record or employee that no longer exists is skipped, and later ticked records
                ' are still printed.
                Dim Main_1099 As Object = db.Main_1099.Where(Function(u) u.Id.Equals(rowId)).FirstOrDefault()
                If Main_1099 Is Nothing Then Continue For
                Dim empId As String = Main_1099.EmpID.ToString()
                Dim PR_EmployeeInfo = db.PR_EmployeeInfo.Where(Function(u) u.Id.Equals(empId)).FirstOrDefault()
                ' A record without a matching employee draws nothing and does not take a slot, so
                ' i is left unchanged.
                If PR_EmployeeInfo IsNot Nothing Then
                    ' A page break is taken only when a record is about to be drawn. This means a
                    ' trailing break never leaves an empty page.
                    If i = j Then
                        i = 0
                        C1PdfDocument1.NewPage()
                        text_print_rect = New RectangleF(x, y, 1000, 25)
                        ' The template is redrawn on new pages unless the selected form matches
                        ' the string looked up here. In that case, only the first page carries the
                        ' image.
                        If img IsNot Nothing AndAlso Utility.g_SelectedForm <> eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408668) Then C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle) 'print form 
                    End If
                    ' Slot arithmetic: with i = 1, the corrected/void marks sit at y + 17 + 260 =
                    ' y + 277.
                    text_print_rect.Y = y + 17 + ((x_offset) * i)
                    text_print_rect.X = x + 173
                    ' IIf picks the looked-up marker text when CorrectedReturn is true, or an
                    ' empty string otherwise.
                    SelectTemplate = IIf(Main_1099.CorrectedReturn, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408686), "")
                    If top_space = True Then C1PdfDocument1.DrawString(SelectTemplate, DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.X = x + 231
                    SelectTemplate = IIf(Main_1099.VoidReturn, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408714), "")
                    ' Unlike the corrected mark, the void mark is drawn for every form.
                    C1PdfDocument1.DrawString(SelectTemplate, DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 45 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(ht_company(1), DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 55 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(ht_company(2), DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.Y = y + 65 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(ht_company(3), DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.Y = y + 75 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(ht_company(4), DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.Y = y + 85 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(ht_company(5) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408720) + ht_company(6) + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408728) + ht_company(7), DataFont, Brushes.Black, text_print_rect, strFormat)

                    ' Years after 2023 print the full year at x + 405. For 2022 and 2023, Mid from
                    ' position 3 prints the last two digits at x + 417; for example, 2023 prints
                    ' "23". For 2021, no year is printed.
                    If Utility.g_Year > 2023 Then
                        text_print_rect.Y = y + 85 + ((x_offset) * i)
                        text_print_rect.X = x + 405
                        C1PdfDocument1.DrawString(Utility.g_Year, DataFont, Brushes.Black, text_print_rect, strFormat)
                    ElseIf Utility.g_Year > 2021 Then
                        text_print_rect.Y = y + 85 + ((x_offset) * i)
                        text_print_rect.X = x + 417
                        C1PdfDocument1.DrawString(Mid(Utility.g_Year, 3), DataFont, Brushes.Black, text_print_rect, strFormat)
                    End If
                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 111 + ((x_offset) * i)
                    ' ht_company(0) and the decrypted SSN share the row at offset 111.
                    C1PdfDocument1.DrawString(ht_company(0), DataFont, Brushes.Black, text_print_rect, strFormat)

                    text_print_rect.X = x + 165
                    ' The SSN is stored encrypted and is decrypted through MainSecurityManager
                    ' just before drawing. The plain value stays only in l_decryptBuff.
                    l_decryptBuff = m_objSecurity.StringDecrypt(PR_EmployeeInfo.SSN, Module_MSG.g_MSGText)
                    C1PdfDocument1.DrawString(l_decryptBuff, DataFont, Brushes.Black, text_print_rect, strFormat)
                    text_print_rect.X = x + 305
                    ' A missing, zero or negative amount leaves the box blank. For example, 0
                    ' prints nothing, while 1250.5 is printed through the looked-up format string.
                    ' A nonzero result acts as True in the following If.
                    Dim hasNonEmpComp As Integer = If(IsNothing(Main_1099.NonEmployeeCompConti) OrElse Module_StringFormat.ToDecimal(Main_1099.NonEmployeeCompConti) <= 0, 0, 1)
                    If hasNonEmpComp Then
                        C1PdfDocument1.DrawString(Format(Module_StringFormat.ToDecimal(Main_1099.NonEmployeeCompConti), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408782)), DataFont, Brushes.Black, text_print_rect, strFormat)
                    End If
                    text_print_rect.X = x + 470
                    text_print_rect.Y = y + 130 + ((x_offset) * i)
                    ' SpouseName is shown only when no_INC equals the looked-up value; otherwise
                    ' an empty string is drawn.
                    SelectTemplate = IIf(Main_1099.no_INC = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408804), Main_1099.SpouseName, "")
                    C1PdfDocument1.DrawString(SelectTemplate, DataFont, Brushes.Black, text_print_rect, strFormat)

                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 136 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(PR_EmployeeInfo.FName + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408826) + PR_EmployeeInfo.LName, DataFont, Brushes.Black, text_print_rect, strFormat)

                    ' With one address line, Address1 drops to offset 171, so the last street line
                    ' always sits just above the city line at 196.
                    If PR_EmployeeInfo.Main_AddressInfo.Address2.Length = 0 Then
                        text_print_rect.X = x + 45
                        text_print_rect.Y = y + 171 + ((x_offset) * i)
                        C1PdfDocument1.DrawString(PR_EmployeeInfo.Main_AddressInfo.Address1, DataFont, Brushes.Black, text_print_rect, strFormat)
                    Else
                        text_print_rect.X = x + 45
                        text_print_rect.Y = y + 151 + ((x_offset) * i)
                        C1PdfDocument1.DrawString(PR_EmployeeInfo.Main_AddressInfo.Address1, DataFont, Brushes.Black, text_print_rect, strFormat)

                        text_print_rect.X = x + 45
                        text_print_rect.Y = y + 171 + ((x_offset) * i)
                        C1PdfDocument1.DrawString(PR_EmployeeInfo.Main_AddressInfo.Address2, DataFont, Brushes.Black, text_print_rect, strFormat)
                    End If

                    text_print_rect.X = x + 305
                    text_print_rect.Y = y + 161 + ((x_offset) * i)
                    ' Federal tax withheld is printed only for years after 2024, at offset 161.
                    ' For earlier years, this position stays empty.
                    If Utility.g_Year > 2024 Then
                        Dim hasFedTax As Integer = If(IsNothing(Main_1099.FedTaxWith) OrElse Module_StringFormat.ToDecimal(Main_1099.FedTaxWith) <= 0, 0, 1)
                        If hasFedTax Then
                            C1PdfDocument1.DrawString(Format(Module_StringFormat.ToDecimal(Main_1099.FedTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408880)), DataFont, Brushes.Black, text_print_rect, strFormat)
                        End If
                    End If

                    text_print_rect.X = x + 305
                    text_print_rect.Y = y + 181 + ((x_offset) * i)
                    ' Follows the same blank-on-missing-or-non-positive rule as the amount at
                    ' offset 111.
                    Dim hasStateTax As Integer = If(IsNothing(Main_1099.StateTaxWith) OrElse Module_StringFormat.ToDecimal(Main_1099.StateTaxWith) <= 0, 0, 1)
                    If hasStateTax Then
                        C1PdfDocument1.DrawString(Format(Module_StringFormat.ToDecimal(Main_1099.StateTaxWith), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408976)), DataFont, Brushes.Black, text_print_rect, strFormat)
                    End If

                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 196 + ((x_offset) * i)
                    C1PdfDocument1.DrawString(PR_EmployeeInfo.Main_AddressInfo.City + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408982) + PR_EmployeeInfo.Main_AddressInfo.State + eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408990) + PR_EmployeeInfo.Main_AddressInfo.Zip, DataFont, Brushes.Black, text_print_rect, strFormat)
                    ' The matching form prints Box2 when Box2 itself is positive and always draws
                    ' the SpouseName text. The other forms gate all six boxes on Box1 and draw
                    ' that text only when no_d is set.
                    If Utility.g_SelectedForm = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(408996) Then
                        text_print_rect.Y = y + 210 + ((x_offset) * i)
                        text_print_rect.X = x + 305
                        ' Val parses the leading number of the stored text, so a non-numeric value
                        ' gives 0 and leaves the box blank.
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box1), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409034)), DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 405
                        If Val(Main_1099.Box2) > 0 Then C1PdfDocument1.DrawString(Main_1099.Box2, DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 505
                        If Val(Main_1099.Box3) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box3), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409104)), DataFont, Brushes.Black, text_print_rect, strFormat)

                        text_print_rect.Y = y + 220 + ((x_offset) * i)
                        text_print_rect.X = x + 250
                        SelectTemplate = IIf(Main_1099.no_INC = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409128), Main_1099.SpouseName, "")
                        C1PdfDocument1.DrawString(SelectTemplate, DataFont, Brushes.Black, text_print_rect, strFormat)

                        text_print_rect.X = x + 305
                        ' Boxes 4 to 6 are drawn on the row below boxes 1 to 3, at the same three
                        ' columns (305, 405 and 505).
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box4), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409184)), DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 405
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Main_1099.Box5, DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 505
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box6), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409258)), DataFont, Brushes.Black, text_print_rect, strFormat)

                    Else
                        text_print_rect.Y = y + 210 + ((x_offset) * i)
                        text_print_rect.X = x + 305
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box1), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409296)), DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 405
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Main_1099.Box2, DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 505
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box3), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409366)), DataFont, Brushes.Black, text_print_rect, strFormat)

                        text_print_rect.Y = y + 220 + ((x_offset) * i)
                        text_print_rect.X = x + 250
                        SelectTemplate = IIf(Main_1099.no_INC = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409390), Main_1099.SpouseName, "")
                        If no_d = True Then C1PdfDocument1.DrawString(SelectTemplate, DataFont, Brushes.Black, text_print_rect, strFormat)

                        text_print_rect.X = x + 305
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box4), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409446)), DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 405
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Main_1099.Box5, DataFont, Brushes.Black, text_print_rect, strFormat)
                        text_print_rect.X = x + 505
                        If Val(Main_1099.Box1) > 0 Then C1PdfDocument1.DrawString(Format(Val(Main_1099.Box6), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409520)), DataFont, Brushes.Black, text_print_rect, strFormat)
                    End If
                    text_print_rect.X = x + 45
                    text_print_rect.Y = y + 220 + ((x_offset) * i)
                    ' The employee id shares the row at offset 220 with boxes 4 to 6, at the left
                    ' margin.
                    C1PdfDocument1.DrawString(PR_EmployeeInfo.EmpID, DataFont, Brushes.Black, text_print_rect, strFormat)

                    ' Moves the next record down one slot. At 3, the next drawn record starts a
                    ' new page.
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            ' Any exception ends the whole loop and shows its message. Records already drawn stay
            ' in the document.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(409526) & ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' The context is created inside the Try, so it may still be Nothing if construction
            ' failed.
            If db IsNot Nothing Then db.Dispose()
        End Try
    End Sub

End Class
