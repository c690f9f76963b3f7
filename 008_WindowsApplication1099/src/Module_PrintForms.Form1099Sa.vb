' Fills 1099-SA forms into a PDF document, three forms stacked on each page, one for each visible
' grid row whose column-2 check is set. Each row's column-1 Id selects a Main_1099 record, and its
' VendorID selects a Main_Vendors record. Company text from ht_company, vendor name, address and
' decrypted federal id, and the record's Field1 to Field7 values are drawn at fixed offsets from
' (x, y). The chosen copy decides the background image, whether the corrected mark is drawn, and
' small position shifts.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports C1.C1Pdf
Imports System.Reflection
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq

Partial Module Module_PrintForms


    ''' <summary>
    ''' x and y are the top-left origin of the first form slot. ht_company must hold entries 0, 1
    ''' and 3 to 7, which are used as the payer lines and payer id. Fonts and the background image
    ''' are queued in m_PrintResources, so the caller must keep the document alive until they are
    ''' released.
    ''' </summary>
    Friend Sub PrintForm_1099_SA(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument,
                  ByVal x As Integer, ByVal y As Integer,
                   ByVal ht_company As Hashtable, ByVal C1FlexGrid1 As C1FlexGrid)

#Region "vars"

        Dim f10 As Font = New Font("Arial Narrow", 11)
        Dim f10s As Font = New Font("Arial Narrow", 8)

        ' 1099-SA
        Dim Pages As Integer = 0
        ' Each page holds three forms, and each slot sits Incr points below the one before it, so
        ' every Y below is y + offset + Incr * Pages.
        Dim pages_per_page As Integer = 3
        Dim Incr As Integer = 261
        ' Despite its name, this flag ends up True for Copy C and plain paper, and stays False
        ' only for Copy B. It gates the top corrected mark.
        Dim bIsCopyB As Boolean = False
        ' True only in plain-paper mode. In that mode no background is drawn, and a few column X/Y
        ' values shift slightly.
        Dim bMoveRight As Boolean = False
        Dim im_blk_a As Image = Nothing

        Dim rect101 As RectangleF
        Dim my_format As StringFormat
        Dim S As String = ""
        Dim strText As String = ""
        Dim MainSecurityLibrary As WELSANOR.MainSecurityManager
#End Region

        ' 1099-SA
        If Utility.g_My1099Copy = "Copy B" Then
            ' g_strYear is converted implicitly under Option Strict Off. For example, "2023" gives
            ' 3 and selects the 2024 image, and "2025" gives 5 and selects the 2025 image.
            Select Case Utility.g_strYear - 2020
                Case 0, 1, 2, 3, 4
                    ' 2024
                    im_blk_a = My.Resources.f1099sa_b_24
                Case 5, 6
                    ' 2025
                    im_blk_a = My.Resources.f1099sa_b_25
            End Select
            ' This draws the background on the first page only. Later pages redraw it at each page
            ' break.
            C1PdfDocument1.DrawImage(im_blk_a, C1PdfDocument1.PageRectangle)
        ElseIf Utility.g_My1099Copy = "Copy C" Then
            ' 1099-SA
            Select Case Utility.g_strYear - 2020
                Case 0, 1, 2, 3, 4
                    ' 2024
                    im_blk_a = My.Resources.f1099sa_c_24
            End Select
            C1PdfDocument1.DrawImage(im_blk_a, C1PdfDocument1.PageRectangle)

            bIsCopyB = True
        Else
            ' Plain-paper path: no image, slightly larger slot spacing, and both flags set.
            Incr = 263
            bIsCopyB = True
            bMoveRight = True
        End If

        rect101 = C1PdfDocument1.PageRectangle

        my_format = New StringFormat()

        MainSecurityLibrary = New WELSANOR.MainSecurityManager

        ' Form_Print1099 disposes these after the PDF is saved.
        m_PrintResources.AddRange(New IDisposable() {f10, f10s, im_blk_a})
        Try
            ' Each string is centered vertically in a 25-point-tall box, so every Y value marks
            ' the top of that band rather than the text baseline.
            my_format.LineAlignment = StringAlignment.Center
            my_format.Alignment = StringAlignment.Near

            ' open the connection to the database
            Using ctx As New MyDatabaseContext(Utility.g_strConnectionString)
            Dim obj As Object

            rect101 = New RectangleF(x, y, 1000, 25)

            Dim go As Long = 0


            ' Rows.Fixed skips the header rows, so only data rows are considered.
            For C1Row01 As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1

                ' A row must be both visible (for example, not filtered out) and checked in column
                ' 2 to print.
                If Not (CBool(C1FlexGrid1.Rows(C1Row01).Visible) AndAlso CBool(C1FlexGrid1(C1Row01, 2))) Then
                    Continue For
                End If

                ' Column 1 holds the Main_1099 Id for the row.
                go = CLng(C1FlexGrid1(C1Row01, 1))

                ' FirstOrDefault gives Nothing when no Main_1099 row matches, so the row is skipped
                ' and the later rows still print.
                obj = (From cc In ctx.Main_1099 Where cc.Id.Equals(go)).FirstOrDefault

                If Not obj Is Nothing Then
                    Dim id As String = obj.VendorID.ToString

                    ' The vendor is matched on the string form of the record's VendorID.
                    Dim cfl_vendor = (From fa In ctx.Main_Vendors Where fa.Id.Equals(id)).FirstOrDefault

                    If Not cfl_vendor Is Nothing Then

                        ' reset it
                        If Pages = pages_per_page Then
                            Pages = 0
                            C1PdfDocument1.NewPage()
                            rect101 = New RectangleF(x, y, 1000, 25)

                            If Not bMoveRight Then
                                ' new page, don't use the bitmap if there is none
                                C1PdfDocument1.DrawImage(im_blk_a, C1PdfDocument1.PageRectangle)
                            End If
                        End If

                        ' Worked example: for the third slot (Pages = 2) with Incr = 261, Y is y +
                        ' 17 + 522 = y + 539.
                        rect101.Y = y + 17 + Incr * Pages
                        rect101.X = x + 173
                        strText = IIf(obj.Corrected, "X", "")
                        If bIsCopyB Then
                            C1PdfDocument1.DrawString(strText, f10, Brushes.Black, rect101, my_format)
                        End If

                        rect101.X = x + 231
                        strText = IIf(obj.Void, "X", "")
                        C1PdfDocument1.DrawString(strText, f10, Brushes.Black, rect101, my_format)


                        rect101.X = x + 45
                        rect101.Y = y + 45 + Incr * Pages
                        ' ht_company(1), (3) and (4) fill the payer name and address lines.
                        ' Entries 5 to 7 are joined with spaces on the fourth line, and entry 0 is
                        ' printed later as the payer id.
                        C1PdfDocument1.DrawString(ht_company(1), f10, Brushes.Black, rect101, my_format)
                        rect101.Y = y + 55 + Incr * Pages
                        C1PdfDocument1.DrawString(ht_company(3), f10, Brushes.Black, rect101, my_format)
                        rect101.Y = y + 65 + Incr * Pages
                        C1PdfDocument1.DrawString(ht_company(4), f10, Brushes.Black, rect101, my_format)
                        rect101.Y = y + 75 + Incr * Pages
                        C1PdfDocument1.DrawString(ht_company(5) + " " + ht_company(6) + " " + ht_company(7), f10, Brushes.Black, rect101, my_format)

                        ' For years after 2024, the full year is printed, for example "2025". For
                        ' 2019 to 2024, except on Copy C, only the last two digits are printed in
                        ' the 8-point font, for example "2023" becomes "23". Earlier years print
                        ' nothing here.
                        If CInt(Utility.g_strYear) > 2024 Then
                            rect101.X = x + 405
                            rect101.Y = y + 86 + Incr * Pages
                            S = (CInt(Utility.g_strYear))
                            C1PdfDocument1.DrawString(S, f10, Brushes.Black, rect101, my_format)
                        ElseIf CInt(Utility.g_strYear) > 2018 AndAlso Utility.g_My1099Copy <> "Copy C" Then
                            rect101.X = x + 413
                            rect101.Y = y + 90 + Incr * Pages
                            S = Mid(Utility.g_strYear, 3, 2)
                            C1PdfDocument1.DrawString(S, f10s, Brushes.Black, rect101, my_format)
                        End If

                        ' This second corrected mark, at x+415, is drawn for every copy when the
                        ' year is after 2018, independently of bIsCopyB.
                        If CInt(Utility.g_strYear) > 2018 Then
                            rect101.Y = y + 90 + Incr * Pages
                            rect101.X = x + 415
                            C1PdfDocument1.DrawString(IIf(obj.Corrected, "X", ""), f10, Brushes.Black, rect101, my_format)
                        End If

                        rect101.X = x + 45
                        rect101.Y = y + 110 + Incr * Pages
                        C1PdfDocument1.DrawString(ht_company(0), f10, Brushes.Black, rect101, my_format)

                        ' fed id encode decode
                        rect101.X = x + 165
                        ' The vendor's FederalID is stored encrypted and is decrypted with
                        ' Module_MSG.g_MSGText before drawing.
                        C1PdfDocument1.DrawString(MainSecurityLibrary.StringDecrypt(cfl_vendor.FederalID, Module_MSG.g_MSGText), f10, Brushes.Black, rect101, my_format)

                        rect101.X = x + 305
                        ' Non-numeric or empty ids give ToDecimal = 0 and print nothing. "123456789"
                        ' prints as "12-3456789".
                        If ToDecimal(obj.Field1) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field1), "00-0000000"), f10, Brushes.Black, rect101, my_format)
                        End If

                        rect101.X = x + 405
                        If ToDecimal(obj.Field2) > 0 Then
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field2), "00-0000000"), f10, Brushes.Black, rect101, my_format)
                        End If

                        ' add the recipients name
                        rect101.X = x + 45
                        rect101.Y = y + 140 + Incr * Pages
                        C1PdfDocument1.DrawString(cfl_vendor.VendorName, f10, Brushes.Black, rect101, my_format)

                        rect101.X = x + 305
                        C1PdfDocument1.DrawString(obj.Field3, f10, Brushes.Black, rect101, my_format)

                        rect101.X = x + 405
                        If ToDecimal(obj.Field4) > 0 Then
                            ' A Field4 value such as 5551234567 prints as "(555)1234567". A zero
                            ' or non-numeric value prints nothing.
                            C1PdfDocument1.DrawString(Format(ToDecimal(obj.Field4), "(000)0000000"), f10, Brushes.Black, rect101, my_format)
                        End If

                        ' The Field5 to Field7 column moves 3 points right in plain-paper mode.
                        If bMoveRight Then
                            rect101.X = x + 326
                            rect101.Y = y + 160 + Incr * Pages
                        Else
                            rect101.X = x + 323
                            rect101.Y = y + 160 + Incr * Pages
                        End If
                        strText = obj.Field5
                        C1PdfDocument1.DrawString(strText, f10, Brushes.Black, rect101, my_format)

                        ' With no second address line, Address1 takes the lower line at 172.
                        ' Otherwise, Address1 moves up to 150 and Address2 takes 172.
                        If cfl_vendor.Main_AddressInfo.Address2.Length = 0 Then
                            rect101.X = x + 45
                            rect101.Y = y + 172 + Incr * Pages
                            C1PdfDocument1.DrawString(cfl_vendor.Main_AddressInfo.Address1, f10, Brushes.Black, rect101, my_format)
                        Else
                            rect101.X = x + 45
                            rect101.Y = y + 150 + Incr * Pages
                            C1PdfDocument1.DrawString(cfl_vendor.Main_AddressInfo.Address1, f10, Brushes.Black, rect101, my_format)
                            rect101.Y = y + 172 + Incr * Pages
                            C1PdfDocument1.DrawString(cfl_vendor.Main_AddressInfo.Address2, f10, Brushes.Black, rect101, my_format)
                        End If

                        If bMoveRight Then
                            rect101.X = x + 326
                            rect101.Y = y + 174 + Incr * Pages
                        Else
                            rect101.X = x + 323
                            rect101.Y = y + 174 + Incr * Pages
                        End If
                        strText = obj.Field6
                        C1PdfDocument1.DrawString(strText, f10, Brushes.Black, rect101, my_format)

                        rect101.X = x + 45
                        rect101.Y = y + 195 + Incr * Pages
                        C1PdfDocument1.DrawString(cfl_vendor.Main_AddressInfo.City & ", " & cfl_vendor.Main_AddressInfo.State & " " & cfl_vendor.Main_AddressInfo.Zip, f10, Brushes.Black, rect101, my_format)

                        ' Besides the X shift, plain-paper mode also drops Field7 two points lower
                        ' (197 instead of 195).
                        If bMoveRight Then
                            rect101.X = x + 326
                            rect101.Y = y + 197 + Incr * Pages
                        Else
                            rect101.X = x + 323
                            rect101.Y = y + 195 + Incr * Pages
                        End If
                        strText = obj.Field7
                        C1PdfDocument1.DrawString(strText, f10, Brushes.Black, rect101, my_format)

                        rect101.X = x + 45
                        rect101.Y = y + 220 + Incr * Pages
                        C1PdfDocument1.DrawString(cfl_vendor.VendorID, f10, Brushes.Black, rect101, my_format)

                    End If

                    ' The slot count advances whenever a Main_1099 record is found, even if its
                    ' vendor is not. In that case the slot is left blank and the next form moves
                    ' down.
                    Pages += 1

                End If


            Next
            End Using


        Catch ex As Exception
            ' Any exception stops the whole loop, and no further rows are printed. Forms already
            ' drawn stay in the document, and the message names this routine so the source of the
            ' failure is visible.
            MsgBox("PrintForm_1099_SA: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

End Module
