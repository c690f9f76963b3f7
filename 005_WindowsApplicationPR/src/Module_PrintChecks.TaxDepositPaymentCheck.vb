' Renders tax deposit payment checks from grid rows into a PDF, shows it, then deletes the file.
' PrintTaxDepositPayment_Check1 walks the visible grid rows, or one chosen row. For each, it loads
' the check register record and an optional payee record from the database context, then draws one
' page per check over an embedded background image. Each page carries two stub copies 485 points
' apart, a lower check section with the amount in words and figures, and the payee address and
' memo. Tax deposit line items come from GetTaxDepositInformation and are summed into the stub
' total.
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

Partial Module Module_PrintChecks

    ''' <summary>
    ''' Clears the caller's PDF document and refills it; because it is passed ByRef, the caller
    ''' keeps the drawn pages afterwards. An intLine above zero prints just that grid row, and zero
    ''' prints every row from 1 up. blnPrintDollarSign puts "$ " before the figure amount and the
    ''' void marker. strFont names the family used by every font.
    ''' </summary>
    Friend Sub PrintTaxDepositPayment_Check1(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid, _
                                                    ByVal blnPrintDollarSign As Boolean, Optional ByVal strFont As String = "Arial", _
                                                             Optional ByVal intLine As Integer = 0)
        C1PdfDocument1.Clear()
        ' The temporary file name is built from the database path and company id; the Finally
        ' block removes it.
        Dim strFName As String = g_strDatabasePath & g_strMyCompanyID & "TAX_DEPOSIT_CHECK_TEMP.PDF"
        Dim strMyImageFileName As String = "WindowsApplication_PR.BG_Check.JPG"
        ' cTop is used as the X offset and cLeft as the Y offset throughout; cLine is the vertical
        ' gap between the upper stub and its repeated lower copy.
        Dim cTop As Integer = 25
        Dim cLeft As Integer = 18
        Dim cLine As Integer = 485
        Const cDateFromLeftSide As Integer = 425
        ' tx1 holds a stub row's Y while that row's lower copy is drawn; tx2 and tx3 are the X
        ' offsets of the description and amount columns.
        Dim tx1 As Integer = 0
        Dim tx2 As Integer = 5
        Dim tx3 As Integer = 420
        Dim decTotal As Decimal = 0
        Dim strDollarText As String = String.Empty

        Dim OutputImage As System.IO.Stream
        Dim C1Image As System.Drawing.Image

        ' Len of a non-empty name is nonzero, which VB converts to True, so the background image
        ' is drawn on the current first page.
        If Len(strMyImageFileName) Then

            ' The background is read from the executing assembly's embedded resources by manifest
            ' name.
            OutputImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream _
                    (strMyImageFileName)
            C1Image = Image.FromStream(OutputImage)
            C1PdfDocument1.DrawImage(C1Image, C1PdfDocument1.PageRectangle)
        End If

        Dim db As MyDatabaseContext = Nothing
        Dim font1 As Font = Nothing
        Dim font2 As Font = Nothing
        Dim FontBold As Font = Nothing
        Dim FontItalic As Font = Nothing

        Try

            ' The context and fonts are created inside Try so that Finally can dispose whichever
            ' ones exist if a later step fails.
            db = New MyDatabaseContext(g_strConnectionString)
            Dim Check As Object = Nothing
            Dim CustomerInfo As Object = Nothing

            font1 = New Font(strFont, 11)
            font2 = New Font(strFont, 9)
            FontBold = New Font(strFont, 11, FontStyle.Bold)
            FontItalic = New Font(strFont, 11, FontStyle.Italic)


            Dim strID As String = String.Empty
            Dim _rect As RectangleF = C1PdfDocument1.PageRectangle
            Dim _f As StringFormat = New StringFormat
            Dim blnNewPageX As Boolean = False

            ' Example: with 5 grid rows and intLine 0 the loop covers rows 1 to 4; with intLine 3
            ' it covers only row 3.
            Dim intStart As Integer = IIf(intLine > 0, intLine, 1)
            Dim intEnd As Integer = IIf(intLine > 0, intLine, C1FlexGrid1.Rows.Count - 1)
            For intRow As Integer = intStart To intEnd
                ' Hidden rows are skipped entirely and do not start a page.
                If C1FlexGrid1.Rows(intRow).Visible = True Then
                    ' Column 1 holds the check register Id, which is also the key passed to
                    ' GetTaxDepositInformation.
                    strID = C1FlexGrid1(intRow, 1).ToString

                    Dim q1 = From c In db.Main_CheckRegister
                             Where c.Id.Equals(strID)
                             Select c
                    ' Check is declared As Object, so member accesses on it below are late bound
                    ' and resolved at run time.
                    Check = q1.First


                    decTotal = 0

                    If Not Check Is Nothing Then

                        CustomerInfo = Nothing
                        ' Column 10 holds the payee information Id; when that cell is empty,
                        ' CustomerInfo stays Nothing and the address block is skipped.
                        If Not IsNothing(C1FlexGrid1(intRow, 10)) Then
                            Dim strTDID As String = C1FlexGrid1(intRow, 10).ToString

                            Dim q5 = From ctdpi In db.PR_TaxDepositPayeeInformation
                                     Where ctdpi.Id.Equals(strTDID)
                            CustomerInfo = q5.First

                        End If
                        ' blnNewPageX stays False until the first check is drawn, so that check
                        ' uses the current page; each later check starts a new page with the
                        ' background drawn again.
                        If blnNewPageX = True Then
                            C1PdfDocument1.NewPage()
                            If Len(strMyImageFileName) Then

                                OutputImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream _
                                        (strMyImageFileName)
                                C1Image = Image.FromStream(OutputImage)
                                C1PdfDocument1.DrawImage(C1Image, C1PdfDocument1.PageRectangle)
                                C1Image.Dispose()
                                OutputImage.Dispose()
                            End If
                        End If

                        '************  Print  Info
                        _rect = New System.Drawing.RectangleF(cTop, cLeft, 1000, 25)
                        ' Text is vertically centred in the 25-point-high rectangle and left
                        ' aligned at its X.
                        _f.LineAlignment = StringAlignment.Center
                        _f.Alignment = StringAlignment.Near

                        _rect.X = cTop + cDateFromLeftSide
                        ' Appending "" turns a Nothing field into an empty string before drawing.
                        ' Each stub field is drawn twice, first at the upper Y and then cLine
                        ' lower; for example, the bank name sits at X 450, Y 18 with its copy at Y
                        ' 503.
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankName & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + cLine
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankName & "", font2, Brushes.Black, _rect, _f)

                        '==========================
                        _rect.Y = cLeft + 10
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.CompanyName & "", FontBold, Brushes.Black, _rect, _f)
                        '==========================

                        _rect.X = cTop + cDateFromLeftSide
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress1 & "", font2, Brushes.Black, _rect, _f)


                        _rect.Y += cLine
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.CompanyName & "", FontBold, Brushes.Black, _rect, _f)


                        _rect.X = cTop + cDateFromLeftSide
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress1 & "", font2, Brushes.Black, _rect, _f)

                        '==========================
                        _rect.Y = cLeft + 20
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress2 & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y += cLine
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress2 & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 30
                        _rect.X = cTop + 80
                        If Not IsNothing(C1FlexGrid1(intRow, 4)) Then
                            ' Column 4 is drawn at X 105 on both stubs and is skipped when the
                            ' cell is empty.
                            C1PdfDocument1.DrawString(C1FlexGrid1(intRow, 4).ToString(), font1, Brushes.Black, _rect, _f)

                        End If
                        _rect.Y += cLine
                        If Not IsNothing(C1FlexGrid1(intRow, 4)) Then
                            C1PdfDocument1.DrawString(C1FlexGrid1(intRow, 4).ToString(), font1, Brushes.Black, _rect, _f)

                        End If


                        _rect.Y = cLeft + 45
                        _rect.X = cTop + 335
                        ' Column 2 is converted with CDate as the check date; a value that is not
                        ' a date throws and ends in the Catch block.
                        C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intRow, 2)).ToShortDateString, font1, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 475
                        C1PdfDocument1.DrawString(Check.CheckNo, font1, Brushes.Black, _rect, _f)

                        _rect.Y += cLine
                        _rect.X = cTop + 335
                        C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intRow, 2)).ToShortDateString, font1, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 475
                        C1PdfDocument1.DrawString(Check.CheckNo, font1, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 70

                        ' GetTaxDepositInformation fills the list for this check id, and line
                        ' items are drawn only when it returns True.
                        Dim list As List(Of CheckTaxDepositInformationStruct) = New List(Of CheckTaxDepositInformationStruct)


                        If GetTaxDepositInformation(list, strID) Then
                            For Each ctdis2 As CheckTaxDepositInformationStruct In list
                                _rect.X = cTop + tx2
                                ' Descriptions of 17 characters or more are cut to their first 16.
                                If ctdis2._p1.Length < 17 Then
                                    C1PdfDocument1.DrawString(ctdis2._p1, font2, Brushes.Black, _rect, _f)
                                Else
                                    C1PdfDocument1.DrawString(ctdis2._p1.Substring(0, 16), font2, Brushes.Black, _rect, _f)
                                End If

                                ' A zero amount leaves the amount column blank but still adds zero
                                ' to the total.
                                If Not (ctdis2._p2 = 0) Then
                                    _rect.X = cTop + tx3
                                    C1PdfDocument1.DrawString(Format(ctdis2._p2, "N2"), font2, Brushes.Black, _rect, _f)
                                End If
                                ' Trace: the first entry is drawn at Y 88 with its copy at 573; Y
                                ' is then restored to 88 and advanced by 15, so the next entry
                                ' lands at 103.
                                tx1 = CInt(_rect.Y)
                                _rect.Y = _rect.Y + cLine

                                _rect.X = cTop + tx2
                                If ctdis2._p1.Length < 17 Then
                                    C1PdfDocument1.DrawString(ctdis2._p1, font2, Brushes.Black, _rect, _f)
                                Else
                                    C1PdfDocument1.DrawString(ctdis2._p1.Substring(0, 16), font2, Brushes.Black, _rect, _f)
                                End If

                                If Not (ctdis2._p2 = 0) Then
                                    _rect.X = cTop + tx3
                                    C1PdfDocument1.DrawString(Format(ctdis2._p2, "N2"), font2, Brushes.Black, _rect, _f)
                                End If

                                _rect.Y = tx1
                                _rect.Y += 15
                                decTotal += ctdis2._p2
                            Next
                        End If


                        ' The total goes in the amount column at X 445, at Y 228 with its copy at
                        ' Y 713.
                        _rect.Y = cLeft + 210
                        _rect.X = cTop + tx3
                        C1PdfDocument1.DrawString(Format(decTotal, "N2"), font2, Brushes.Black, _rect, _f)

                        _rect.Y += cLine
                        C1PdfDocument1.DrawString(Format(decTotal, "N2"), font2, Brushes.Black, _rect, _f)

                        ' The check section sits below the stubs, with the bank block at X 320 and
                        ' the company block at X 25; column 3 is drawn at X 500 on the row at Y
                        ' 303.
                        _rect.Y = cLeft + 265
                        _rect.X = cTop + 295
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankName & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 275
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.CompanyName & "", FontBold, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 295
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress1 & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 285
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.AddressLine1 & "", font2, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 295
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress2 & "", font2, Brushes.Black, _rect, _f)

                        _rect.X = cTop + 475
                        C1PdfDocument1.DrawString(C1FlexGrid1(intRow, 3).ToString(), font1, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 295
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.AddressLine2 & "", font2, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 295
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress3 & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 305
                        _rect.X = cTop
                        C1PdfDocument1.DrawString(Check.Main_Company.AddressLine3 & "", font2, Brushes.Black, _rect, _f)
                        _rect.X = cTop + 295
                        C1PdfDocument1.DrawString(Check.Main_BankAccount.BankAddress4 & "", font2, Brushes.Black, _rect, _f)

                        _rect.Y = cLeft + 325
                        ' A voided check replaces the amount in words and the figure amount with
                        ' "V O I D" markers, while the date is still printed.
                        If Check.IsVoided Then
                            _rect.X = cTop + 55
                            C1PdfDocument1.DrawString("V O I D", font1, Brushes.Black, _rect, _f)

                            _rect.Y = cLeft + 345
                            _rect.X = cTop + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intRow, 2)).ToShortDateString, font1, Brushes.Black, _rect, _f)
                            _rect.X = cTop + 455
                            If blnPrintDollarSign = True Then
                                C1PdfDocument1.DrawString("$ V O I D", font1, Brushes.Black, _rect, _f)
                            Else
                                C1PdfDocument1.DrawString("V O I D", font1, Brushes.Black, _rect, _f)
                            End If
                        Else
                            _rect.X = cTop + 55
                            ' Column 8 is the amount; Val turns the cell into a number for the
                            ' words, while the figure amount further down prints the cell text
                            ' unchanged.
                            strDollarText = ConvertNumberToStringInfo(Val(C1FlexGrid1(intRow, 8)))
                            C1PdfDocument1.DrawString(strDollarText, font1, Brushes.Black, _rect, _f)

                            _rect.Y = cLeft + 345
                            _rect.X = cTop + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intRow, 2)).ToShortDateString, font1, Brushes.Black, _rect, _f)
                            _rect.X = cTop + 455
                            If blnPrintDollarSign = True Then
                                strDollarText = "$ " & C1FlexGrid1(intRow, 8).ToString
                                C1PdfDocument1.DrawString(strDollarText, font1, Brushes.Black, _rect, _f)
                            Else
                                strDollarText = " " & C1FlexGrid1(intRow, 8).ToString
                                C1PdfDocument1.DrawString(strDollarText, font1, Brushes.Black, _rect, _f)
                            End If
                        End If

                        ' The payee address is drawn only when a payee record was found for this
                        ' row.
                        If Not (CustomerInfo Is Nothing) Then
                            _rect.X = cTop + 60
                            _rect.Y = cLeft + 385
                            ' The payee address lines start at X 85, Y 403 and step down 10 points
                            ' each, to Y 433.
                            C1PdfDocument1.DrawString(CustomerInfo.AddressLine1, font1, Brushes.Black, _rect, _f)
                            _rect.Y = cLeft + 395
                            C1PdfDocument1.DrawString(CustomerInfo.AddressLine2 & "", font2, Brushes.Black, _rect, _f)
                            _rect.Y = cLeft + 405
                            C1PdfDocument1.DrawString(CustomerInfo.AddressLine3 & "", font2, Brushes.Black, _rect, _f)
                            _rect.Y = cLeft + 415
                            C1PdfDocument1.DrawString(CustomerInfo.AddressLine4 & "", font2, Brushes.Black, _rect, _f)
                        End If

                        _rect.X = cTop + 20
                        _rect.Y = cLeft + 430
                        ' The memo is drawn at X 45, Y 448 whether or not a payee was found.
                        C1PdfDocument1.DrawString(Check.Memo & "", font2, Brushes.Black, _rect, _f)

                        ' This is set only after a check is fully drawn, so the next printable row
                        ' begins a new page.
                        blnNewPageX = True

                    End If
                End If
            Next
            ' The PDF is saved only after every row is drawn; an exception before this point skips
            ' the save.
            C1PdfDocument1.Save(strFName)

            StartAndWaitProcess(strFName)

        Catch exx As Exception
            ' Any failure, such as a lookup, date conversion or save, is reported in a message box
            ' and not rethrown, so the caller carries on.
            MsgBox("File can not be created. System will abort." & vbNewLine & exx.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' Finally runs after both success and failure, disposing only the objects that were
            ' actually created.
            If db IsNot Nothing Then db.Dispose()
            If font1 IsNot Nothing Then font1.Dispose()
            If font2 IsNot Nothing Then font2.Dispose()
            If FontBold IsNot Nothing Then FontBold.Dispose()
            If FontItalic IsNot Nothing Then FontItalic.Dispose()
            ' The temporary PDF is deleted once StartAndWaitProcess returns, so the file does not
            ' remain between runs.
            If System.IO.File.Exists(strFName) Then
                My.Computer.FileSystem.DeleteFile(strFName)
            End If
        End Try

    End Sub


End Module
