' Renders one payment record as a check PDF and repeats it on as many pages as there are copies.
' PrintBlankPaymentCheck clears the caller's C1PdfDocument and loads a single Main_CheckRegister
' row. Each page gets that row's payee, owner names, address, quantity code, date and check number
' at fixed coordinates. The method then saves the PDF to a temporary file, passes it to
' StartAndWaitProcess and deletes the file once that call returns or an error is reported.
Imports C1.C1Pdf
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports C1.C1Report
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq

Partial Module Module_PrintChecks

    ''' <summary>
    ''' The document is cleared and refilled here, so the caller's C1PdfDocument ends up holding the
    ''' last rendered check.
    ''' </summary>
    Public Sub PrintBlankPaymentCheck(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, lnAccountID As Long, strDate As String, lnCheckNumber As Long, intCopy As Integer, strFont As String)
        Dim strImage As String
        ' The file name depends only on the global database path and company ID, so each call for
        ' the same company reuses and overwrites the same file.
        Dim strPDFFilePath As String = g_strDatabasePath & g_strMyCompanyID & "_Check.pdf"

        Dim img As Image
        Dim lnCurrentCheckNo As Long

        Dim pdfRect As RectangleF
        Dim sFormat As StringFormat
        Dim intLeft As Integer = 25
        Dim intTop As Integer = 18
        ' Vertical offset that repeats the upper block lower on the page. For example, owner names
        ' drawn at Y 28 are drawn again at Y 513.
        Dim intMoveDown1 As Integer = 485

        Dim blnPageIsNew As Boolean
        Dim intRowCounter As Integer = 0

        C1PdfDocument1.Clear()

        strImage = ""
        ' The first page uses the given check number, and each later copy adds one. With 1001 and
        ' three copies, the pages show 1001, 1002 and 1003.
        lnCurrentCheckNo = lnCheckNumber
        ' strImage is set to an empty string just above, so no background image is drawn here or
        ' in the loop.
        If Len(strImage) <> 0 Then
            Dim wrapStream As IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strImage)
            img = Image.FromStream(wrapStream)
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        End If

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim fontPayToLabel As Font = New Font(strFont, 11)
            Dim fontBodyText As Font = New Font(strFont, 9)
            Dim fontOwnerNames As Font = New Font(strFont, 11, FontStyle.Bold)
            Dim fontCheckAmount As Font = New Font(strFont, 11, FontStyle.Italic)
            Dim decPayAmount As Decimal = 0.0
            Dim strPayTo As String = String.Empty

            pdfRect = C1PdfDocument1.PageRectangle
            sFormat = New StringFormat()
            blnPageIsNew = False

            ' The row is matched on Id using lnAccountID. First throws when no row matches, and
            ' the Catch block turns that into a message box.
            Dim oResult = (From C In db.Main_CheckRegister
                                 Where C.Id.Equals(lnAccountID)
                                 Select C).First

            If Not (oResult Is Nothing) Then
                ' If intCopy is zero or negative, the loop body never runs and no check text is
                ' drawn.
                For intCopy1 As Integer = 1 To intCopy
                    ' The flag is only set at the end of an iteration, so the first copy draws on
                    ' the current page and only later copies add a page.
                    If blnPageIsNew = True Then
                        C1PdfDocument1.NewPage()
                        lnCurrentCheckNo += 1

                        If Len(strImage) <> 0 Then
                            Dim wrapStream As IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strImage)
                            img = Image.FromStream(wrapStream)
                            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                        End If
                    End If

                    pdfRect = New System.Drawing.RectangleF(intLeft, intTop, 1000, 25)

                    sFormat.LineAlignment = StringAlignment.Center
                    sFormat.Alignment = StringAlignment.Near

                    pdfRect.X = intLeft + 425
                    C1PdfDocument1.DrawString(oResult.PayTo & "", fontBodyText, Brushes.Black, pdfRect, sFormat)


                    pdfRect.Y = intTop + intMoveDown1
                    C1PdfDocument1.DrawString(oResult.PayTo & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    ' Y is reset from the lower copy back to the top block. Without this reset the
                    ' next fields would be drawn below the lower block.
                    pdfRect.Y = intTop + 10

                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontOwnerNames, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 425
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontBodyText, Brushes.Black, pdfRect, sFormat)


                    pdfRect.Y = pdfRect.Y + intMoveDown1

                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontOwnerNames, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 425
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    ' X still holds intLeft + 425 from the previous draw, so the address is drawn
                    ' in the right-hand column at X 450.
                    pdfRect.Y = intTop + 20

                    C1PdfDocument1.DrawString(oResult.Address & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = pdfRect.Y + intMoveDown1

                    C1PdfDocument1.DrawString(oResult.Address & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    '(Date)
                    pdfRect.Y = intTop + 45
                    pdfRect.X = intLeft + 335
                    ' CDate throws on a date string it cannot parse, and the exception ends the
                    ' whole print through the Catch block. An empty string just skips the date.
                    If strDate.Length <> 0 Then C1PdfDocument1.DrawString(CDate(strDate).ToShortDateString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 475
                    C1PdfDocument1.DrawString(lnCurrentCheckNo.ToString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = pdfRect.Y + intMoveDown1

                    pdfRect.X = intLeft + 335
                    If strDate.Length <> 0 Then C1PdfDocument1.DrawString(CDate(strDate).ToShortDateString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 475
                    C1PdfDocument1.DrawString(lnCurrentCheckNo.ToString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)

                    ' This middle band at Y 283 to 363 uses two columns, one at X 25 and one at X
                    ' 320. It is placed once and is not repeated with the 485 offset.
                    pdfRect.Y = intTop + 265
                    pdfRect.X = intLeft + 295
                    C1PdfDocument1.DrawString(oResult.PayTo & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = intTop + 275
                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontOwnerNames, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 295
                    C1PdfDocument1.DrawString(oResult.PayTo & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = intTop + 285
                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.OwnerNames & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 295
                    C1PdfDocument1.DrawString(oResult.PayTo & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 475
                    C1PdfDocument1.DrawString(lnCurrentCheckNo.ToString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = intTop + 295
                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.Address & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 295
                    C1PdfDocument1.DrawString(oResult.Address & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = intTop + 305
                    pdfRect.X = intLeft
                    C1PdfDocument1.DrawString(oResult.QuantityCode & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.X = intLeft + 295
                    C1PdfDocument1.DrawString(oResult.QuantityCode & "", fontBodyText, Brushes.Black, pdfRect, sFormat)

                    pdfRect.Y = intTop + 345
                    pdfRect.X = intLeft + 335
                    If strDate.Length <> 0 Then C1PdfDocument1.DrawString(CDate(strDate).ToShortDateString(), fontPayToLabel, Brushes.Black, pdfRect, sFormat)


                    ' Marks that the next copy must start a new page and take the next check
                    ' number.
                    blnPageIsNew = True

                Next
            End If

            ' The PDF is saved only after all copies are rendered, so a failure partway through
            ' produces no file.
            C1PdfDocument1.Save(strPDFFilePath)
            StartAndWaitProcess(strPDFFilePath)
        Catch ex As Exception
            MsgBox("Error while processing print.  Error Message: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs on both success and error, after StartAndWaitProcess has returned.
            ' Anything that needs the file has to finish with it inside that call.
            If File.Exists(strPDFFilePath) Then My.Computer.FileSystem.DeleteFile(strPDFFilePath)
        End Try
    End Sub
End Module
