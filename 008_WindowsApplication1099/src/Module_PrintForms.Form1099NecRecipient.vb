' Renders 1099-NEC recipient copies into a C1Pdf document and draws each recipient's copy twice,
' once in a top slot and once iSpace units lower. The routine first picks a year-specific form
' image and paints it as the page background. It then walks the visible, checked rows of the grid
' and loads each row's Main_1099 record and its vendor through one database context. Payer lines
' come from ht_company; recipient text and box amounts come from the two records, placed at fixed
' offsets from x and y. The font and image are queued in m_PrintResources, and any exception ends
' the whole run with a message box.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing.PaperSize
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon
Imports System.Drawing.Text
Imports WELSANOR

Partial Module Module_PrintForms


    ''' <summary>
    ''' x and y form the origin that every coordinate below is added to. The grid must hold the
    ''' Main_1099 Id in column 1 and a checkbox-like value in column 2, and ht_company is read at
    ''' keys 0 through 7 and 12.
    ''' </summary>
    Friend Sub PrintForm_1099_NEC_3up(ByRef C1PdfDocument1 As C1PdfDocument, ByVal x As Integer, ByVal y As Integer, ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim strTaxYear, strTIN As String
        Dim str_1099R_TinType As String
        Dim c1ft_Times12 As Font = New Font("Times New Roman", 11)
        Dim cnt As Integer = 0
        ' Because cnt_space is 1, the page-break test fires as soon as one recipient has been
        ' counted, so each later recipient starts on a new page.
        Dim cnt_space As Integer = 1
        ' This is the vertical distance between slots: a field at offset d in slot k is drawn at y
        ' + d + 260 * k, so slot 0 starts at y + 17 and slot 1 at y + 277.
        Dim iSpace As Integer = 260
        Dim isGroup, isSumFill, isPR_1099R_hasSignature As Boolean
        Dim img As Image = Nothing
        Dim rc As RectangleF
        Dim sF As StringFormat
        Dim cAccountNumber As String = ""
        Dim NewLine As Integer

        ' The background image is chosen by tax year, and 2025 and 2026 share one image; a year
        ' outside these cases leaves img as Nothing.
        Select Case g_strYear
            Case 2025, 2026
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
        ' The form image is stretched over the whole page rectangle first, so every string drawn
        ' afterward sits on top of it.
        C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        rc = C1PdfDocument1.PageRectangle
        sF = New StringFormat

        Dim sec As MainSecurityManager = New MainSecurityManager()
        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {c1ft_Times12, img})
        Try


            Dim cVID_1099_Temp As UInt64
            Dim cAccountNumber_temp, VendorName As String
            Dim p_Id As Long
            cAccountNumber_temp = ""
            ' Each rectangle is 25 units high and the text is centred vertically, so every Y below
            ' marks the top of a band whose middle carries the text.
            sF.LineAlignment = StringAlignment.Center
            sF.Alignment = StringAlignment.Near


            ' The context stays open for the whole loop and is disposed either after the last row
            ' or when an exception leaves the Using block.
            Using MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)


            rc = New RectangleF(x, y, 1000, 25)
            p_Id = 0
            ' Starting at Rows.Fixed skips the header rows; rows are processed in grid order,
            ' which sets the page order of the output.
            For j As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden rows, such as rows removed by a filter, are skipped even when checked,
                ' and the value in column 2 is coerced to Boolean.
                If C1FlexGrid1.Rows(j).Visible AndAlso C1FlexGrid1(j, 2) Then
                    p_Id = CLng(C1FlexGrid1(j, 1))
                    ' First throws when no record has this Id, which jumps to the Catch and stops
                    ' all remaining rows.
                    Dim Main_1099 As Object = MyDatabaseContext.Main_1099.Where(Function(a) a.Id.Equals(p_Id)).First()
                    If Main_1099 IsNot Nothing Then
                        Dim p_VID As String = Main_1099.VendorID.ToString()
                        ' FirstOrDefault yields Nothing for an unknown vendor, and in that case
                        ' the row draws nothing.
                        Dim Main_Vendors = MyDatabaseContext.Main_Vendors.Where(Function(a) a.Id.Equals(p_VID)).FirstOrDefault()
                        If Main_Vendors IsNot Nothing Then
                            ' Trace: the first drawn recipient has cnt 0 and stays on the current
                            ' page, and cnt then becomes 1. The next recipient finds cnt equal to
                            ' 1, resets it to 0, adds a page and repaints the background before
                            ' drawing.
                            If cnt = cnt_space Then
                                cnt = 0
                                C1PdfDocument1.NewPage()
                                ' The rectangle is rebuilt so that the width and height are back
                                ' at 1000 by 25 before the slot offsets are applied.
                                rc = New RectangleF(x, y, 1000, 25)
                                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                            End If
                            rc.Y = y + 17 + iSpace * cnt
                            rc.X = x + 173
                            cAccountNumber = Main_1099.Field1
                            If isGroup Then
                                C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 231
                            ' IIf evaluates both arms and converts Corrected to Boolean, so a
                            ' value that is not Boolean-convertible throws here.
                            cAccountNumber = IIf(Main_1099.Corrected, "CORRECTED", "")
                            C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 45 + iSpace * cnt
                            ' The four ht_company lines at keys 1 to 4 are stacked 10 units apart,
                            ' from y + 45 down to y + 75 within the slot.
                            C1PdfDocument1.DrawString(ht_company.Item(1), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 55 + iSpace * cnt
                            C1PdfDocument1.DrawString(ht_company.Item(2), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 65 + iSpace * cnt
                            C1PdfDocument1.DrawString(ht_company.Item(3), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 75 + iSpace * cnt
                            C1PdfDocument1.DrawString(ht_company.Item(4), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 85 + iSpace * cnt
                            ' Keys 5, 6 and 7 are joined on one line as key5 + ", " + key6 + " " +
                            ' key7.
                            C1PdfDocument1.DrawString(ht_company.Item(5) + ", " + ht_company.Item(6) + " " + ht_company.Item(7), c1ft_Times12, Brushes.Black, rc, sF)
                            ' Year trace: "2023" or later prints the full year at x + 405, and
                            ' "2022" prints Mid("2022", 3) = "22" at x + 417. For 2021, neither
                            ' branch runs and nothing is drawn.
                            If g_strYear > 2022 Then
                                rc.Y = y + 85 + iSpace * cnt
                                rc.X = x + 405
                                C1PdfDocument1.DrawString(g_strYear, c1ft_Times12, Brushes.Black, rc, sF)
                            ElseIf g_strYear > 2021 Then
                                rc.Y = y + 85 + iSpace * cnt
                                rc.X = x + 417
                                C1PdfDocument1.DrawString(Mid(g_strYear, 3), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 115 + iSpace * cnt
                            cAccountNumber_temp = ht_company.Item(12)
                            ' Key 12 wins when anything remains after removing "None..." and
                            ' trimming. For example, "None..." becomes "" and key 0 is drawn
                            ' instead; otherwise the untrimmed key 12 text is drawn.
                            cAccountNumber_temp = cAccountNumber_temp.Replace("None...", "").Trim()

                            If cAccountNumber_temp.Length > 0 Then
                                C1PdfDocument1.DrawString(ht_company.Item(12), c1ft_Times12, Brushes.Black, rc, sF)
                            Else
                                C1PdfDocument1.DrawString(ht_company.Item(0), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 165
                            cAccountNumber = sec.StringDecrypt(Main_Vendors.FederalID, g_MSGText)
                            ' Underscores are stripped only for this emptiness test, so the text
                            ' that is drawn still contains them.
                            If Not cAccountNumber.Replace("_", "").Trim().Length = 0 Then
                                C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            Else
                                C1PdfDocument1.DrawString(sec.StringDecrypt(Main_Vendors.FederalID, g_MSGText), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 305
                            ' This empty Then arm skips amounts that are Nothing, zero or
                            ' negative. The format drops leading zeros: 1234.5 prints as
                            ' "1,234.50" and 0.5 prints as ".50".
                            If IsNothing(Main_1099.Field2) OrElse Decimal.Compare(ToDecimal(CStr(Main_1099.Field2)), 0) <= 0 Then
                            Else
                                C1PdfDocument1.DrawString(Format(ToDecimal(CStr(Main_1099.Field2)), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 470
                            rc.Y = y + 130 + iSpace * cnt
                            ' Field11 is drawn as stored, at x + 470 and y + 130, and is not
                            ' formatted.
                            cAccountNumber = Main_1099.Field11
                            C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 140 + iSpace * cnt
                            C1PdfDocument1.DrawString(Main_Vendors.VendorName, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 155 + iSpace * cnt
                            ' With a single address line, Address1 moves down to y + 175, so the
                            ' last street line always sits directly above the city line. Address2
                            ' must be a string, possibly empty; if it is Nothing, reading Length
                            ' throws and the Catch ends the run.
                            If Main_Vendors.Main_AddressInfo.Address2.Length = 0 Then
                                rc.Y = y + 175 + iSpace * cnt
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, c1ft_Times12, Brushes.Black, rc, sF)
                            Else
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, c1ft_Times12, Brushes.Black, rc, sF)
                                rc.Y = y + 175 + iSpace * cnt
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address2, c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 305
                            ' Field3 gets a position at y + 161 only for years after 2024; earlier
                            ' years never print it.
                            If g_strYear > 2024 Then
                                rc.Y = y + 161 + iSpace * cnt
                                If ToDecimal(Main_1099.Field3) > 0 Then
                                    C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field3), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                                End If
                            End If
                            rc.X = x + 305
                            rc.Y = y + 185 + iSpace * cnt
                            ' Field4 follows the same positive-only rule and format as Field2, one
                            ' line lower at y + 185.
                            If IsNothing(Main_1099.Field4) OrElse Decimal.Compare(ToDecimal(CStr(Main_1099.Field4)), 0) <= 0 Then
                            Else
                                C1PdfDocument1.DrawString(Format(ToDecimal(CStr(Main_1099.Field4)), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 200 + iSpace * cnt
                            ' City, state and ZIP are joined as "City, State  Zip", with two
                            ' spaces before the ZIP.
                            C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.City + ", " + Main_Vendors.Main_AddressInfo.State + "  " + Main_Vendors.Main_AddressInfo.Zip, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 210 + iSpace * cnt
                            rc.X = x + 305
                            ' The y + 210 row holds three columns: Field5 at x + 305 and Field7 at
                            ' x + 505 as formatted amounts, with Field6 between them at x + 405.
                            If ToDecimal(Main_1099.Field5) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field5), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 405
                            If ToDecimal(Main_1099.Field6) > 0 Then
                                ' Field6 is printed as its raw text; the numeric test only decides
                                ' whether it is shown at all.
                                C1PdfDocument1.DrawString(CStr(Main_1099.Field6), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 505
                            If ToDecimal(Main_1099.Field7) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field7), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.Y = y + 220 + iSpace * cnt
                            rc.X = x + 250
                            cAccountNumber = IIf(Main_1099.Corrected = "True", Main_1099.Corrected, "")
                            If isSumFill Then
                                C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            End If

                            rc.X = x + 305
                            ' The y + 220 row repeats the same three-column pattern with Field8,
                            ' Field9 and Field10.
                            If ToDecimal(Main_1099.Field8) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field8), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 405
                            If ToDecimal(Main_1099.Field9) > 0 Then
                                C1PdfDocument1.DrawString(CStr(Main_1099.Field9), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 505
                            If ToDecimal(Main_1099.Field10) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field10), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 220 + iSpace * cnt
                            ' VendorID shares the y + 220 line with the Field8 to Field10 row, in
                            ' the left column at x + 45.
                            C1PdfDocument1.DrawString(Main_Vendors.VendorID, c1ft_Times12, Brushes.Black, rc, sF)


                            ' The second copy starts here: the rectangle is rebuilt and slot 1 is
                            ' fixed, independent of cnt. Every field therefore lands 260 units
                            ' below its first-copy position, for example the top line moves from y
                            ' + 17 to y + 277.
                            rc = New RectangleF(x, y, 1000, 25)
                            rc.Y = y + 17 + iSpace * 1
                            rc.X = x + 173
                            cAccountNumber = Main_1099.Field1
                            If isGroup Then
                                C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 231
                            cAccountNumber = IIf(Main_1099.Corrected, "CORRECTED", "")
                            C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 45 + iSpace * 1
                            C1PdfDocument1.DrawString(ht_company.Item(1), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 55 + iSpace * 1
                            C1PdfDocument1.DrawString(ht_company.Item(2), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 65 + iSpace * 1
                            C1PdfDocument1.DrawString(ht_company.Item(3), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 75 + iSpace * 1
                            C1PdfDocument1.DrawString(ht_company.Item(4), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 85 + iSpace * 1
                            C1PdfDocument1.DrawString(ht_company.Item(5) + ", " + ht_company.Item(6) + " " + ht_company.Item(7), c1ft_Times12, Brushes.Black, rc, sF)
                            If g_strYear > 2022 Then
                                rc.Y = y + 85 + iSpace * 1
                                rc.X = x + 405
                                C1PdfDocument1.DrawString(g_strYear, c1ft_Times12, Brushes.Black, rc, sF)
                            ElseIf g_strYear > 2021 Then
                                rc.Y = y + 85 + iSpace * 1
                                rc.X = x + 417
                                C1PdfDocument1.DrawString(Mid(g_strYear, 3), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 115 + iSpace * 1
                            cAccountNumber_temp = ht_company.Item(12)
                            cAccountNumber_temp = cAccountNumber_temp.Replace("None...", "").Trim()

                            If cAccountNumber_temp.Length > 0 Then
                                C1PdfDocument1.DrawString(ht_company.Item(12), c1ft_Times12, Brushes.Black, rc, sF)
                            Else
                                C1PdfDocument1.DrawString(ht_company.Item(0), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 165
                            ' Unlike the first copy, the decrypted FederalID is drawn directly,
                            ' without the underscore emptiness test.
                            C1PdfDocument1.DrawString(sec.StringDecrypt(Main_Vendors.FederalID, g_MSGText), c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 305
                            If IsNothing(Main_1099.Field2) OrElse Decimal.Compare(ToDecimal(CStr(Main_1099.Field2)), 0) <= 0 Then
                            Else
                                C1PdfDocument1.DrawString(Format(ToDecimal(CStr(Main_1099.Field2)), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 470
                            rc.Y = y + 130 + iSpace * 1
                            cAccountNumber = Main_1099.Field11
                            C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 140 + iSpace * 1
                            C1PdfDocument1.DrawString(Main_Vendors.VendorName, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.X = x + 45
                            rc.Y = y + 155 + iSpace * 1
                            ' The same address layout rule as in the first copy applies, shifted
                            ' by one slot.
                            If Main_Vendors.Main_AddressInfo.Address2.Length = 0 Then
                                rc.Y = y + 175 + iSpace * 1
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, c1ft_Times12, Brushes.Black, rc, sF)
                            Else
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address1, c1ft_Times12, Brushes.Black, rc, sF)
                                rc.Y = y + 175 + iSpace * 1
                                C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.Address2, c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 305
                            ' As in the first copy, Field3 is printed only for years after 2024.
                            If g_strYear > 2024 Then
                                rc.Y = y + 161 + iSpace * 1
                                If ToDecimal(Main_1099.Field3) > 0 Then
                                    C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field3), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                                End If
                            End If
                            rc.X = x + 305
                            rc.Y = y + 185 + iSpace * 1
                            If IsNothing(Main_1099.Field4) OrElse Decimal.Compare(ToDecimal(CStr(Main_1099.Field4)), 0) <= 0 Then
                            Else
                                C1PdfDocument1.DrawString(Format(ToDecimal(CStr(Main_1099.Field4)), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 200 + iSpace * 1
                            C1PdfDocument1.DrawString(Main_Vendors.Main_AddressInfo.City + ", " + Main_Vendors.Main_AddressInfo.State + "  " + Main_Vendors.Main_AddressInfo.Zip, c1ft_Times12, Brushes.Black, rc, sF)
                            rc.Y = y + 210 + iSpace * 1
                            rc.X = x + 305
                            If ToDecimal(Main_1099.Field5) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field5), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 405
                            If ToDecimal(Main_1099.Field6) > 0 Then
                                C1PdfDocument1.DrawString(CStr(Main_1099.Field6), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 505
                            If ToDecimal(Main_1099.Field7) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field7), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.Y = y + 220 + iSpace * 1
                            rc.X = x + 250
                            cAccountNumber = IIf(Main_1099.Corrected = "True", Main_1099.Corrected, "")
                            If isSumFill Then
                                C1PdfDocument1.DrawString(cAccountNumber, c1ft_Times12, Brushes.Black, rc, sF)
                            End If

                            rc.X = x + 305
                            If ToDecimal(Main_1099.Field8) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field8), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 405
                            If ToDecimal(Main_1099.Field9) > 0 Then
                                C1PdfDocument1.DrawString(CStr(Main_1099.Field9), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 505
                            If ToDecimal(Main_1099.Field10) > 0 Then
                                C1PdfDocument1.DrawString(Format(ToDecimal(Main_1099.Field10), "###,###,###,###,###.00"), c1ft_Times12, Brushes.Black, rc, sF)
                            End If
                            rc.X = x + 45
                            rc.Y = y + 220 + iSpace * 1
                            C1PdfDocument1.DrawString(Main_Vendors.VendorID, c1ft_Times12, Brushes.Black, rc, sF)
                        End If
                        ' cnt advances once for each Main_1099 record found, even when its vendor
                        ' lookup returned Nothing and nothing was drawn.
                        cnt = cnt + 1
                    End If
                End If
            Next
            End Using
        Catch ex As Exception
            ' Any failure, from a lookup, a conversion or a null field, shows this message and
            ' abandons the remaining rows. Pages already drawn stay in the document.
            MsgBox("Print 1099-R(3up)-Cut Error-" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

   
End Module
