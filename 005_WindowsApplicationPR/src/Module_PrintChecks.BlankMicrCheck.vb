' Builds a PDF of blank checks for one account from the rows of a single query, drawing each row
' onto the C1PdfDocument over a background image and signature picked by the row's template
' number. For each row, the inner loop draws intCopy pages. The first copy uses the page already
' holding the background. Each later copy starts a new page, redraws the background and raises the
' printed check number by one. After all rows, the document is saved to a path built from the
' global database path and company ID and passed to StartAndWaitProcess. The Finally block closes
' the connection, disposes the fonts and deletes that file if it exists.
Imports System.IO

Imports System.Drawing.Printing
Imports System.Data.SqlServerCe
Imports C1.C1Pdf
Imports C1.Win.C1BarCode
Imports System.Text
Imports WELSANOR

Partial Module Module_PrintChecks

    ''' <summary>
    ''' The caller's document is cleared and refilled here. lnCheckNumber is printed on the first
    ''' copy, and intCopy sets how many pages each row gets. If intCopy is zero or less, the copy
    ''' loop does not run, so only the background and signature drawn before it appear.
    ''' </summary>
    Friend Sub NewPrintBlankMicrCheck(ByRef C1PdfDocument1 As C1PdfDocument, ByVal lnAccountID As Long, ByVal strDate As String, ByVal lnCheckNumber As Long, ByVal intCopy As Integer)
        Dim lnLeftMargin As Integer
        Dim lnTopMargin As Integer

        Dim lnAdjustLeft As Integer
        Dim lnLineSpacing As Integer
        Dim lnStubSpacing As Integer
        Dim lnAdjustTop As Integer
        Dim lnLine As Integer
        Dim lnCheckInfo As Integer
        Dim lnHidden As Integer

        Dim strSQL As String
        Dim strCopyPath As String
        Dim strAsSecurity As String
        Dim strAssemblyDir As String
        Dim strImageName As String
        Dim sRed As System.Drawing.Pen
        Dim imIcon As Image
        Dim ipCheckSignature As Image

        Dim strAddressLine1 As String
        Dim strAddressLine2 As String
        Dim lnAmount As Long
        Dim lnTemplateNumber As Int32
        Dim lnCheckNumbercopy As Long

        Dim lncnt As Integer
        Dim strDescription As String
        Dim ByteStream As Stream
        Dim arrRect As RectangleF
        Dim crpt As RectangleF
        Dim crect As RectangleF
        Dim ldt As DateTime
        Dim lnIINT As Int32

        ' Clearing first means the saved file holds only what this call draws.
        C1PdfDocument1.Clear()
        ' The same path built here is used for Save, for StartAndWaitProcess and for the deletion
        ' in Finally.
        strAsSecurity = g_strDatabasePath & g_strMyCompanyID & StringProtection.StringTable.GetString(193238)
        strCopyPath = strAsSecurity & StringProtection.StringTable.GetString(193244)
        ' This one pen draws every rule line on the check.
        sRed = System.Drawing.Pens.Blue
        ' The copy is what gets printed and incremented, so lnCheckNumber itself never changes.
        ' For example, 1001 with intCopy = 3 prints 1001, 1002 and 1003 for the first row.
        lnCheckNumbercopy = lnCheckNumber
        strImageName = System.String.Empty
        ipCheckSignature = Nothing
        strDescription = System.String.Empty
        strAddressLine2 = System.String.Empty
        strAddressLine1 = System.String.Empty
        lnAmount = 0
        lnTemplateNumber = 0
        ' This is a 25-point base left margin; template adjustments are added to it once per row.
        lnLeftMargin = 25
        lnTopMargin = 0
        lnLine = 0
        lnCheckInfo = 0
        lnHidden = 0
        strSQL = System.String.Empty
        ' The numeric account ID is placed between two table strings to form the query; being a
        ' Long, it contributes only digits and an optional sign.
        strSQL = StringProtection.StringTable.GetString(193288) & lnAccountID & StringProtection.StringTable.GetString(193432)
        Using x As New SqlCeConnection(g_strConnectionString)
            Using cmVitals As New SqlCeCommand(strSQL, x)
                'open db connection
                x.Open()
                ' The fonts are declared as Nothing outside the Try, so the Finally block can
                ' dispose only those that were actually created.
                Dim F As Font = Nothing, F1 As Font = Nothing, F3 As Font = Nothing, F4 As Font = Nothing
                Dim newfont As Font = Nothing
                Try
                    Dim securityManager As MainSecurityManager
                    Dim FS As String
                    ' A single family name gives three variants: 11-point regular, 9-point for
                    ' field text, and 11-point bold for the upper check number. The 12-point
                    ' newfont uses a separate family and is used only for the line drawn near the
                    ' bottom of the check.
                    FS = StringProtection.StringTable.GetString(193440)
                    F = New Font(FS, 11)
                    F1 = New Font(FS, 9)
                    F3 = New Font(FS, 11, FontStyle.Bold)
                    F4 = New Font(FS, 11, FontStyle.Italic)
                    newfont = New Font(StringProtection.StringTable.GetString(193454), 12)
                    crect = C1PdfDocument1.PageRectangle
                    Dim strFormat As New StringFormat
                    Dim lnAmounttotal As Double
                    ' The two address fields are decrypted with g_MSGText as the second argument.
                    securityManager = New MainSecurityManager
                    Using drVitals As SqlCeDataReader = cmVitals.ExecuteReader()
                        Do While drVitals.Read()
                            ' Each field is tested and read through separate table entries; the
                            ' appended empty string turns the column value into a String before it
                            ' is decrypted or stored.
                            If Not drVitals(StringProtection.StringTable.GetString(193466)) Is Nothing Then
                                strAddressLine2 = securityManager.StringDecrypt(drVitals(StringProtection.StringTable.GetString(193496)) & "", g_MSGText)
                            End If
                            If Not drVitals(StringProtection.StringTable.GetString(193526)) Is Nothing Then
                                strAddressLine1 = securityManager.StringDecrypt(drVitals(StringProtection.StringTable.GetString(193556)) & "", g_MSGText)
                            End If
                            If Not drVitals(StringProtection.StringTable.GetString(193586)) Is Nothing Then
                                strDescription = drVitals(StringProtection.StringTable.GetString(193620)) & ""
                            End If
                            If Not drVitals(StringProtection.StringTable.GetString(193654)) Is Nothing Then
                                ' Val reads only the leading numeric part and yields 0 for text
                                ' with none. The Double result is then converted to Long. The
                                ' value is later passed to GetImageFromDB.
                                lnAmount = Val(drVitals(StringProtection.StringTable.GetString(193686)) & "")
                            End If

                            ' CInt throws on a value it cannot convert; that exception reaches the
                            ' outer Catch, which ends all drawing.
                            lnTemplateNumber = CInt(drVitals(StringProtection.StringTable.GetString(193718)))
                            ' The two adjustment variables passed here are used just below as the
                            ' background offset and are added into the running margins.
                            GetAdjustCheckInformation(CStr(lnTemplateNumber), lnAdjustLeft, lnAdjustTop)
                            ' lnHidden is the top of the upper text block, lnLine is the top of
                            ' the lower stub block, and lnCheckInfo is the gap to that block's
                            ' repeated copy. Any number other than 3, 4 or 5 keeps the previous
                            ' row's values (zeros and an empty image name on the first row). In
                            ' that case, no background or signature is drawn.
                            Select Case lnTemplateNumber
                                Case 3
                                    lnLine = 254
                                    lnCheckInfo = 261
                                    lnHidden = 20
                                    strImageName = StringProtection.StringTable.GetString(193748)
                                Case 4
                                    lnLine = 2
                                    lnCheckInfo = 492
                                    lnHidden = 270
                                    strImageName = StringProtection.StringTable.GetString(193822)
                                Case 5
                                    lnLine = 34
                                    lnCheckInfo = 251
                                    lnHidden = 550
                                    strImageName = StringProtection.StringTable.GetString(193896)
                            End Select

                            ' These running margins are not reset inside the row loop, so each row
                            ' adds its adjustment on top of the previous total.
                            lnLeftMargin = lnLeftMargin + lnAdjustLeft
                            lnTopMargin = lnTopMargin + lnAdjustTop

                            ' The background spans the page rectangle, shifted by the raw
                            ' adjustment only, not by the 25-point base margin.
                            arrRect = C1PdfDocument1.PageRectangle
                            arrRect.X = lnAdjustLeft
                            arrRect.Y = lnAdjustTop

                            ' crpt starts as an empty rectangle at the origin. Inflate(80, 20)
                            ' makes it 160 by 40 at (-80, -20), and setting X and Y then moves it
                            ' to (350, 400) without changing its size.
                            crpt.Inflate(80.0F, 20.0F)
                            crpt.X = 350
                            crpt.Y = 400
                            ' An empty image name skips the background, the signature lookup and
                            ' the signature drawing for this row.
                            If Not Len(strImageName) = 0 Then
                                ByteStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strImageName)
                                imIcon = Image.FromStream(ByteStream)
                                C1PdfDocument1.DrawImage(imIcon, arrRect)
                                imIcon.Dispose()
                                ByteStream.Dispose()
                                ' The signature is fetched once per row, and that same image is
                                ' reused on every later copy's page.
                                GetImageFromDB(ipCheckSignature, lnAmount)
                                If m_PrintSignature = True Then
                                    C1PdfDocument1.DrawImage(ipCheckSignature, crpt)
                                End If
                            End If
                            ' The flag lets the first copy reuse the page just drawn; each later
                            ' copy needs a fresh page, a fresh background and the next check
                            ' number.
                            Dim booFirstPassComplete As Boolean = False
                            For lncnt = 1 To intCopy
                                If booFirstPassComplete Then
                                    C1PdfDocument1.NewPage()
                                    lnCheckNumbercopy = lnCheckNumbercopy + 1
                                    If Not Len(strImageName) = 0 Then
                                        ByteStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strImageName)
                                        imIcon = Image.FromStream(ByteStream)
                                        C1PdfDocument1.DrawImage(imIcon, arrRect)
                                        imIcon.Dispose()
                                        ByteStream.Dispose()
                                        If m_PrintSignature = True Then
                                            C1PdfDocument1.DrawImage(ipCheckSignature, crpt)
                                        End If
                                    End If
                                End If
                                ' Each text box is 1000 wide and 25 tall with centered line
                                ' alignment, so text sits vertically centred in a 25-point band
                                ' starting at Y, left-aligned at X.
                                crect = New RectangleF(0, 0, 1000, 25)
                                strFormat.LineAlignment = StringAlignment.Center
                                strFormat.Alignment = StringAlignment.Near
                                ' In the upper block, rows step down 10 points from lnHidden. The
                                ' left column sits at margin + 30 and the right at margin + 295.
                                ' For template 4, the bold check number lands at Y = top + 290.
                                crect.Y = lnTopMargin + lnHidden
                                crect.X = lnLeftMargin + 295
                                ' Each field is drawn only when its reader value is not Nothing.
                                If Not (drVitals(StringProtection.StringTable.GetString(193970)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(193992)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 30
                                crect.Y = lnTopMargin + lnHidden + 10
                                If Not (drVitals(StringProtection.StringTable.GetString(194014)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194036)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 295
                                If Not (drVitals(StringProtection.StringTable.GetString(194058)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194080)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = lnTopMargin + lnHidden + 20
                                crect.X = lnLeftMargin + 30
                                If Not (drVitals(StringProtection.StringTable.GetString(194102)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194124)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 295
                                If Not (drVitals(StringProtection.StringTable.GetString(194146)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194168)).ToString, F1, Brushes.Black, crect, strFormat)

                                ' The bold check number goes at the far right of the third row.
                                crect.X = lnLeftMargin + 460
                                C1PdfDocument1.DrawString(lnCheckNumbercopy.ToString, F3, Brushes.Black, crect, strFormat)

                                crect.Y = lnTopMargin + lnHidden + 30
                                crect.X = lnLeftMargin + 30
                                If Not (drVitals(StringProtection.StringTable.GetString(194190)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194212)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 295
                                If Not (drVitals(StringProtection.StringTable.GetString(194234)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194256)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = lnTopMargin + lnHidden + 40
                                crect.X = lnLeftMargin + 30
                                If Not (drVitals(StringProtection.StringTable.GetString(194278)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194300)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 295
                                If Not (drVitals(StringProtection.StringTable.GetString(194322)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194344)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = lnTopMargin + lnHidden + 50
                                crect.X = lnLeftMargin + 30
                                If Not (drVitals(StringProtection.StringTable.GetString(194366)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194388)).ToString, F1, Brushes.Black, crect, strFormat)
                                ' The string-to-DateTime conversion uses the current culture; text
                                ' it cannot parse throws into the outer Catch. An empty strDate
                                ' skips the date.
                                crect.Y = lnTopMargin + lnHidden + 80
                                crect.X = lnLeftMargin + 285
                                If strDate.Length <> 0 Then
                                    ldt = strDate
                                    C1PdfDocument1.DrawString(ldt.ToShortDateString, F, Brushes.Black, crect, strFormat)
                                End If

                                ' The date's underline starts at the date's X (margin + 285) and
                                ' runs 170 points.
                                crect.Y = lnTopMargin + lnHidden + 100
                                C1PdfDocument1.DrawLine(sRed, crect.X, crect.Y, crect.X + 170, crect.Y)

                                'print horizontal line in the CHECK
                                crect.Y = lnTopMargin + lnHidden + 120
                                crect.X = lnLeftMargin + 60
                                ' Two 450-point lines are drawn 30 points apart from margin + 60,
                                ' followed by a 165-point line further right at margin + 350.
                                C1PdfDocument1.DrawLine(sRed, crect.X, crect.Y, crect.X + 450, crect.Y)

                                crect.Y = lnTopMargin + lnHidden + 150
                                C1PdfDocument1.DrawLine(sRed, crect.X, crect.Y, crect.X + 450, crect.Y)

                                crect.X = lnLeftMargin + 350
                                crect.Y = lnTopMargin + lnHidden + 180
                                C1PdfDocument1.DrawLine(sRed, crect.X, crect.Y, crect.X + 165, crect.Y)

                                ' This bottom line is drawn only when both decrypted address
                                ' strings are non-empty. It has three pieces in newfont at X
                                ' offsets 99, 179 and 286, all on Y = lnHidden + 201. The check
                                ' number is formatted with a table format string between two table
                                ' strings.
                                If (Not strAddressLine2.Length = 0) And (Not strAddressLine1.Length = 0) Then
                                    crect.Y = lnTopMargin + lnHidden + 201
                                    crect.X = lnLeftMargin + 99
                                    C1PdfDocument1.DrawString(StringProtection.StringTable.GetString(194410) & Format(Val(lnCheckNumbercopy), StringProtection.StringTable.GetString(194416)) & StringProtection.StringTable.GetString(194432), newfont, Brushes.Black, crect, strFormat)

                                    crect.X = lnLeftMargin + 179
                                    C1PdfDocument1.DrawString(strAddressLine2, newfont, Brushes.Black, crect, strFormat)

                                    crect.X = lnLeftMargin + 286
                                    C1PdfDocument1.DrawString(strAddressLine1, newfont, Brushes.Black, crect, strFormat)
                                End If
                                ' In the lower block, each field is drawn twice: once at its row
                                ' and again lnCheckInfo points lower. For template 3, the first
                                ' field is at Y = top + 254 and its repeat at top + 515.
                                crect.Y = lnTopMargin + lnLine
                                crect.X = lnLeftMargin + 425
                                If Not (drVitals(StringProtection.StringTable.GetString(194438)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194460)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = crect.Y + lnCheckInfo
                                If Not (drVitals(StringProtection.StringTable.GetString(194482)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194504)).ToString, F1, Brushes.Black, crect, strFormat)

                                ' The left column of the lower block returns to the bare left
                                ' margin.
                                crect.Y = lnTopMargin + lnLine + 10
                                crect.X = lnLeftMargin
                                If Not (drVitals(StringProtection.StringTable.GetString(194526)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194548)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 425
                                If Not (drVitals(StringProtection.StringTable.GetString(194570)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194592)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = crect.Y + lnCheckInfo
                                crect.X = lnLeftMargin
                                If Not (drVitals(StringProtection.StringTable.GetString(194614)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194636)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.X = lnLeftMargin + 425
                                If Not (drVitals(StringProtection.StringTable.GetString(194658)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194680)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = lnTopMargin + lnLine + 20
                                If Not (drVitals(StringProtection.StringTable.GetString(194702)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194724)).ToString, F1, Brushes.Black, crect, strFormat)

                                crect.Y = crect.Y + lnCheckInfo
                                If Not (drVitals(StringProtection.StringTable.GetString(194746)) Is Nothing) Then C1PdfDocument1.DrawString(drVitals(StringProtection.StringTable.GetString(194768)).ToString, F1, Brushes.Black, crect, strFormat)

                                ' The date at margin + 335 and the check number at margin + 475
                                ' share the row at lnLine + 45, and both are repeated lnCheckInfo
                                ' lower.
                                crect.Y = lnTopMargin + lnLine + 45
                                crect.X = lnLeftMargin + 335
                                If strDate.Length <> 0 Then
                                    ldt = strDate
                                    C1PdfDocument1.DrawString(ldt.ToShortDateString, F, Brushes.Black, crect, strFormat)
                                End If

                                crect.X = lnLeftMargin + 475
                                C1PdfDocument1.DrawString(lnCheckNumbercopy.ToString, F, Brushes.Black, crect, strFormat)

                                crect.Y = crect.Y + lnCheckInfo
                                crect.X = lnLeftMargin + 335
                                If strDate.Length <> 0 Then
                                    ldt = strDate
                                    C1PdfDocument1.DrawString(ldt.ToShortDateString, F, Brushes.Black, crect, strFormat)
                                End If

                                crect.X = lnLeftMargin + 475
                                C1PdfDocument1.DrawString(lnCheckNumbercopy.ToString, F, Brushes.Black, crect, strFormat)
                                ' This is set only after the first copy is fully drawn, so only
                                ' copies two and onward start a new page.
                                booFirstPassComplete = True
                            Next

                        Loop
                    End Using
                    ' Save runs once after all rows; with no rows returned, it saves a document on
                    ' which nothing was drawn.
                    C1PdfDocument1.Save(strCopyPath)
                    ' The saved file is passed here before the Finally block deletes it.
                    StartAndWaitProcess(strCopyPath)
                Catch Ex As Exception
                    ' Any failure in querying, parsing, drawing or saving ends up here as a
                    ' message box. The exception is not rethrown, so the caller gets no sign that
                    ' it failed.
                    MsgBox(StringProtection.StringTable.GetString(194790) & Ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                Finally
                    ' The connection is closed before the enclosing Using blocks dispose it.
                    x.Close()
                    If F IsNot Nothing Then F.Dispose()
                    If F1 IsNot Nothing Then F1.Dispose()
                    If F3 IsNot Nothing Then F3.Dispose()
                    If F4 IsNot Nothing Then F4.Dispose()
                    If newfont IsNot Nothing Then newfont.Dispose()
                    ' The file is deleted whenever it exists, after success or failure, so no PDF
                    ' is left at this path once the call returns.
                    If File.Exists(strCopyPath) = True Then
                        My.Computer.FileSystem.DeleteFile(strCopyPath)
                    End If
                End Try
            End Using
        End Using
    End Sub

End Module
