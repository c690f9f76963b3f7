' Builds a PDF of tax-deposit checks, one page per visible row of the given grid, and opens it for
' the user. The check format picks a background image and a set of vertical positions, and stored
' offsets shift every drawn element. For each visible row the check register record and optional
' payee record are loaded through the data context. The check face, the MICR line and two stub
' copies are then drawn over the background. The file is saved once after the loop, handed to
' StartAndWaitProcess, and deleted in the Finally block.
Option Explicit On

Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient
Imports System.IO
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid

Partial Module Module_PrintChecks

    Friend Sub PrintTaxDepositMicrCheck(ByRef C1PdfDocument1 As C1PdfDocument, _
                                intCheckFormatPR As Integer, _
                                C1FlexGrid1 As C1FlexGrid, _
                                ByVal strRoutingNumber As String, _
                                ByVal strAccountNumber As String, _
                                ByVal lngIdSignature As Long, _
                                ByVal blnPrintDollarSign As Boolean, _
                                Optional ByVal strFont As String = "Arial")
        ' The document arrives ByRef and may still hold earlier pages, so it is cleared first;
        ' otherwise old checks would end up in the saved file.
        C1PdfDocument1.Clear()

        ' The output sits in the company folder under a fixed name, so each run overwrites the
        ' previous file, and the Finally block removes it at the end.
        Dim strPDFPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strPDFFileName As String = strPDFPath & "xPDF_CheckPR.pdf"
        ' Blue pen used only for the signature line under the signature image.
        Dim CheckFile As System.Drawing.Pen = System.Drawing.Pens.Blue
        Dim strImageName As String = String.Empty
        Dim myImage As Drawing.Image = Nothing

        Dim myCheckImage As Drawing.Image

        Dim intAdjust_Horizontal As Integer
        Dim intAdjust_Vertical As Integer

        ' The two offsets passed here are added to nearly every position below, including the
        ' background and signature rectangles.
        GetAdjustCheckInformation(intCheckFormatPR, intAdjust_Horizontal, intAdjust_Vertical)

        ' Base left margin is 25 plus the horizontal offset, e.g. an offset of 10 gives Page_Left
        ' = 35, and every X below is measured from it.
        Dim Page_Left As Integer = 25 + intAdjust_Horizontal
        Dim Page_Top As Integer = 0 + intAdjust_Vertical

        Dim intDollar_Sign_Top As Integer = 0
        Dim intDollar_Sign_Left As Integer = 0
        Dim intDate_Left As Integer = 0
        Dim intDate_Top As Integer = 0
        Dim intMICR_Top As Integer = 0
        Dim intTemporalAmount As Integer = 0
        Dim Dist_1 As Integer = 5
        Dim Dist_2 As Integer = 90
        Dim Dist_3 As Integer = 135
        Dim Dist_4 As Integer = 175
        Dim Dist_5 As Integer = 250
        Dim Dist_6 As Integer = 320
        Dim Dist_7 As Integer = 420
        Dim Dist_8 As Integer = 495
        Dim strAmount As String = String.Empty

        GetAdjustCheckInformation(intCheckFormatPR, intAdjust_Horizontal, intAdjust_Vertical)

        ' Formats 3, 4 and 5 each set the MICR, stub and signature positions and the embedded
        ' background image. Any other value leaves every position at 0 and the image name empty,
        ' so no background or signature is drawn.
        Select Case intCheckFormatPR

            Case 3
                intDollar_Sign_Top = 254
                intDate_Top = 261
                intMICR_Top = 20
                strImageName = "WindowsApplication_PR.pr_check_tax_deposit.jpg"
                intDollar_Sign_Left = 350
                intDate_Left = 160
            Case 4
                intDollar_Sign_Top = 2
                intDate_Top = 492
                intMICR_Top = 265
                strImageName = "WindowsApplication_PR.PR_DeluxeNetSuiteWallet_TaxDepositCheck.jpg"
                intDollar_Sign_Left = 350
                intDate_Left = 405
            Case 5
                intDollar_Sign_Top = 34
                intDate_Top = 251
                intMICR_Top = 550
                strImageName = "WindowsApplication_PR.PR_TopCheckTaxDeposit.jpg"
                intDollar_Sign_Left = 350
                intDate_Left = 690
        End Select


        ' Page-sized rectangle moved by the offsets; the background image is stretched into it.
        Dim CheckSignature As RectangleF = C1PdfDocument1.PageRectangle
        CheckSignature.X = intAdjust_Horizontal
        CheckSignature.Y = intAdjust_Vertical
        Dim SignatureRectangle As RectangleF
        ' Inflating the empty default rectangle by (80, 20) gives it a 160 by 40 size before its X
        ' and Y are set. For format 3 with zero offsets it lands at X = 350, Y = 160.
        SignatureRectangle.Inflate(80, 20)
        SignatureRectangle.X = intDollar_Sign_Left + intAdjust_Horizontal
        SignatureRectangle.Y = intDate_Left + intAdjust_Vertical

        ' This block runs before the Try. A missing resource or image failure here reaches the
        ' caller directly, and the Finally block does not run.
        If Len(strImageName) <> 0 Then

            ' The name must match an embedded resource of this assembly exactly, including the
            ' namespace prefix.
            Dim imageStream As System.IO.Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strImageName)
            myCheckImage = Drawing.Bitmap.FromStream(imageStream)
            C1PdfDocument1.DrawImage(myCheckImage, CheckSignature)

            ' The signature image is loaded once by id and reused on every later page.
            Call GetImageFromDB(myImage, lngIdSignature)

            ' m_PrintSignature is module-level state; when it is off, only the line is drawn.
            If m_PrintSignature Then
                C1PdfDocument1.DrawImage(myImage, SignatureRectangle)
            End If

            ' Line from X-10 to X+200 at Y+45. With the format 3 rectangle at (350, 160), it runs
            ' from 340 to 550 at Y = 205.
            C1PdfDocument1.DrawLine(CheckFile, SignatureRectangle.X - 10, SignatureRectangle.Y + 45, SignatureRectangle.X + 200, SignatureRectangle.Y + 45)
        End If

        Try
            Using myDatabaseContext As New MyDatabaseContext(g_strConnectionString)

            ' First raises an exception when no business row matches the company id; that ends the
            ' run through the Catch below, before any check is drawn.
            Dim ListBusinessInfo = (From BusinessInfo In myDatabaseContext.Main_BusinessInfo
                                Where BusinessInfo.BusinessID = g_strMyCompanyID
                                Select BusinessInfo.BusinessName, Line1 = BusinessInfo.Main_AddressInfo.Address1, Line2 = BusinessInfo.Main_AddressInfo.Address2, Line3 = String.Concat(BusinessInfo.Main_AddressInfo.City, ", ", BusinessInfo.Main_AddressInfo.State, " ", BusinessInfo.Main_AddressInfo.Zip)).First

            ' Declared as Object, so every member access on these records below is resolved at run
            ' time.
            Dim CheckRegister As Object = Nothing
            Dim TaxDepositPayeeInformation As Object = Nothing

            If ListBusinessInfo IsNot Nothing Then

                ' The MICR line is drawn only in summaryFont_14, which is looked up by name.
                Using currencySize8 As New System.Drawing.Font(strFont, 11),
                      BodySmall As New System.Drawing.Font(strFont, 9),
                      sumFormatFontBold As New System.Drawing.Font(strFont, 11, Drawing.FontStyle.Bold),
                      summaryFontItalic As New System.Drawing.Font(strFont, 11, System.Drawing.FontStyle.Italic),
                      summaryFont_14 As New System.Drawing.Font("SWIFT_ABA_N2", 12)
                Dim NETCHK As Decimal = 0
                Dim strCheckRegisterId As String = String.Empty
                Dim chkRectangle As RectangleF = C1PdfDocument1.PageRectangle
                Dim mySringType As StringFormat = New StringFormat
                Dim blnTernasfer As Boolean = False

                ' Row 0 is the grid header. Hidden rows are skipped, so only the rows currently
                ' shown are printed.
                For r = 1 To C1FlexGrid1.Rows.Count - 1
                    If C1FlexGrid1.Rows(r).Visible = True Then

                        ' Column 1 holds the check register id. It is used both for the register
                        ' lookup and later for the tax deposit lines.
                        strCheckRegisterId = C1FlexGrid1(r, 1).ToString

                        ' First throws when no register row has this id. The Catch then stops the
                        ' whole batch, so nothing is saved.
                        CheckRegister = (From Check In myDatabaseContext.Main_CheckRegister
                                        Where Check.Id.Equals(strCheckRegisterId)
                                        Select Check).First

                        If CheckRegister IsNot Nothing Then

                            ' Reset per row so a payee found for an earlier row is never printed
                            ' on this one.
                            TaxDepositPayeeInformation = Nothing
                            ' Column 10 is optional; when it is empty, the three payee address
                            ' lines further down are not drawn.
                            If IsNothing(C1FlexGrid1(r, 10)) = False Then

                                Dim strPayeeId As String = C1FlexGrid1(r, 10).ToString

                                TaxDepositPayeeInformation = (From TaxDepositPayee In myDatabaseContext.PR_TaxDepositPayeeInformation
                                                  Where TaxDepositPayee.Id.Equals(strPayeeId)).First

                            End If

                            ' False only for the first printed check, which uses the page and
                            ' background drawn before the loop. Each later check starts a new page
                            ' and redraws the background, signature and line, keeping one check
                            ' per page.
                            If blnTernasfer = True Then
                                C1PdfDocument1.NewPage()

                                If Len(strImageName) <> 0 Then
                                    Dim imageStream As System.IO.Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strImageName)
                                    myCheckImage = Drawing.Bitmap.FromStream(imageStream)
                                    C1PdfDocument1.DrawImage(myCheckImage, CheckSignature)

                                    If m_PrintSignature Then
                                        C1PdfDocument1.DrawImage(myImage, SignatureRectangle)
                                    End If

                                    C1PdfDocument1.DrawLine(CheckFile, SignatureRectangle.X - 10, SignatureRectangle.Y + 45, SignatureRectangle.X + 200, SignatureRectangle.Y + 45)
                                End If
                            End If

                            ' Each text field is drawn in a 1000 by 25 box, vertically centred, so
                            ' text sits about 12.5 units below the Y set for it.
                            chkRectangle = New RectangleF(0, 0, 1000, 25)
                            mySringType.LineAlignment = StringAlignment.Center
                            mySringType.Alignment = StringAlignment.Near
                            chkRectangle.Y = Page_Top + intMICR_Top
                            chkRectangle.X = Page_Left + 295

                            ' Appending an empty string turns a Nothing value into an empty string
                            ' before drawing.
                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.CheckNumber & "", BodySmall, Brushes.Black, chkRectangle, mySringType)
                            chkRectangle.X = Page_Left + 30
                            chkRectangle.Y = Page_Top + intMICR_Top + 10
                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.payeeNumber & "", sumFormatFontBold, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 295

                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.AccountNumber & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intMICR_Top + 20
                            chkRectangle.X = Page_Left + 30

                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.payeeAddressLine_1 & "", currencySize8, Brushes.Black, chkRectangle, mySringType)
                            chkRectangle.X = Page_Left + 295
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address1 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 460
                            C1PdfDocument1.DrawString(CheckRegister.Amount.ToString, sumFormatFontBold, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intMICR_Top + 30
                            chkRectangle.X = Page_Left + 30
                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.payeeAddressLine_2, currencySize8, Brushes.Black, chkRectangle, mySringType)
                            chkRectangle.X = Page_Left + 295
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address2 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            '----------------------------------------------------------------------------------------------------
                            'TaxType
                            '----------------------------------------------------------------------------------------------------
                            chkRectangle.Y = Page_Top + intMICR_Top + 40
                            chkRectangle.X = Page_Left + 30
                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.taxType, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 295

                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.stateID & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            '----------------------------------------------------------------------------------------------------
                            'Jurisdiction
                            '----------------------------------------------------------------------------------------------------
                            chkRectangle.Y = Page_Top + intMICR_Top + 50
                            chkRectangle.X = Page_Left + 30
                            C1PdfDocument1.DrawString(CheckRegister.Main_CheckInformation.jurisdiction, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            ' Both branches draw the check date at the same spot. A voided check
                            ' gets only the bare "$" or "**" marker and fixed text on the amount
                            ' line, not the figure and its words.
                            If CheckRegister.Voided Then
                                chkRectangle.Y = Page_Top + intMICR_Top + 80
                                chkRectangle.X = Page_Left + 285
                                C1PdfDocument1.DrawString(CDate(CheckRegister.Check_Date).ToShortDateString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                                chkRectangle.X = Page_Left + 390

                                If blnPrintDollarSign = True Then
                                    C1PdfDocument1.DrawString("$", currencySize8, Brushes.Black, chkRectangle, mySringType)
                                Else
                                    C1PdfDocument1.DrawString("**", currencySize8, Brushes.Black, chkRectangle, mySringType)
                                End If

                                chkRectangle.Y = Page_Top + intMICR_Top + 100
                                chkRectangle.X = Page_Left + 55
                                C1PdfDocument1.DrawString("STR-Message Here", currencySize8, Brushes.Black, chkRectangle, mySringType)
                            Else
                                chkRectangle.Y = Page_Top + intMICR_Top + 80
                                chkRectangle.X = Page_Left + 285
                                C1PdfDocument1.DrawString(CDate(CheckRegister.Check_Date).ToShortDateString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                                chkRectangle.X = Page_Left + 390

                                If blnPrintDollarSign = True Then
                                    ' Two decimals with the prefix chosen by the flag, e.g. 1234.5
                                    ' becomes "$1,234.50" or "**1,234.50" under a US locale.
                                    strAmount = "$" & FormatNumber(CheckRegister.Amount, 2).ToString
                                    C1PdfDocument1.DrawString(strAmount, currencySize8, Brushes.Black, chkRectangle, mySringType)
                                Else
                                    strAmount = "**" & FormatNumber(CheckRegister.Amount, 2).ToString
                                    C1PdfDocument1.DrawString(strAmount, currencySize8, Brushes.Black, chkRectangle, mySringType)
                                End If

                                chkRectangle.Y = Page_Top + intMICR_Top + 100
                                chkRectangle.X = Page_Left + 55
                                strAmount = ConvertNumberToStringInfo(CheckRegister.Amount)
                                C1PdfDocument1.DrawString(strAmount, currencySize8, Brushes.Black, chkRectangle, mySringType)
                            End If

                            chkRectangle.X = Page_Left + 60
                            chkRectangle.Y = Page_Top + intMICR_Top + 130
                            If IsNothing(C1FlexGrid1(r, 4)) = False Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(r, 4).ToString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            End If

                            If TaxDepositPayeeInformation IsNot Nothing Then
                                chkRectangle.Y = Page_Top + intMICR_Top + 140
                                C1PdfDocument1.DrawString(TaxDepositPayeeInformation.Address1 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                                chkRectangle.Y = Page_Top + intMICR_Top + 150
                                C1PdfDocument1.DrawString(TaxDepositPayeeInformation.Address2 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                                chkRectangle.Y = Page_Top + intMICR_Top + 160
                                C1PdfDocument1.DrawString(TaxDepositPayeeInformation.Address3 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            End If

                            '----------------------------------------------------------------------------------------------------
                            'Agency information
                            '----------------------------------------------------------------------------------------------------
                            chkRectangle.X = Page_Left + 20
                            chkRectangle.Y = Page_Top + intMICR_Top + 180
                            C1PdfDocument1.DrawString("Agency: " & CheckRegister.Object_Expenditures & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            ' The MICR line needs both numbers; with either empty, none of its
                            ' three parts is drawn. And evaluates both sides, so both strings must
                            ' be non-Nothing.
                            If strRoutingNumber.Length <> 0 And strAccountNumber.Length <> 0 Then
                                chkRectangle.Y = Page_Top + intMICR_Top + 201
                                chkRectangle.X = Page_Left + 99

                                ' A numeric check number is padded to eight digits and prefixed
                                ' with 0, e.g. "1234" becomes "000001234". A non-numeric number
                                ' skips only this part; routing and account are still drawn.
                                If IsNumeric(CheckRegister.checkNumber) = True Then
                                    C1PdfDocument1.DrawString("0" & Format(Val(CheckRegister.checkNumber), "00000000"), summaryFont_14, Brushes.Black, chkRectangle, mySringType)
                                End If
                                chkRectangle.X = Page_Left + 179
                                C1PdfDocument1.DrawString(strRoutingNumber, summaryFont_14, Brushes.Black, chkRectangle, mySringType)
                                chkRectangle.X = Page_Left + 286

                                C1PdfDocument1.DrawString(strAccountNumber, summaryFont_14, Brushes.Black, chkRectangle, mySringType)
                            End If

                            ' Stub section: most fields are drawn twice, the second copy moved
                            ' down by intDate_Top. For format 4 with zero offsets, the business
                            ' name goes at Y = 2 and again at Y = 494.
                            chkRectangle.Y = Page_Top + intDollar_Sign_Top
                            chkRectangle.X = Page_Left + 425
                            C1PdfDocument1.DrawString(CheckRegister.Main_BusinessInfo.BusinessName & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            C1PdfDocument1.DrawString(CheckRegister.Main_BusinessInfo.BusinessName & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 10
                            chkRectangle.X = Page_Left
                            C1PdfDocument1.DrawString(CheckRegister.Main_BusinessInfo.BusinessName & "", sumFormatFontBold, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 425
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address1 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            chkRectangle.X = Page_Left

                            C1PdfDocument1.DrawString(CheckRegister.Main_BusinessInfo.BusinessName & "", sumFormatFontBold, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 425
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address1 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 20
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address3 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            C1PdfDocument1.DrawString(CheckRegister.Main_AddressInfo.Address3 & "", BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 30
                            chkRectangle.X = Page_Left + 80
                            C1PdfDocument1.DrawString(Convert.ToString(C1FlexGrid1(r, 4)), currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            chkRectangle.X = Page_Left + 80
                            C1PdfDocument1.DrawString(Convert.ToString(C1FlexGrid1(r, 4)), currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 45
                            chkRectangle.X = Page_Left + 335
                            ' Column 2 must convert to a date and column 3 must be non-Nothing. A
                            ' failure here ends the run through the Catch.
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(r, 2)).ToShortDateString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 475
                            C1PdfDocument1.DrawString(C1FlexGrid1(r, 3).ToString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            chkRectangle.X = Page_Left + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(r, 2)).ToShortDateString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.X = Page_Left + 475
                            C1PdfDocument1.DrawString(C1FlexGrid1(r, 3).ToString, currencySize8, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 70

                            ' A fresh list per check, filled by GetTaxDepositInformation for this
                            ' register id. The lines are drawn only when that call returns True.
                            Dim listObject As New List(Of Module_PayrollStructures.CheckTaxDepositInformationStruct)

                            If GetTaxDepositInformation(listObject, strCheckRegisterId) = True Then
                                For Each row In listObject

                                    chkRectangle.X = Page_Left + Dist_1

                                    ' Labels of up to 16 characters are drawn whole; longer ones
                                    ' are cut to their first 16, e.g. a 20-character label loses
                                    ' its last 4.
                                    If row._p1.Length() < 17 Then
                                        C1PdfDocument1.DrawString(row._p1, BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    Else
                                        C1PdfDocument1.DrawString(row._p1.Substring(0, 16), BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    End If

                                    ' A zero amount leaves the amount column blank for that line,
                                    ' while the label is still printed.
                                    If row._p2 <> 0 Then
                                        chkRectangle.X = Page_Left + Dist_7
                                        C1PdfDocument1.DrawString(Format(row._p2, "#,##0.00"), BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    End If

                                    ' The current Y is saved before the second stub copy is drawn
                                    ' lower down. It is then restored and advanced 15 per line.
                                    ' For format 3 with zero offsets, lines fall at 324, 339, 354
                                    ' and their copies at 585, 600, 615.
                                    intTemporalAmount = chkRectangle.Y

                                    chkRectangle.Y = chkRectangle.Y + intDate_Top

                                    chkRectangle.X = Page_Left + Dist_1

                                    If row._p1.Length() < 17 Then
                                        C1PdfDocument1.DrawString(row._p1, BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    Else
                                        C1PdfDocument1.DrawString(row._p1.Substring(0, 16), BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    End If

                                    If row._p2 <> 0 Then
                                        chkRectangle.X = Page_Left + Dist_7
                                        C1PdfDocument1.DrawString(Format(row._p2, "#,##0.00"), BodySmall, Brushes.Black, chkRectangle, mySringType)
                                    End If

                                    chkRectangle.Y = intTemporalAmount
                                    chkRectangle.Y = chkRectangle.Y + 15

                                Next

                            End If

                            ' The totals row sits 220 below the stub top regardless of how many
                            ' lines were printed. Many lines can therefore reach or pass it.
                            chkRectangle.Y = Page_Top + intDollar_Sign_Top + 220
                            ' The VoCa flag marks the first stub copy and the CoCa flag marks the
                            ' second, each at X = Page_Left + 175; the total is printed on both.
                            If CheckRegister.VoCa Then
                                chkRectangle.X = Page_Left + 175
                                C1PdfDocument1.DrawString("VOID", BodySmall, Brushes.Black, chkRectangle, mySringType)
                            End If

                            chkRectangle.X = Page_Left + Dist_7
                            C1PdfDocument1.DrawString(Format(CheckRegister.Amount, "#,##0.00"), BodySmall, Brushes.Black, chkRectangle, mySringType)

                            chkRectangle.Y = chkRectangle.Y + intDate_Top
                            If CheckRegister.CoCa Then
                                chkRectangle.X = Page_Left + 175
                                C1PdfDocument1.DrawString("Cancelado", BodySmall, Brushes.Black, chkRectangle, mySringType)
                            End If

                            chkRectangle.X = Page_Left + Dist_7
                            C1PdfDocument1.DrawString(Format(CheckRegister.Amount, "#,##0.00"), BodySmall, Brushes.Black, chkRectangle, mySringType)

                            ' Set only after a check is fully drawn, so the next printed row
                            ' starts on a new page.
                            blnTernasfer = True

                        End If
                    End If

                Next

                ' Saved once after the loop, so all checks end up in a single multi-page file.
                C1PdfDocument1.Save(strPDFFileName)

                ' The Finally block deletes the file right after this call returns, so anything
                ' reading the file has to finish inside this call.
                StartAndWaitProcess(strPDFFileName)
                End Using

            End If
            End Using

            ' Returning from inside the Try still runs the Finally block, so the file is deleted
            ' on success too.
            Return

        Catch ex As Exception
            ' Any failure inside the Try, such as a missing record, a bad conversion or a save
            ' error, is only shown in a message box and not rethrown.
            MsgBox("Error Writing settings!" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return
        Finally

            ' Runs on success and on error alike, removing the saved PDF from the company folder.
            If File.Exists(strPDFFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strPDFFileName)
            End If
        End Try

    End Sub

End Module
