' Builds a PDF of pre-printed tax deposit checks from the visible rows of a grid, one page per
' check. Each page gets a background image from an embedded resource. The business name and
' address are queried once. Each row then has its check register record and optional payee address
' looked up, and fills in the check face plus two stubs. The stubs mirror each other 261 points
' apart. The PDF is saved to the company cache folder, handed to StartAndWaitProcess, and deleted
' in the Finally block.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.IO

Partial Module Module_PrintChecks


    ''' <summary>
    ''' When intLine is above zero only that grid row is printed; otherwise rows 1 through
    ''' Rows.Count - 1 are printed. Column 1 holds the check register Id, 2 the date, 3 and 4 text
    ''' drawn on face and stubs, 8 the amount, and 10 the payee information Id.
    ''' </summary>
    Friend Sub PrintTaxDepositPrePrintedCheck(ByRef C1PdfDocument1 As C1PdfDocument, ByVal C1FlexGrid1 As C1FlexGrid, ByVal blnPrintDollarSign As Boolean, Optional blnPrintAddress As Boolean = True, Optional ByVal strFont As String = "Arial", Optional ByVal intLine As Integer = 0)

        ' Clearing first keeps pages from an earlier call out of this document.
        C1PdfDocument1.Clear()
        ' The file path is rebuilt from the database path and company ID each call, and the same
        ' file is deleted in Finally.
        Dim strCachePath As String = g_strDatabasePath & g_strMyCompanyID & "\Cache\"
        Dim strPDFFilename As String = strCachePath & "Checks.pdf"
        Dim strResourceName = "WindowsApplication_PR.PR_ChecksLogo.jpg"
        ' i is the left margin added to every X. p is never assigned, so it stays 0 and all Y
        ' positions are offsets from the page top.
        Dim i As Integer = 25
        Dim p As Integer
        ' k is the Y where the first stub begins. LineWidthDetailSpacing is how far below it each
        ' line is repeated for the second stub.
        Dim k As Integer = 250
        Dim LineWidthDetailSpacing = 261
        Dim LineHeightExtraSpace As Integer = 30
        Dim RemSpace As Integer = 0
        Dim nead As Integer = 5
        Dim decp2 As Integer = 420 'Pay amount X position
        ' A non-empty resource name gives a nonzero Len, which VB treats as True. This draws the
        ' background of the first page, which later pages repeat after NewPage.
        If Len(strResourceName) Then
            Dim stream2 = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strResourceName)
            Dim img = System.Drawing.Image.FromStream(stream2)
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        End If
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
            ' Line3 joins City, State and Zip as "City, ST 12345". First raises an exception when
            ' no business row matches, which the Catch reports.
            Dim Obj = (From lst_Main_BusinessInfo In db.Main_BusinessInfo Where lst_Main_BusinessInfo.BusinessID = g_strMyCompanyID Select lst_Main_BusinessInfo.BusinessName, Line1 = lst_Main_BusinessInfo.Main_AddressInfo.Address1, Line2 = lst_Main_BusinessInfo.Main_AddressInfo.Address2, Line3 = String.Concat(lst_Main_BusinessInfo.Main_AddressInfo.City, ", ", lst_Main_BusinessInfo.Main_AddressInfo.State, " ", lst_Main_BusinessInfo.Main_AddressInfo.Zip)).First
            Dim lst_Main_CheckRegister = Nothing
            Dim lst_PR_TaxDepositPayeeInformation = Nothing
            If Obj IsNot Nothing Then
                Using regFont As New System.Drawing.Font(strFont, 11),
                      AddressFont As New System.Drawing.Font(strFont, 9),
                      boldFont As New System.Drawing.Font(strFont, 11, FontStyle.Bold),
                      ItalicsFont As New System.Drawing.Font(strFont, 11, FontStyle.Italic)
                Dim strCheckRegisterID As String = String.Empty

                Dim strCheckAmount As String = String.Empty
                Dim r As RectangleF = C1PdfDocument1.PageRectangle
                Dim sf As StringFormat = New StringFormat
                Dim blnPrintOK As Boolean = False
                ' For example, intLine = 3 gives rows 3 to 3. intLine = 0 with 6 grid rows gives
                ' rows 1 to 5.
                Dim lngBuildRow1 As Integer = CInt(IIf(intLine > 0, intLine, 1))
                Dim lngBuildRow2 As Integer = CInt(IIf(intLine > 0, intLine, C1FlexGrid1.Rows.Count - 1))
                For lngBuildRow As Integer = lngBuildRow1 To lngBuildRow2

                    ' Hidden rows are skipped entirely and produce no page.
                    If C1FlexGrid1.Rows(lngBuildRow).Visible Then
                        strCheckRegisterID = C1FlexGrid1(lngBuildRow, 1).ToString

                        ' The grid's column 1 text is matched against the check register Id. This
                        ' record supplies IsDependentCare and MemoCheck.
                        lst_Main_CheckRegister = (From item In db.Main_CheckRegister Where item.Id.Equals(strCheckRegisterID) Select item).First

                        If lst_Main_CheckRegister IsNot Nothing Then
                            'the checkamount cell is actually recording TaxDepositPayeeInformation ID
                            If Not IsNothing(C1FlexGrid1(lngBuildRow, 10)) Then
                                Dim strPayeeInfoID As String = C1FlexGrid1(lngBuildRow, 10).ToString
                                lst_PR_TaxDepositPayeeInformation = (From item In db.PR_TaxDepositPayeeInformation Where item.Id.Equals(strPayeeInfoID)).First
                            End If

                            ' blnPrintOK becomes True only after a check is drawn. A new page is
                            ' therefore added before the second and later checks, and the first
                            ' check uses the page prepared at the top.
                            If blnPrintOK Then
                                C1PdfDocument1.NewPage()
                                If Len(strResourceName) Then
                                    Dim stream2 = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strResourceName)
                                    Dim img = System.Drawing.Image.FromStream(stream2)
                                    C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                                    img.Dispose()
                                    stream2.Dispose()
                                End If
                            End If
                            ' Each text box is 1000 wide and 25 high with text vertically centred,
                            ' so the Y values below mark the top of a 25-point band.
                            r = New RectangleF(0, 0, 1000, 25)
                            sf.LineAlignment = StringAlignment.Center
                            sf.Alignment = StringAlignment.Near

                            ' With p = 0 the date lands at Y = 50, X = 505, and the amount line
                            ' below at Y = 85.
                            r.Y = p + LineHeightExtraSpace + 20
                            r.X = i + 480
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(lngBuildRow, 2)).ToShortDateString, regFont, Brushes.Black, r, sf)
                            r.Y = p + LineHeightExtraSpace + 55

                            ' A dependent care check prints no numeric amount and no amount in
                            ' words. Only the optional dollar sign and a void notice are drawn.
                            If lst_Main_CheckRegister.IsDependentCare Then
                                'move to draw the check amount
                                r.X = i + 480
                                If blnPrintDollarSign Then
                                    C1PdfDocument1.DrawString("$", regFont, Brushes.Black, r, sf)
                                Else
                                    C1PdfDocument1.DrawString("", regFont, Brushes.Black, r, sf)
                                End If
                                r.X = i + 30
                                r.Y = p + LineHeightExtraSpace + 80
                                C1PdfDocument1.DrawString("**Void After 6 Months**", regFont, Brushes.Black, r, sf)
                            Else
                                'move to draw the check amount
                                r.X = i + 480
                                If blnPrintDollarSign Then
                                    strCheckAmount = "$" & C1FlexGrid1(lngBuildRow, 8).ToString
                                    C1PdfDocument1.DrawString(strCheckAmount, regFont, Brushes.Black, r, sf)
                                Else
                                    ' Without a dollar sign a leading space is used instead, so
                                    ' the digits keep roughly the same start position.
                                    strCheckAmount = " " & C1FlexGrid1(lngBuildRow, 8).ToString
                                    C1PdfDocument1.DrawString(strCheckAmount, regFont, Brushes.Black, r, sf)
                                End If
                                r.Y = p + LineHeightExtraSpace + 80
                                r.X = i + 30
                                ' Val turns the column 8 cell into a number before
                                ' ConvertNumberToStringInfo writes it out in words at Y = 110.
                                strCheckAmount = ConvertNumberToStringInfo(Val(C1FlexGrid1(lngBuildRow, 8)))
                                C1PdfDocument1.DrawString(strCheckAmount, regFont, Brushes.Black, r, sf)
                            End If
                            r.X = i + 60
                            ' The payee text from column 4 is drawn at X = 85, Y = 150.
                            r.Y = p + LineHeightExtraSpace + 120

                            If Not IsNothing(C1FlexGrid1(lngBuildRow, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(lngBuildRow, 4) & "", regFont, Brushes.Black, r, sf)
                            End If

                            If Not lst_PR_TaxDepositPayeeInformation Is Nothing Then
                                ' The three address lines go at Y = 160, 170 and 180 in the
                                ' 9-point font, just under the payee line.
                                If blnPrintAddress Then
                                    r.Y = p + LineHeightExtraSpace + 130
                                    C1PdfDocument1.DrawString(lst_PR_TaxDepositPayeeInformation.AddressLine1 & "", AddressFont, Brushes.Black, r, sf)

                                    r.Y = p + LineHeightExtraSpace + 140
                                    C1PdfDocument1.DrawString(lst_PR_TaxDepositPayeeInformation.AddressLine2 & "", AddressFont, Brushes.Black, r, sf)
                                    r.Y = p + LineHeightExtraSpace + 150
                                    C1PdfDocument1.DrawString(lst_PR_TaxDepositPayeeInformation.AddressLine3 & "", AddressFont, Brushes.Black, r, sf)
                                End If
                            End If

                            r.X = i + 30
                            r.Y = p + LineHeightExtraSpace + 175
                            ' The memo goes at Y = 205, prefixed "For:" with no space.
                            C1PdfDocument1.DrawString("For:" & lst_Main_CheckRegister.MemoCheck & "", AddressFont, Brushes.Black, r, sf)

                            ' Each stub line is drawn twice, first at p + k + offset and again 261
                            ' lower. For example, Line1 goes at Y = 250 and again at Y = 511, both
                            ' at X = 450.
                            r.Y = p + k
                            r.X = i + 425
                            C1PdfDocument1.DrawString(Obj.Line1 & "", AddressFont, Brushes.Black, r, sf)
                            r.Y += LineWidthDetailSpacing
                            C1PdfDocument1.DrawString(Obj.Line1 & "", AddressFont, Brushes.Black, r, sf)

                            r.Y = p + k + 10
                            r.X = i
                            C1PdfDocument1.DrawString(Obj.BusinessName & "", boldFont, Brushes.Black, r, sf)
                            r.X = i + 425
                            C1PdfDocument1.DrawString(Obj.Line2 & "", AddressFont, Brushes.Black, r, sf)
                            r.Y += LineWidthDetailSpacing
                            r.X = i
                            C1PdfDocument1.DrawString(Obj.BusinessName & "", boldFont, Brushes.Black, r, sf)
                            r.X = i + 425
                            C1PdfDocument1.DrawString(Obj.Line2 & "", AddressFont, Brushes.Black, r, sf)

                            r.Y = p + k + 20
                            ' X is still i + 425 from the previous address line, so Line3 lines up
                            ' with Line1 and Line2.
                            C1PdfDocument1.DrawString(Obj.Line3, AddressFont, Brushes.Black, r, sf)
                            r.Y += LineWidthDetailSpacing
                            C1PdfDocument1.DrawString(Obj.Line3, AddressFont, Brushes.Black, r, sf)

                            r.X = i + 80
                            r.Y = p + k + 30

                            If Not IsNothing(C1FlexGrid1(lngBuildRow, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(lngBuildRow, 4).ToString, regFont, Brushes.Black, r, sf)
                            End If
                            r.Y += LineWidthDetailSpacing
                            r.X = i + 80

                            If Not IsNothing(C1FlexGrid1(lngBuildRow, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(lngBuildRow, 4).ToString, regFont, Brushes.Black, r, sf)
                            End If

                            ' At Y = 295, the date goes at X = 360 and column 3 at X = 500, in
                            ' each stub.
                            r.Y = p + k + 45
                            r.X = i + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(lngBuildRow, 2)).ToShortDateString, regFont, Brushes.Black, r, sf)
                            r.X = i + 475
                            C1PdfDocument1.DrawString(C1FlexGrid1(lngBuildRow, 3).ToString, regFont, Brushes.Black, r, sf)
                            r.Y += LineWidthDetailSpacing
                            r.X = i + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(lngBuildRow, 2)).ToShortDateString, regFont, Brushes.Black, r, sf)
                            r.X = i + 475
                            C1PdfDocument1.DrawString(C1FlexGrid1(lngBuildRow, 3).ToString, regFont, Brushes.Black, r, sf)

                            ' Detail lines start at Y = 320 in the first stub.
                            r.Y = p + k + 70
                            Dim lst As New List(Of CheckTaxDepositInformationStruct)
                            ' GetTaxDepositInformation fills lst for this check register Id. When
                            ' it returns False, no detail lines are printed.
                            If GetTaxDepositInformation(lst, strCheckRegisterID) Then
                                With lst
                                    For Each item In lst
                                        r.X = i + nead
                                        ' Labels of 17 or more characters are cut to their first
                                        ' 16. A 16-character label prints whole.
                                        If item._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(item._p1, AddressFont, Brushes.Black, r, sf)
                                        Else
                                            C1PdfDocument1.DrawString(item._p1.Substring(0, 16), AddressFont, Brushes.Black, r, sf)
                                        End If

                                        ' A zero amount leaves the label alone on its line with no
                                        ' figure beside it.
                                        If item._p2 <> 0 Then
                                            r.X = i + decp2
                                            C1PdfDocument1.DrawString(Format(item._p2, "###,###,##0.00"), AddressFont, Brushes.Black, r, sf)
                                        End If

                                        RemSpace = CInt(r.Y)
                                        r.Y += LineWidthDetailSpacing

                                        r.X = i + nead
                                        If item._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(item._p1, AddressFont, Brushes.Black, r, sf)
                                        Else
                                            C1PdfDocument1.DrawString(item._p1.Substring(0, 16), AddressFont, Brushes.Black, r, sf)
                                        End If

                                        If item._p2 <> 0 Then
                                            r.X = i + decp2
                                            C1PdfDocument1.DrawString(Format(item._p2, "###,###,##0.00"), AddressFont, Brushes.Black, r, sf)
                                        End If
                                        r.Y = RemSpace
                                        r.Y += +15
                                    Next
                                End With
                            End If

                            ' Totals sit at Y = 470 and Y = 731 regardless of how many detail
                            ' lines were drawn. A long list can reach or pass these positions.
                            r.Y = p + k + 220
                            If lst_Main_CheckRegister.IsDependentCare Then
                                r.X = i + 175
                                C1PdfDocument1.DrawString("Depend Care Return", AddressFont, Brushes.Black, r, sf)
                            End If
                            r.X = i + decp2
                            ' The column 8 value is formatted with thousands separators and two
                            ' decimals, so 1234.5 prints as 1,234.50.
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(lngBuildRow, 8), "###,###,##0.00"), AddressFont, Brushes.Black, r, sf)
                            r.Y += LineWidthDetailSpacing
                            If lst_Main_CheckRegister.IsDependentCare Then
                                r.X = i + 175
                                C1PdfDocument1.DrawString("Dependent Care Remitted", AddressFont, Brushes.Black, r, sf)
                            End If
                            r.X = i + decp2
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(lngBuildRow, 8), "###,###,##0.00"), AddressFont, Brushes.Black, r, sf)

                            ' Setting this after the first drawn check is what makes every later
                            ' check start on a new page.
                            blnPrintOK = True

                        End If
                    End If

                Next
                ' Saving happens once, after all rows. If no row was printed, the file still holds
                ' the first page with only its background.
                C1PdfDocument1.Save(strPDFFilename)

                ' The file is deleted in Finally only after this call returns.
                StartAndWaitProcess(strPDFFilename)
                End Using
            End If
            End Using

        Catch ex As Exception
            ' Any failure in the query, drawing, saving or opening ends up here, and only the
            ' exception message is shown.
            MsgBox("ValidateFields error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Deleting in Finally removes the PDF after success or failure, so the cache never
            ' keeps a copy of printed checks.
            If File.Exists(strPDFFilename) Then
                My.Computer.FileSystem.DeleteFile(strPDFFilename)
            End If
        End Try

    End Sub

End Module
