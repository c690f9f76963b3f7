' Fills a PDF with Form W-2 data printed three copies to a page over a background image. Each
' visible, checked row of C1FlexGrid1 supplies an Id that loads a PR_W2Information record and a
' PR_EmployeeInfo record through MyDatabaseContext. The same field values are then drawn three
' times, each copy 261 units lower than the one before. Employer lines come from ht_company, state
' ID text from PR_StateID and the year from g_Year. The first record reuses the page already in
' C1PdfDocument1, later records each start a new page, and all drawing resources are handed to
' m_PrintResources at the end.
Imports WELSANOR
Partial Friend Class PR_W2Report
Inherits C1.Win.C1Ribbon.C1RibbonForm
    'Code for printing Form W-2 3-up
    Private Sub Print_Form_W2_3_Up()
        Dim xstr As String = ""
        ' Starts True so the first printed record draws onto the page prepared before the loop;
        ' set False after each record so every later record calls NewPage first.
        Dim first As Boolean
        ' Three fonts share MSGDefaultFont: state (11) for most values, state2 (8) for the S16,
        ' S18 and S20 text, and state4 (16) for the year.
        Dim state As New System.Drawing.Font(MSGDefaultFont, 11)
        Dim state2 As New System.Drawing.Font(MSGDefaultFont, 8)
        Dim state4 As New System.Drawing.Font(MSGDefaultFont, 16)
        Dim box_y As Integer = 0
        Dim fitem As PR_EmployeeInfo
        Dim objBox As Object
        ' Vertical distance between the three copies on a page; adding y2 * box_y gives offsets of
        ' 0, 261 and 522 for box_y 0, 1 and 2.
        Dim y2 As Integer = 261
        Dim secMng As MainSecurityManager

        first = True
        Dim img As System.Drawing.Image = Nothing
        img = My.Resources.fw2_3_16
        ' The background image covers the whole first page here, before any record is read, so a
        ' run with no qualifying rows still leaves one blank form page.
        C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat
        ' One MainSecurityManager serves every record; it only decrypts the stored SSN before it
        ' is drawn.
        secMng = New MainSecurityManager

        Try
            Dim lSeqNbr As Long
            ' Each value sits in a 25-unit-high rectangle vertically centred, so a rect.Y of y +
            ' 10 puts the text's middle at y + 22.5.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near
            Using db As New MyDatabaseContext(g_strConnectionString)

            rect = New RectangleF(x, y, 1000, 25)
            lSeqNbr = 0
            ' Starts at Rows.Fixed so header rows are never treated as data; all other rows are
            ' walked in grid order, which sets the page order.
            For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Rows that are hidden (for example by a filter) or whose column 2 compares equal
                ' to False are not printed.
                If C1FlexGrid1.Rows(i).Visible = False OrElse C1FlexGrid1(i, 2) = False Then
                    Continue For
                End If
                ' Column 1 holds the Id used to look up the W-2 record.
                lSeqNbr = C1FlexGrid1(i, 1)
                ' If no PR_W2Information row has this Id, First throws, control jumps to the Catch
                ' and none of the remaining rows are printed. objBox is typed Object, so every
                ' member used below (i11111, R13, G30M1 and so on) is resolved at run time, and a
                ' missing member also lands in the Catch.
                objbox = (From p As PR_W2Information In db.PR_W2Information Where p.Id.Equals(lSeqNbr)).First
                If objbox IsNot Nothing Then
                    Dim lActiveSeq As String
                    lActiveSeq = objbox.Id.ToString

                    fitem = (From ee In db.PR_EmployeeInfo Where ee.Id.Equals(lActiveSeq)).First
                    If fitem IsNot Nothing Then
                        ' For every record after the first, a new page gets its own copy of the
                        ' background image and rect is reset to its starting size before drawing.
                        If first = False Then
                            C1PdfDocument1.NewPage()
                            rect = New RectangleF(x, y, 1000, 25)
                            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
                        End If
                        ' box_y restarts at 0 for each record, so every page begins with the top
                        ' copy.
                        box_y = 0
                        ' The body draws the whole set of fields once per pass; rect.X and rect.Y
                        ' are reassigned before every DrawString because a single rect is reused
                        ' for all fields.
                        Do
                            'ssn
                            rect.Y = y + 10 + (y2 * box_y)
                            rect.X = x + 165
                            ' With box_y = 1 this string is drawn at y + 10 + 261 = y + 271, the
                            ' SSN position of the middle copy.
                            C1PdfDocument1.DrawString(secMng.StringDecrypt(fitem.SSN, g_MSGText), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 30 + (y2 * box_y)
                            rect.X = x + 345
                            ' Amounts are printed only when Val gives a positive number, so
                            ' Nothing, empty text, "0" and negative values all leave the box
                            ' blank; for example "1234.5" gives 1234.5, formatted with FM_MONEY.
                            If Not IsNothing(objbox.i11111) AndAlso (Val(objbox.i11111) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i11111), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 465
                            If Not IsNothing(objbox.i11111A) AndAlso (Val(objbox.i11111A) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i11111A), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Employer name
                            rect.Y = y + 45 + (y2 * box_y)
                            rect.X = x + 45
                            ' ht_company is read by fixed index: 1 for the name, 2 to 4 for
                            ' address lines, 5 to 7 joined as "a, b c", and 0 beside the employee
                            ' Id.
                            C1PdfDocument1.DrawString(ht_company(1), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 48 + (y2 * box_y)
                            rect.X = x + 345
                            If Not IsNothing(objbox.i22222) AndAlso (Val(objbox.i22222) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i22222), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 465
                            If Not IsNothing(objbox.i22222A) AndAlso (Val(objbox.i22222A) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i22222A), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Employer address
                            rect.Y = y + 55 + (y2 * box_y)
                            rect.X = x + 45
                            C1PdfDocument1.DrawString((ht_company(2)), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 65 + (y2 * box_y)
                            C1PdfDocument1.DrawString((ht_company(3)), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 66 + (y2 * box_y)
                            rect.X = x + 345
                            If Not IsNothing(objbox.i33333) AndAlso (Val(objbox.i33333) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i33333), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 465
                            If Not IsNothing(objbox.i33333A) AndAlso (Val(objbox.i33333A) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i33333A), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            rect.Y = y + 75 + (y2 * box_y)
                            rect.X = x + 45
                            C1PdfDocument1.DrawString((ht_company(4)), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 85 + (y2 * box_y)
                            ' Produces text like "City, ST 12345" from indexes 5, 6 and 7.
                            C1PdfDocument1.DrawString((ht_company(5) + ", " + ht_company(6) + " " + ht_company(7)), state, Brushes.Black, rect, fmt)
                            rect.Y = y + 84 + (y2 * box_y)
                            rect.X = x + 345
                            If Not IsNothing(objbox.i55555) AndAlso (Val(objbox.i55555) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i55555), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 465
                            If Not IsNothing(objbox.i55555A) AndAlso (Val(objbox.i55555A) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i55555A), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Employee id
                            rect.Y = y + 109 + (y2 * box_y)
                            rect.X = x + 45
                            C1PdfDocument1.DrawString(fitem.EmpID, state, Brushes.Black, rect, fmt)

                            rect.X = x + 185
                            C1PdfDocument1.DrawString((ht_company(0)), state, Brushes.Black, rect, fmt)

                            rect.Y = y + 102 + (y2 * box_y)
                            rect.X = x + 465
                            If Not IsNothing(objbox.i77777) AndAlso (Val(objbox.i77777) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i77777), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Employee name
                            rect.Y = y + 130 + (y2 * box_y)
                            rect.X = x + 45
                            ' First name and middle initial share one cell; the last name goes in
                            ' a separate cell 135 units to the right.
                            C1PdfDocument1.DrawString(fitem.FName & (" ") & fitem.MInitial, state, Brushes.Black, rect, fmt)
                            rect.X = x + 180
                            C1PdfDocument1.DrawString((fitem.LName), state, Brushes.Black, rect, fmt)

                            rect.Y = y + 120 + (y2 * box_y)
                            rect.X = x + 345
                            If Not IsNothing(objbox.i88888) AndAlso (Val(objbox.i88888) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.i88888), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Employee address
                            rect.Y = y + 140 + (y2 * box_y)
                            rect.X = x + 45
                            C1PdfDocument1.DrawString(fitem.Main_AddressInfo.Address1, state, Brushes.Black, rect, fmt)
                            rect.Y = y + 150 + (y2 * box_y)
                            rect.X = x + 45
                            C1PdfDocument1.DrawString(fitem.Main_AddressInfo.Address2, state, Brushes.Black, rect, fmt)
                            rect.Y = y + 160 + (y2 * box_y)
                            ' The city line sits 10 units below Address2 and is drawn even when
                            ' the address parts are empty, leaving a lone ", " on the form.
                            C1PdfDocument1.DrawString(fitem.Main_AddressInfo.City & ", " & fitem.Main_AddressInfo.State & " " & fitem.Main_AddressInfo.Zip, state, Brushes.Black, rect, fmt)

                            rect.Y = y + 140 + (y2 * box_y)
                            rect.X = x + 325
                            ' IIf evaluates both branches and returns "X" when the flag is True,
                            ' otherwise an empty string, so the checkbox stays blank.
                            xstr = IIf(objbox.R13, "X", "")
                            C1PdfDocument1.DrawString(xstr, state, Brushes.Black, rect, fmt)
                            rect.X = x + 360
                            xstr = IIf(objbox.S14, "X", "")
                            C1PdfDocument1.DrawString(xstr, state, Brushes.Black, rect, fmt)

                            rect.X = x + 395
                            xstr = IIf(objbox.T15, "X", "")
                            C1PdfDocument1.DrawString(xstr, state, Brushes.Black, rect, fmt)
                            rect.Y = y + 160 + (y2 * box_y)
                            rect.X = x + 335
                            ' S16, S18 and S20 are drawn as plain text in the smaller font, with
                            ' their amounts 55 units to the right.
                            C1PdfDocument1.DrawString(objbox.S16, state2, Brushes.Black, rect, fmt)
                            rect.X = x + 390

                            If Not IsNothing(objbox.I16) AndAlso (Val(objbox.I16) > 0) Then

                                ' I16 is the only amount formatted with FM_WHOLE_NUMBER; all other
                                ' amounts use FM_MONEY.
                                C1PdfDocument1.DrawString(Format(Val(objbox.I16), FM_WHOLE_NUMBER), state, Brushes.Black, rect, fmt)
                            End If

                            rect.Y = y + 170 + (y2 * box_y)
                            rect.X = x + 335
                            C1PdfDocument1.DrawString(objbox.S18, state2, Brushes.Black, rect, fmt)
                            rect.X = x + 390
                            If Not IsNothing(objbox.I18) AndAlso (Val(objbox.I18) > 0) Then
                                C1PdfDocument1.DrawString(Format(Val(objbox.I18), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If


                            rect.Y = y + 180 + (y2 * box_y)
                            rect.X = x + 335
                            C1PdfDocument1.DrawString(objbox.S20, state2, Brushes.Black, rect, fmt)
                            rect.X = x + 390
                            If Not IsNothing(objbox.I20) AndAlso (Val(objbox.I20) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.I20), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.Y = y + 122 + (y2 * box_y)
                            rect.X = x + 440

                            ' S22 to S28 are drawn whether or not their paired amounts are
                            ' positive; only the I22 to I28 values are filtered by the Val > 0
                            ' test.
                            C1PdfDocument1.DrawString(objbox.S22, state, Brushes.Black, rect, fmt)
                            rect.X = x + 480
                            If Not IsNothing(objbox.I22) AndAlso (Val(objbox.I22) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.I22), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            rect.Y = y + 140 + (y2 * box_y)
                            rect.X = x + 440
                            C1PdfDocument1.DrawString(objbox.S24, state, Brushes.Black, rect, fmt)

                            rect.X = x + 480
                            If Not IsNothing(objbox.I24) AndAlso (Val(objbox.I24) > 0) Then
                                C1PdfDocument1.DrawString(Format(Val(objbox.I24), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.Y = y + 159 + (y2 * box_y)
                            rect.X = x + 440
                            C1PdfDocument1.DrawString(objbox.S26, state, Brushes.Black, rect, fmt)

                            rect.X = x + 480
                            If Not IsNothing(objbox.I26) AndAlso (Val(objbox.I26) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.I26), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.Y = y + 179 + (y2 * box_y)
                            rect.X = x + 440
                            C1PdfDocument1.DrawString(objbox.S28, state, Brushes.Black, rect, fmt)

                            rect.X = x + 480
                            If Not IsNothing(objbox.I28) AndAlso (Val(objbox.I28) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.I28), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If

                            'Code 1
                            rect.Y = y + 210 + (y2 * box_y)
                            rect.X = x + 30
                            ' Code, state ID and the G30S1 and G30I1 amounts print only when G30M1
                            ' has text, but G30E1, G32I1 and G34B1 below are drawn in any case.
                            If Len(objbox.G30M1) > 0 Then
                                C1PdfDocument1.DrawString(objbox.G30M1, state, Brushes.Black, rect, fmt)

                                ' Appending "" turns the late-bound value into a String for the
                                ' query that follows.
                                xstr = objbox.G30M1 & ""

                                ' FirstOrDefault returns Nothing when no PR_StateID row has this
                                ' StateCode, and the & "" on the next draw turns that into an
                                ' empty string, so an unknown code prints no ID and does not raise
                                ' an error.
                                xstr = (From p In db.PR_StateID Where p.StateCode = xstr).Select(Function(p) p.SWTID).FirstOrDefault
                                rect.X = x + 60
                                C1PdfDocument1.DrawString(xstr & "", state, Brushes.Black, rect, fmt)

                                rect.X = x + 190
                                If Not IsNothing(objbox.G30S1) AndAlso (Val(objbox.G30S1) > 0) Then
                                    C1PdfDocument1.DrawString(Format(Val(objbox.G30S1), FM_MONEY), state, Brushes.Black, rect, fmt)
                                End If

                                rect.X = x + 275
                                If Not IsNothing(objbox.G30I1) AndAlso (Val(objbox.G30I1) > 0) Then

                                    C1PdfDocument1.DrawString(Format(Val(objbox.G30I1), FM_MONEY), state, Brushes.Black, rect, fmt)
                                End If
                            End If
                            rect.X = x + 355
                            If Not IsNothing(objbox.G30E1) AndAlso (Val(objbox.G30E1) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.G30E1), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 445
                            If Not IsNothing(objbox.G32I1) AndAlso (Val(objbox.G32I1) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.G32I1), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 505
                            ' Drawn without any check, so G34B1 appears as it is stored.
                            C1PdfDocument1.DrawString((objbox.G34B1), state, Brushes.Black, rect, fmt)

                            'Code 2
                            rect.Y = y + 223 + (y2 * box_y)
                            rect.X = x + 30
                            If Len(objbox.G30M2) > 0 Then
                                C1PdfDocument1.DrawString(objbox.G30M2, state, Brushes.Black, rect, fmt)

                                xstr = objbox.G30M2 & ""
                                xstr = (From p In db.PR_StateID Where p.StateCode = xstr).Select(Function(p) p.SWTID).FirstOrDefault
                                rect.X = x + 60
                                C1PdfDocument1.DrawString(xstr & "", state, Brushes.Black, rect, fmt)

                                rect.X = x + 190
                                If Not IsNothing(objbox.G30S2) AndAlso (Val(objbox.G30S2) > 0) Then

                                    C1PdfDocument1.DrawString(Format(Val(objbox.G30S2), FM_MONEY), state, Brushes.Black, rect, fmt)
                                End If

                                rect.X = x + 275
                                If Not IsNothing(objbox.G30I2) AndAlso (Val(objbox.G30I2) > 0) Then

                                    C1PdfDocument1.DrawString(Format(Val(objbox.G30I2), FM_MONEY), state, Brushes.Black, rect, fmt)
                                End If
                            End If
                            rect.X = x + 355
                            If Not IsNothing(objbox.G30E2) AndAlso (Val(objbox.G30E2) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.G30E2), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 445
                            If Not IsNothing(objbox.G32I2) AndAlso (Val(objbox.G32I2) > 0) Then

                                C1PdfDocument1.DrawString(Format(Val(objbox.G32I2), FM_MONEY), state, Brushes.Black, rect, fmt)
                            End If
                            rect.X = x + 505
                            C1PdfDocument1.DrawString((objbox.G34B2), state, Brushes.Black, rect, fmt)

                            'Year
                            rect.Y = y + 238 + (y2 * box_y)
                            rect.X = x + 180
                            ' g_Year is drawn in the largest font at the foot of each copy.
                            C1PdfDocument1.DrawString(CStr(g_Year), state4, Brushes.Black, rect, fmt)
                            ' The loop ends once box_y passes 2, so it always runs exactly three
                            ' passes, giving three identical copies per record.
                            box_y = box_y + 1
                        Loop Until box_y > 2

                        ' Set only after a record is fully drawn, so a row whose employee lookup
                        ' gives Nothing does not use up the current page.
                        first = False
                    End If
                End If
            Next
            End Using


        Catch ex As Exception
            ' Any failure ends the whole run; pages already drawn stay in C1PdfDocument1, and
            ' ex.Message is appended to the text.
            MsgBox("Error trying to print W-2 forms" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Runs on success and on failure alike. The fonts, image and StringFormat are not
            ' disposed in this method; they are added to m_PrintResources along with whatever it
            ' already holds.
            m_PrintResources.AddRange(New IDisposable() {state, state2, state4, img, fmt})
        End Try
    End Sub
End Class
