' Renders one tax deposit check, with its MICR line and two copies of a voucher stub, into a
' C1PdfDocument and shows it as a temporary PDF. The check format number picks a background image
' embedded in the assembly and the base offsets for the check face, the signature and the stubs.
' The printer adjustments from GetAdjustCheckInformation shift every one of those positions.
' Business, check and payee rows are read through MyDatabaseContext with LINQ, and the stub detail
' rows come from GetTaxDepositInformation. The document is cleared, drawn, saved, opened with
' StartAndWaitProcess, and the file is deleted in the Finally block.
#Region "Imports"

Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports C1.C1Pdf

#End Region

Partial Module Module_PrintChecks

#Region "Print Check Functions"

    ''' <summary>
    ''' Draws the check named by strCheckID using the layout chosen by intCheckFormatPR (3, 4 or 5).
    ''' strVendorID optionally selects the payee address block. strRoutingNumber and
    ''' strAccountNumber feed the MICR line, and lngIdSignature selects the signature image.
    ''' blnPrintDollarSign only changes the marker printed before the amount. All text uses strFont
    ''' except the MICR digits, which use Courier New.
    ''' </summary>
    Friend Sub PrintOnlyOneTaxDepositMicrCheck(ByRef C1PdfDocument1 As C1PdfDocument, ByVal intCheckFormatPR As Integer, _
                                               ByVal strCheckID As String, ByVal strVendorID As String, ByVal strVendorName As String, _
                                               ByVal strRoutingNumber As String, ByVal strAccountNumber As String, _
                                               ByVal lngIdSignature As Long, ByVal blnPrintDollarSign As Boolean, Optional ByVal strFont As String = "Arial")

        Dim intXAdjustment As Integer
        Dim intYAdjustment As Integer
        Dim intPageCount As Integer

        Dim strPDFFilePath As String
        Dim strFormatType As String

        Dim intNamePosition As Integer
        Dim intDatePosition As Integer
        Dim intMainIDPosition As Integer
        Dim intMainRoutingPosition As Integer
        Dim intMainAcctPosition As Integer
        Dim intVoucherNameLoc As Integer
        Dim intVoucherLineLoc As Integer
        Dim intVoucherLinePosition As Integer

        Dim intLeftMargin As Integer
        Dim intTopMargin As Integer

        Dim intTempPositionY As Integer
        Dim intTempPositionX As Integer
        Dim intXDescriptionPosition As Integer
        Dim intXCodePosition As Integer
        Dim intXAmountPosition As Integer
        Dim intXGrossPosition As Integer

        Dim dblIncome As Decimal
        Dim dblBonus As Decimal
        Dim dblDeduction As Decimal
        Dim dblTax As Decimal

        Dim dtePayDate As DateTime
        Dim dteQuarterDate As DateTime

        Dim strLeftCheckString As String = ""
        Dim imgSignature As Image
        Dim imgLogo As Image

        Dim rectAreaSignature As New RectangleF
        Dim rectAreaLogo As New RectangleF
        Dim rect1 As New RectangleF

        Dim Pen1 As Pen = Pens.Blue

        ' Clearing first means the caller's document, passed ByRef, holds only this check and none
        ' of the pages from an earlier run.
        C1PdfDocument1.Clear()

        ' The name is fixed per company, so every run writes to the same file, and the Finally
        ' block removes it again.
        Dim strPDFFileName As String = g_strDatabasePath & g_strMyCompanyID & "Test"
        strPDFFilePath = strPDFFileName & ".pdf"

        GetAdjustCheckInformation(intCheckFormatPR, intXAdjustment, intYAdjustment)

        intNamePosition = 0
        intDatePosition = 0

        imgSignature = Nothing

        ' Every later X position is intLeftMargin plus an offset. For example, an X adjustment of
        ' 4 puts the left margin at 29 points.
        intLeftMargin = 25 + intXAdjustment
        intTopMargin = 0 + intYAdjustment

        intMainIDPosition = 0
        intMainRoutingPosition = 0
        intMainAcctPosition = 0
        intTempPositionY = 0
        ' These are column offsets added to intLeftMargin. The stub detail rows below use +5 for
        ' the description and +420 (intVoucherLinePosition) for amounts.
        intXCodePosition = 5
        intXDescriptionPosition = 90
        intXAmountPosition = 135
        intXGrossPosition = 175
        intVoucherLineLoc = 250
        intVoucherNameLoc = 320
        intVoucherLinePosition = 420
        intTempPositionX = 495

        intPageCount = 0
        strFormatType = ""
        dblIncome = 0
        dblBonus = 0
        dblDeduction = 0
        dblTax = 0

        '[Start] Here we will handle the different kind of forms.

        Select Case intCheckFormatPR

            ' Each format sets three offsets: the top of the check-face block
            ' (intMainAcctPosition), the top of the first stub (intMainIDPosition) and the
            ' distance to the second stub (intMainRoutingPosition). It also sets the embedded
            ' background name and the signature position. Any other format number leaves every
            ' offset at 0 and strFormatType empty, so no background or signature is drawn.
            Case 3

                intMainIDPosition = 254
                intMainRoutingPosition = 261
                intMainAcctPosition = 20

                strFormatType = "ZEN02"

                intNamePosition = 350
                intDatePosition = 160

            Case 4

                intMainIDPosition = 2
                intMainRoutingPosition = 492
                intMainAcctPosition = 265

                strFormatType = "DEL01"

                intNamePosition = 350
                intDatePosition = 405

            Case 5

                intMainIDPosition = 34
                intMainRoutingPosition = 251
                intMainAcctPosition = 550

                strFormatType = "HAN01"

                intNamePosition = 350
                intDatePosition = 690

        End Select

        '[End] Here we will handle the different kind of forms.

        rect1 = C1PdfDocument1.PageRectangle
        ' The rectangle keeps the page's width and height but moves its origin by the adjustments,
        ' so the background shifts together with the text.
        rect1.X = intXAdjustment
        rect1.Y = intYAdjustment

        ' Inflating an empty rectangle at the origin gives width 160 and height 40. X and Y are
        ' then overwritten, so for format 3 with no adjustment the signature box is 160×40 at
        ' (350, 160).
        rectAreaSignature.Inflate(80, 20)
        rectAreaSignature.X = intNamePosition + intXAdjustment
        rectAreaSignature.Y = intDatePosition + intYAdjustment

        ' Len returns a number that VB treats as True when it is non-zero, so this block runs only
        ' for formats 3, 4 and 5.
        If Len(strFormatType) Then

            ' The manifest resource is looked up by the format string itself, such as "DEL01". The
            ' stream is decoded into an image, drawn over the whole shifted page, and both are
            ' disposed right after drawing.
            Dim s As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strFormatType)

            imgLogo = Image.FromStream(s)
            C1PdfDocument1.DrawImage(imgLogo, rect1)
            imgLogo.Dispose()
            s.Dispose()

            'Print Signature if the option was enabled
            GetImageFromDB(imgSignature, lngIdSignature)

            ' The signature image is fetched in every case, but it is drawn only when
            ' m_PrintSignature is set. The signature line below is drawn either way.
            If m_PrintSignature Then
                C1PdfDocument1.DrawImage(imgSignature, rectAreaSignature)
            End If

            ' The line runs from 10 points left of the box to 200 points right of its X, at 45
            ' points down. That is 5 points under the bottom of the 40-high signature box.
            C1PdfDocument1.DrawLine(Pen1, rectAreaSignature.X - 10, rectAreaSignature.Y + 45, rectAreaSignature.X + 200, rectAreaSignature.Y + 45)

        End If

        ' Any exception raised in this block, such as a missing resource, a query with no rows or
        ' a failing late-bound member, is shown in a message box rather than passed to the caller.
        Try
            Using MyCheckPrinting As New MyDatabaseContext(g_strConnectionString)

            ' The query is deferred, so it runs only when First is called on the projection below.
            Dim SearchBusinessInfo = From col In MyCheckPrinting.Main_BusinessInfo
                                     Where col.BusinessID = g_strMyCompanyID

            ' First throws when no business row matches g_strMyCompanyID, and that sends control
            ' to the Catch. Line3 joins City, State and Zip as "City, ST Zip".
            Dim aBusinessName = (From aInfo In SearchBusinessInfo
                                 Select New With {
                                     .BusinessName = aInfo.BusinessName,
                                     .Line1 = aInfo.Main_AddressInfo.Address1,
                                     .Line2 = aInfo.Main_AddressInfo.Address2,
                                     .Line3 = aInfo.Main_AddressInfo.City & ", " & aInfo.Main_AddressInfo.State & " " & aInfo.Main_AddressInfo.Zip
                                                }).First

            Dim NewCheck As Object = Nothing
            Dim NewPayCheckDeposite As Object = Nothing

            If Not aBusinessName Is Nothing Then

                ' The Using block disposes all five fonts and the StringFormat once the page is
                ' saved and shown. Note that text8 is 9 points.
                Using text As Font = New Font(strFont, 11), text8 As Font = New Font(strFont, 9), _
                      textBold As Font = New Font(strFont, 11, FontStyle.Bold), _
                      textItalic As Font = New Font(strFont, 11, FontStyle.Italic), _
                      textForAccount As Font = New Font("Courier New", 12), _
                      sf As StringFormat = New StringFormat

                Dim decTempYPosition As Decimal = 0

                Dim rectArea As RectangleF = C1PdfDocument1.PageRectangle
                Dim blnNewPage As Boolean

                blnNewPage = False

                intPageCount = 0
                dblIncome = 0
                dblBonus = 0
                dblDeduction = 0
                dblTax = 0

                ' First throws when no check register row has this Id, which again ends in the
                ' message box.
                NewCheck = (From ckReg In MyCheckPrinting.Main_CheckRegister
                            Where ckReg.Id.Equals(strCheckID)
                            Select ckReg).First

                If Not NewCheck Is Nothing Then

                    With NewCheck

                        ' NewCheck is declared As Object, so this member access and every NewCheck
                        ' and NewPayCheckDeposite access below is resolved at run time. A member
                        ' the row type lacks fails only when its line executes.
                        dtePayDate = .PayDate
                        ' The month-first string is parsed in the invariant culture, so it is
                        ' January 1 whatever the machine's culture.
                        dteQuarterDate = Date.Parse("1/1/" & dtePayDate.Year, System.Globalization.CultureInfo.InvariantCulture)

                    End With


                    ' [Start]Validating if any info of Extra Info for Voucher
                    If strVendorID.Length > 0 Then

                        ' The payee address is looked up only when a vendor ID is given. With an
                        ' empty ID, NewPayCheckDeposite stays Nothing and the address lines
                        ' further down are skipped.
                        NewPayCheckDeposite = (From PD In MyCheckPrinting.PR_TaxDepositPayeeInformation
                                               Where PD.Id.Equals(strVendorID)).First

                    End If

                    ' [End]Validating if any info of Extra Info for Voucher

                    If blnNewPage = True Then

                        ' Create a new page and print the logo 
                        C1PdfDocument1.NewPage()

                        ' This repeats the first page's background, signature and signature line,
                        ' so a continuation page carries the same artwork.
                        If Len(strFormatType) Then

                            Dim s As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strFormatType)
                            imgLogo = Image.FromStream(s)
                            C1PdfDocument1.DrawImage(imgLogo, rect1)
                            imgLogo.Dispose()
                            s.Dispose()

                            'Print Signature if the option was enabled
                            If m_PrintSignature Then
                                C1PdfDocument1.DrawImage(imgSignature, rectAreaSignature)
                            End If

                            C1PdfDocument1.DrawLine(Pen1, rectAreaSignature.X - 10, rectAreaSignature.Y + 45, rectAreaSignature.X + 200, rectAreaSignature.Y + 45)
                        End If

                    End If

                    ' The 1000×25 box with vertical centring and near alignment means each Y value
                    ' below is the top of a 25-point band, and text starts at its X.
                    rectArea = New RectangleF(0, 0, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    ' The check-face block sits at intMainAcctPosition below the top margin. For
                    ' format 4 with no adjustment, these rows fall at Y 265, 275, 285 and so on,
                    ' 10 points apart.
                    rectArea.Y = intTopMargin + intMainAcctPosition
                    rectArea.X = intLeftMargin + 295
                    ' Appending "" turns a Nothing field into an empty string before it is drawn.
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.PayDate & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.X = intLeftMargin + 30
                    rectArea.Y = intTopMargin + intMainAcctPosition + 10
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.BusinessName & "", textBold, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 295
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.AccountInfo & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainAcctPosition + 20
                    rectArea.X = intLeftMargin + 30
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.Line1 & "", text, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 295
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.ChkAmount & "", text8, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 460
                    C1PdfDocument1.DrawString(NewCheck.PayeeName.ToString, textBold, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainAcctPosition + 30
                    rectArea.X = intLeftMargin + 30
                    C1PdfDocument1.DrawString(CStr(NewCheck.TaxDepositInfo.Line2), text, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 295
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxPeriod & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainAcctPosition + 40
                    rectArea.X = intLeftMargin + 30
                    C1PdfDocument1.DrawString(CStr(NewCheck.TaxDepositInfo.Line3), text, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 295
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxForm & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainAcctPosition + 50
                    rectArea.X = intLeftMargin + 30
                    C1PdfDocument1.DrawString(CStr(NewCheck.TaxDepositInfo.PayeeName), text, Brushes.Black, rectArea, sf)

                    ' A corrected check prints only a marker in the amount column and an "X" on
                    ' the words line. A normal check prints the formatted amount and the text from
                    ' ConvertNumberToStringInfo.
                    If NewCheck.IsCorrected Then
                        rectArea.Y = intTopMargin + intMainAcctPosition + 80
                        rectArea.X = intLeftMargin + 285
                        C1PdfDocument1.DrawString(CDate(NewCheck.ChkDate).ToShortDateString, text, Brushes.Black, rectArea, sf)
                        rectArea.X = intLeftMargin + 390
                        ' The flag only switches between an upper-case and a lower-case marker.
                        If blnPrintDollarSign Then
                            C1PdfDocument1.DrawString("X", text, Brushes.Black, rectArea, sf)
                        Else
                            C1PdfDocument1.DrawString("x", text, Brushes.Black, rectArea, sf)
                        End If

                        rectArea.Y = intTopMargin + intMainAcctPosition + 100
                        rectArea.X = intLeftMargin + 55
                        C1PdfDocument1.DrawString("X", text, Brushes.Black, rectArea, sf)

                    Else

                        rectArea.Y = intTopMargin + intMainAcctPosition + 80
                        rectArea.X = intLeftMargin + 285
                        C1PdfDocument1.DrawString(CDate(NewCheck.ChkDate).ToShortDateString, text, Brushes.Black, rectArea, sf)

                        ' Columna Data
                        rectArea.X = intLeftMargin + 390
                        If blnPrintDollarSign Then
                            ' FormatNumber with 2 decimals uses the current culture. For example,
                            ' 1234.5 gives "X 1,234.50" under en-US, while the lower-case branch
                            ' omits the space and gives "x1,234.50".
                            strLeftCheckString = "X " & FormatNumber(NewCheck.ChkAmount, 2).ToString
                            C1PdfDocument1.DrawString(strLeftCheckString, text, Brushes.Black, rectArea, sf)
                        Else
                            strLeftCheckString = "x" & FormatNumber(NewCheck.ChkAmount, 2).ToString
                            C1PdfDocument1.DrawString(strLeftCheckString, text, Brushes.Black, rectArea, sf)
                        End If

                        rectArea.Y = intTopMargin + intMainAcctPosition + 100
                        rectArea.X = intLeftMargin + 55
                        strLeftCheckString = ConvertNumberToStringInfo(NewCheck.ChkDescription)
                        C1PdfDocument1.DrawString(strLeftCheckString, text, Brushes.Black, rectArea, sf)

                    End If

                    rectArea.X = intLeftMargin + 60
                    rectArea.Y = intTopMargin + intMainAcctPosition + 130
                    ' The payee name drawn here is the caller's strVendorName. The optional
                    ' address from the payee row sits 10, 20 and 30 points under it.
                    C1PdfDocument1.DrawString(strVendorName, text, Brushes.Black, rectArea, sf)

                    If Not NewPayCheckDeposite Is Nothing Then
                        rectArea.Y = intTopMargin + intMainAcctPosition + 140
                        C1PdfDocument1.DrawString(NewPayCheckDeposite.Address1 & "", text8, Brushes.Black, rectArea, sf)

                        rectArea.Y = intTopMargin + intMainAcctPosition + 150
                        C1PdfDocument1.DrawString(NewPayCheckDeposite.Address2 & "", text8, Brushes.Black, rectArea, sf)

                        rectArea.Y = intTopMargin + intMainAcctPosition + 160
                        C1PdfDocument1.DrawString(NewPayCheckDeposite.ChkCityStateZipCode & "", text8, Brushes.Black, rectArea, sf)

                    End If

                    rectArea.X = intLeftMargin + 20
                    rectArea.Y = intTopMargin + intMainAcctPosition + 180
                    C1PdfDocument1.DrawString("CODE" & ": " & NewCheck.CodeAccount & "", text8, Brushes.Black, rectArea, sf)

                    ' Not binds looser than =, so this reads as "routing not empty And account not
                    ' empty". The MICR line is drawn only when both are present.
                    If Not strRoutingNumber.Length = 0 And Not strAccountNumber.Length = 0 Then

                        rectArea.Y = intTopMargin + intMainAcctPosition + 201
                        rectArea.X = intLeftMargin + 99

                        ' The account segment is added only when AccountInfo is numeric. Val then
                        ' Format pads it to seven digits, so "4521" becomes "1230004521123" with
                        ' the fixed "123" wrapper on both sides.
                        If IsNumeric(NewCheck.AccountInfo) Then
                            C1PdfDocument1.DrawString("123" & Format(Val(NewCheck.AccountInfo), "0000000") & "123", textForAccount, Brushes.Black, rectArea, sf)
                        End If 'Account ID

                        rectArea.X = intLeftMargin + 179
                        ' Courier New is fixed-width, so the routing and account numbers start at
                        ' the same fixed columns (+179 and +286) whatever their content.
                        C1PdfDocument1.DrawString(strRoutingNumber, textForAccount, Brushes.Black, rectArea, sf)

                        rectArea.X = intLeftMargin + 286
                        C1PdfDocument1.DrawString(strAccountNumber, textForAccount, Brushes.Black, rectArea, sf)

                    End If

                    ' Each stub item is drawn twice: once at intMainIDPosition and again
                    ' intMainRoutingPosition points lower. For format 4 that puts the two copies
                    ' at Y 2 and Y 494.
                    rectArea.Y = intTopMargin + intMainIDPosition
                    rectArea.X = intLeftMargin + 425
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.NextInfo & "", text8, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.NextDetail & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainIDPosition + 10
                    rectArea.X = intLeftMargin
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.BusinessName & "", textBold, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 425
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxForm & "", text8, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition
                    rectArea.X = intLeftMargin
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.BusinessName & "", textBold, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 425
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxForm & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainIDPosition + 20
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxPeriod & "", text8, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition
                    C1PdfDocument1.DrawString(NewCheck.TaxDepositInfo.TaxPeriod & "", text8, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainIDPosition + 30
                    rectArea.X = intLeftMargin + 80
                    C1PdfDocument1.DrawString(strVendorName, text, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition
                    rectArea.X = intLeftMargin + 80
                    C1PdfDocument1.DrawString(strVendorName, text, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainIDPosition + 45
                    rectArea.X = intLeftMargin + 335
                    ' Both copies show the pay date. The first copy shows CheckAmount and the
                    ' second shows TaxWithheld in the same column.
                    C1PdfDocument1.DrawString(CDate(NewCheck.PayDate).ToShortDateString, text, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 475
                    C1PdfDocument1.DrawString(CStr(NewCheck.CheckAmount), text, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition

                    rectArea.X = intLeftMargin + 335
                    C1PdfDocument1.DrawString(CDate(NewCheck.PayDate).ToShortDateString, text, Brushes.Black, rectArea, sf)
                    rectArea.X = intLeftMargin + 475
                    C1PdfDocument1.DrawString(CStr(NewCheck.TaxWithheld), text, Brushes.Black, rectArea, sf)

                    rectArea.Y = intTopMargin + intMainIDPosition + 70
                    ' Detail rows are drawn only when GetTaxDepositInformation returns True. They
                    ' start 70 points into each stub.
                    Dim CheckDeposite As List(Of CheckTaxDepositInformationStruct) = New List(Of CheckTaxDepositInformationStruct)
                    If GetTaxDepositInformation(CheckDeposite, strCheckID) Then
                        Dim rsRead As ICollection = CheckDeposite
                        For Each itmInfo As CheckTaxDepositInformationStruct In CheckDeposite
                            rectArea.X = intLeftMargin + intXCodePosition
                            ' Descriptions of up to 16 characters are drawn whole. Longer ones are
                            ' cut to their first 16 characters, so a 20-character text loses its
                            ' last 4.
                            If itmInfo._p1.Length < 17 Then
                                C1PdfDocument1.DrawString(itmInfo._p1, text8, Brushes.Black, rectArea, sf)
                            Else
                                C1PdfDocument1.DrawString(itmInfo._p1.Substring(0, 16), text8, Brushes.Black, rectArea, sf)
                            End If
                            ' Zero amounts leave the amount column blank. Other amounts use
                            ' "#0.00", so 5 prints as "5.00" and 0.5 as "0.50".
                            If Not itmInfo._p2 = 0 Then
                                rectArea.X = intLeftMargin + intVoucherLinePosition
                                C1PdfDocument1.DrawString(Format(itmInfo._p2, "#0.00"), text8, Brushes.Black, rectArea, sf)
                            End If
                            ' The first copy's Y is saved so the row can be repeated in the second
                            ' stub, and then restored. The next row then lands 15 points lower in
                            ' the first stub, for example 72, 87, 102 for format 4.
                            intTempPositionY = rectArea.Y
                            rectArea.Y += intMainRoutingPosition
                            rectArea.X = intLeftMargin + intXCodePosition
                            If itmInfo._p1.Length < 17 Then
                                C1PdfDocument1.DrawString(itmInfo._p1, text8, Brushes.Black, rectArea, sf)
                            Else
                                C1PdfDocument1.DrawString(itmInfo._p1.Substring(0, 16), text8, Brushes.Black, rectArea, sf)
                            End If
                            If Not itmInfo._p2 = 0 Then
                                rectArea.X = intLeftMargin + intVoucherLinePosition
                                C1PdfDocument1.DrawString(Format(itmInfo._p2, "#0.00"), text8, Brushes.Black, rectArea, sf)
                            End If
                            rectArea.Y = intTempPositionY
                            rectArea.Y += 15
                        Next
                    End If

                    ' The two "next" amounts are always printed at 220 points into the stub, the
                    ' second one in the lower copy. The "Quarter" labels appear only when the
                    ' matching NextLine flag is true.
                    rectArea.Y = intTopMargin + intMainIDPosition + 220
                    If NewCheck.NextLine1 Then
                        rectArea.X = intLeftMargin + 175
                        C1PdfDocument1.DrawString("Quarter 1", text8, Brushes.Black, rectArea, sf)
                    End If
                    rectArea.X = intLeftMargin + intVoucherLinePosition
                    C1PdfDocument1.DrawString(Format(NewCheck.NextAmount1, "#0.00"), text8, Brushes.Black, rectArea, sf)
                    rectArea.Y += intMainRoutingPosition

                    If NewCheck.NextLine2 Then
                        rectArea.X = intLeftMargin + 175
                        C1PdfDocument1.DrawString("Quarter 2", text8, Brushes.Black, rectArea, sf)
                    End If
                    rectArea.X = intLeftMargin + intVoucherLinePosition
                    C1PdfDocument1.DrawString(Format(NewCheck.NextAmount2, "#0.00"), text8, Brushes.Black, rectArea, sf)

                    blnNewPage = True
                End If

                ' The PDF is written, then handed to StartAndWaitProcess. The Finally block
                ' deletes the file after that call returns.
                C1PdfDocument1.Save(strPDFFilePath)
                StartAndWaitProcess(strPDFFilePath)

                End Using
            End If
            End Using
        Catch ex As Exception
            ' The exception text is appended to a fixed message, and the method returns normally
            ' without rethrowing.
            MsgBox("Error on generating micr check. Details: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs after success and after an error alike, so a saved PDF at this path does
            ' not stay on disk. When nothing was saved, the Exists check skips the delete.
            If System.IO.File.Exists(strPDFFilePath) Then My.Computer.FileSystem.DeleteFile(strPDFFilePath)
        End Try
    End Sub

#End Region
End Module
