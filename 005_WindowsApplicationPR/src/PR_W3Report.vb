''' <summary>
''' Shows a year-specific W-3 form image in a picture box, fills its boxes from company, preparer
''' and W-2 data, and prints those values into a PDF at fixed page coordinates. Load picks the
''' background image by g_Year, builds the array of amount boxes, loads company and preparer
''' details, and then checks RadioButton1 so that the CheckedChanged handlers pull W-2 totals and
''' the employee count into the form. Print_W_3 and Print_Form_W3_Blank both clear and draw into the
''' shared C1PdfDocument1. Each then saves the file under g_strDatabasePath, passes it to
''' StartAndWaitProcess and deletes it afterwards. While typing, the amount boxes accept only
''' digits, control keys and dots, and on leave each is rounded and formatted to two decimals.
''' </summary>
Public Class PR_W3Report
    ''' <summary>
    ''' Holds the nineteen amount boxes, TextBox14 to TextBox32, in a fixed order. Load builds it,
    ''' and each radio change hands it unchanged to RetrieveInformationFrom_W2. It stays Nothing
    ''' until Load runs.
    ''' </summary>
    Dim myTextBoxArray() As TextBox
    ''' <summary>
    ''' Passed to RetrieveInformationFrom_W2 and copied into TextBox2 after every radio change;
    ''' Print_W_3 prints it from there. It stays empty until the first retrieval.
    ''' </summary>
    Dim m_strEmployeeCount As String = String.Empty

    ''' <summary>
    ''' Form-level shortcuts: Enter is replaced by a Tab keystroke so that it moves focus to the
    ''' next control, and Ctrl+B prints the blank form. The = comparison is evaluated before And, so
    ''' the test reads as Control held and key equal to B.
    ''' </summary>
    Private Sub PR_W3Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        ElseIf e.Control And e.KeyCode = Keys.B Then
            Print_Form_W3_Blank()
        End If
    End Sub
    ''' <summary>
    ''' Builds a PDF that holds only the year's form image plus fixed code text, with none of the
    ''' form's field values. It shares C1PdfDocument1 and the output file name with Print_W_3, so
    ''' each print clears what the other drew.
    ''' </summary>
    Private Sub Print_Form_W3_Blank()
        Dim m_strCompanyInfo As String
        Dim fmDefault As Font
        Dim fmTitle As Font
        Dim fmSmallFont As Font
        Dim imgHeader As Image = Nothing
        ' The PDF is written under the database path with the company ID and a .pdf name, and
        ' Finally deletes it again.
        m_strCompanyInfo = g_strDatabasePath + g_strMyCompanyID + "_CompanyInfo.pdf"


        ' Only 2020 to 2025 have a header image here. Any other g_Year leaves imgHeader as Nothing
        ' when it reaches DrawImage inside the Try.
        Select Case g_Year
            Case 2025
                imgHeader = My.Resources.fw3_l_25
            Case 2024
                imgHeader = My.Resources.fw3_24_l
            Case 2023
                imgHeader = My.Resources.fw3_23_l
            Case 2022
                imgHeader = My.Resources.fw3_22_l
            Case 2021
                imgHeader = My.Resources.fw3_21_l
            Case 2020
                imgHeader = My.Resources.fw3_20_l
        End Select
        ' C1PdfDocument1 is a form member reused by both print methods, so without this Clear,
        ' content drawn by an earlier print would carry into this one.
        C1PdfDocument1.Clear()
        Dim rcL As RectangleF
        Dim sfX As StringFormat

        fmDefault = New Font("Arial", 11)
        fmTitle = New Font("Arial", 11, FontStyle.Bold)
        fmSmallFont = New Font("Arial", 8)
        Dim ix = 0
        Dim iy = 0

        rcL = C1PdfDocument1.PageRectangle
        sfX = New StringFormat

        Try
            ' The header image is stretched to the full page rectangle, so all later X and Y
            ' values are positions on that image.
            C1PdfDocument1.DrawImage(imgHeader, C1PdfDocument1.PageRectangle)
            ' Text is centred vertically within each 25-high rectangle and starts at its left
            ' edge. For example, a rectangle at Y 328 centres its line around Y 340.5.
            sfX.LineAlignment = StringAlignment.Center
            sfX.Alignment = StringAlignment.Near

            rcL = New RectangleF(ix, iy, 250, 25)
            ' Years after 2019 place the string at X 542, Y 328, and earlier years use X 452, Y
            ' 323. For g_Year 2021 the first branch runs.
            If g_Year > 2019 Then
                rcL.Y = iy + 328
                rcL.X = ix + 542
                C1PdfDocument1.DrawString("21499", fmTitle, Brushes.Black, rcL, sfX)
            Else
                rcL.Y = iy + 323
                rcL.X = ix + 452
                C1PdfDocument1.DrawString("21336", fmTitle, Brushes.Black, rcL, sfX)
            End If

            'Print Form Date for next year
            If g_Year < 2020 Then
                rcL.Y = iy + 750
                rcL.X = ix + 400
                ' Mid takes two characters starting at position three of the year, so 2019 prints
                ' as Form W-3 19.
                C1PdfDocument1.DrawString("Form W-3 " + Mid(CStr(g_Year), 3, 2), fmSmallFont, Brushes.Black, rcL, sfX)
            End If

            'Save the file
            C1PdfDocument1.Save(m_strCompanyInfo)
            ' Saving must come before StartAndWaitProcess. The Finally block runs only after that
            ' call returns, so the file exists for whatever the call does with it.
            StartAndWaitProcess(m_strCompanyInfo)
        Catch ex As Exception
            MsgBox("There is an error" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on both success and error, so a file saved before a failure is removed too. A
            ' file that was never written is skipped.
            If IO.File.Exists(m_strCompanyInfo) = True Then
                My.Computer.FileSystem.DeleteFile(m_strCompanyInfo)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Closes the form without printing; nothing entered on the form is stored anywhere.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_W3Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        ' Picks the on-screen form image for 2020 to 2026. For any other year Close is called, but
        ' this handler keeps running, so the text box array, company data and W-2 retrieval below
        ' still execute.
        Select Case g_Year
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.fw3_26
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.fw3_25
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources.fw3_24
            Case 2023
                C1PictureBox1.BackgroundImage = My.Resources.fw3_23
            Case 2022
                C1PictureBox1.BackgroundImage = My.Resources.fw3_22
            Case 2021
                C1PictureBox1.BackgroundImage = My.Resources.fw3_21
            Case 2020
                C1PictureBox1.BackgroundImage = My.Resources.fw3_20
            Case Else
                Me.Close()
        End Select

        ' The callee receives the boxes in exactly this sequence, TextBox14 first and TextBox32
        ' last, so keep this order in step with how RetrieveInformationFrom_W2 fills them.
        Me.myTextBoxArray = New TextBox() {TextBox14, TextBox15, TextBox16, TextBox17, _
                TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, _
                TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, _
                TextBox28, TextBox29, TextBox30, TextBox31, TextBox32}

        'Retrieve general information 
        RetrieveGeneralInfomation()

        'Retrieve the information for W-2
        RadioButton1.Checked = True
    End Sub
    ''' <summary>
    ''' Copies company details from an integer-keyed Hashtable into the header boxes, then copies
    ''' the preparer entry at key 2 into TextBox33. An exception from either retrieval shows a
    ''' single message and leaves the remaining boxes unfilled.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Try
            Dim m_hsTable As New Hashtable
            RetrieveCompanyInfomation(m_hsTable)

            ' Keys 0 to 3 and 5 to 11 are read; key 4 is not used on this form. A key missing from
            ' the table reads as Nothing.
            TextBox1.Text = m_hsTable(0)  '"Employer EIN"
            TextBox10.Text = m_hsTable(1)  'Employer Street Address
            TextBox11.Text = m_hsTable(2)  'Employer City Address
            TextBox12.Text = m_hsTable(3)  'Employer State Address
            ' Joins three entries into one line: values X, Y and Z at keys 5, 6 and 7 become "X, Y
            ' Z".
            TextBox13.Text = m_hsTable(5) + ", " + m_hsTable(6) + " " + m_hsTable(7)  'Employer Zip/Postal Address
            TextBox5.Text = m_hsTable(9)  '"State Blank Form W3 Identifier(SFW3)"
            TextBox6.Text = m_hsTable(10)  '"State EIN"
            TextBox7.Text = m_hsTable(8)  '"Employer Name"
            TextBox8.Text = m_hsTable(11)  'State EIN Reference
            ' TextBox9 holds the company ID, which Print_W_3 prints near the top of the page.
            TextBox9.Text = g_strMyCompanyID.ToString

            'Retrieve preparerInformation
            Dim m_hsPreparer As New Hashtable
            RetrievePreparerInformation(m_hsPreparer)
            TextBox33.Text = m_hsPreparer(2)
        Catch ex As Exception
            MsgBox("There is an error = " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the four radio handlers also runs while its button is being unchecked. In that case
    ''' it skips the retrieval and just rewrites TextBox2 with the current count, so switching
    ''' buttons fetches only once.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, Me.myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._942, Me.myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._943, Me.myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, Me.myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Highlights whichever listed box or the date editor receives focus. sender is typed Object,
    ''' so BackColor is set through late binding, which works for every control in the Handles list.
    ''' </summary>
    Private Sub TextBoxEx_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox33.Enter, TextBox32.Enter, TextBox31.Enter, _
                                                                            TextBox30.Enter, TextBox29.Enter, TextBox28.Enter, TextBox27.Enter, _
                                                                            TextBox26.Enter, TextBox25.Enter, TextBox24.Enter, TextBox23.Enter, _
                                                                            TextBox22.Enter, TextBox21.Enter, TextBox20.Enter, TextBox19.Enter, _
                                                                            TextBox18.Enter, TextBox17.Enter, TextBox16.Enter, TextBox15.Enter, _
                                                                            TextBox14.Enter, TextBox9.Enter, TextBox8.Enter, TextBox7.Enter, _
                                                                            TextBox6.Enter, TextBox5.Enter, TextBox4.Enter, TextBox3.Enter, _
                                                                            TextBox1.Enter, TextBox2.Enter, _
                                                                            TextBox10.Enter, _
                                                                            TextBox13.Enter, TextBox12.Enter, TextBox11.Enter, c1DateEdit1.Enter
        sender.BackColor = Color.LightYellow
    End Sub

    ''' <summary>
    ''' Restores white when focus leaves. The amount boxes TextBox14 to TextBox32 also have
    ''' TextaAmountBox_Leave attached, so leaving one both recolours and reformats it.
    ''' </summary>
    Private Sub TextBoxEx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox33.Leave, TextBox32.Leave, TextBox31.Leave, _
                                                                         TextBox30.Leave, TextBox29.Leave, TextBox28.Leave, TextBox27.Leave, _
                                                                         TextBox26.Leave, TextBox25.Leave, TextBox24.Leave, TextBox23.Leave, _
                                                                         TextBox22.Leave, TextBox21.Leave, TextBox20.Leave, TextBox19.Leave, _
                                                                         TextBox18.Leave, TextBox17.Leave, TextBox16.Leave, TextBox15.Leave, _
                                                                         TextBox14.Leave, TextBox9.Leave, TextBox8.Leave, TextBox7.Leave, _
                                                                         TextBox6.Leave, TextBox5.Leave, TextBox4.Leave, TextBox3.Leave, _
                                                                         TextBox1.Leave, TextBox2.Leave, TextBox10.Leave, TextBox13.Leave, _
                                                                         TextBox12.Leave, TextBox11.Leave, c1DateEdit1.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Plain print: only the field values are drawn, with no form image behind them.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Print_W_3()
    End Sub
    ''' <summary>
    ''' Draws the form's values at fixed page coordinates into C1PdfDocument1, then saves, opens and
    ''' deletes the PDF the same way Print_Form_W3_Blank does. With blnPrintLGCopy, the year's form
    ''' image is drawn first as the page background and a year-dependent code string is added.
    ''' </summary>
    Private Sub Print_W_3(Optional ByVal blnPrintLGCopy As Boolean = False)
        Dim m_strCompanyInfo As String
        Dim fmDefault As Font
        Dim fmSmallFont As Font
        Dim fmSmallFont8 As Font
        Dim fmBoldFont8 As Font
        Dim fmTitle As Font
        Dim fmBigTitle As Font
        Dim imgHeader As Image = Nothing
        Dim blnIsStateKit As Boolean = False
        Dim blnIsFederalKit As Boolean = False


        ' The 2026 image is read from g_strPayrollImagePath instead of from resources. This
        ' happens before the Try, so a missing or unreadable file raises out of this method to the
        ' click handler rather than reaching the Catch below. Years outside 2020 to 2026 leave
        ' imgHeader as Nothing.
        Select Case g_Year
            Case 2026
                imgHeader = Global.System.Drawing.Image.FromFile(g_strPayrollImagePath + "fw3_26_l.jpg")
            Case 2025
                imgHeader = My.Resources.fw3_l_25
            Case 2024
                imgHeader = My.Resources.fw3_24_l
            Case 2023
                imgHeader = My.Resources.fw3_23_l
            Case 2022
                imgHeader = My.Resources.fw3_22_l
            Case 2021
                imgHeader = My.Resources.fw3_21_l
            Case 2020
                imgHeader = My.Resources.fw3_20_l
        End Select
        ' Cleared here because C1PdfDocument1 is shared with Print_Form_W3_Blank and earlier runs
        ' of this method.
        C1PdfDocument1.Clear()
        Dim rcL As RectangleF
        Dim sfX As StringFormat

        m_strCompanyInfo = g_strDatabasePath + g_strMyCompanyID + "_CompanyInfo.pdf"
        fmDefault = New Font("Arial", 11)
        fmSmallFont = New Font("Arial", 8)
        fmSmallFont8 = New Font("Arial", 8)
        fmBoldFont8 = New Font("Arial", 8, FontStyle.Bold)
        fmTitle = New Font("Arial", 12)
        fmBigTitle = New Font("Arial", 20, FontStyle.Bold)
        Dim ix = 0
        Dim iy = 0


        rcL = C1PdfDocument1.PageRectangle
        sfX = New StringFormat

        Try
            ' A negative Y means the picture box has been scrolled up inside Panel1. Resetting
            ' AutoScrollPosition to the origin brings its top back into view.
            If C1PictureBox1.Bounds.Location.Y < 0 Then 'We need to put the point back on the top
                SplitContainer1.Panel1.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            ' The background image is drawn only for the LG copy; the plain print contains text
            ' alone at the same coordinates.
            If blnPrintLGCopy Then
                C1PdfDocument1.DrawImage(imgHeader, C1PdfDocument1.PageRectangle)
            End If
            sfX.LineAlignment = StringAlignment.Center
            sfX.Alignment = StringAlignment.Near

            ' Each field below is drawn in this 250-wide, 25-high rectangle, moved by setting X
            ' and Y. Only its position changes until it is replaced for the amount columns.
            rcL = New RectangleF(ix, iy, 250, 25)
            If blnIsStateKit Then
                rcL.Y = iy + 328
                rcL.X = ix + 541
                C1PdfDocument1.DrawString("99", fmTitle, Brushes.Black, rcL, sfX)
            Else
                rcL.Y = iy + 40
                rcL.X = ix + 110
                C1PdfDocument1.DrawString(TextBox9.Text, fmDefault, Brushes.Black, rcL, sfX)

                ' This row at Y 62 and the row at Y 87 below print a code in a fixed column for
                ' each checked radio button or check box. An unchecked control leaves its column
                ' blank.
                rcL.Y = iy + 62
                '7 types of employees
                If RadioButton1.Checked Then
                    rcL.X = ix + 125
                    C1PdfDocument1.DrawString("941", fmDefault, Brushes.Black, rcL, sfX)
                ElseIf blnIsFederalKit Then
                    rcL.X = ix + 125
                    C1PdfDocument1.DrawString("941X", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox2.Checked Then
                    rcL.X = ix + 160
                    C1PdfDocument1.DrawString("944", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If RadioButton3.Checked Then
                    rcL.X = ix + 197
                    C1PdfDocument1.DrawString("943", fmDefault, Brushes.Black, rcL, sfX)
                ElseIf blnIsFederalKit Then
                    rcL.X = ix + 197
                    C1PdfDocument1.DrawString("943X", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If RadioButton4.Checked Then
                    rcL.X = ix + 231
                    C1PdfDocument1.DrawString("944", fmDefault, Brushes.Black, rcL, sfX)
                ElseIf blnIsFederalKit Then
                    rcL.X = ix + 231
                    C1PdfDocument1.DrawString("944X", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox8.Checked Then
                    rcL.X = ix + 368
                    C1PdfDocument1.DrawString("CT-941", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox9.Checked Then
                    rcL.X = ix + 422
                    C1PdfDocument1.DrawString("CT-3", fmDefault, Brushes.Black, rcL, sfX)
                End If


                rcL.Y = iy + 87
                If CheckBox5.Checked Then
                    rcL.X = ix + 125
                    C1PdfDocument1.DrawString("1040", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If RadioButton2.Checked Then
                    rcL.X = ix + 160
                    C1PdfDocument1.DrawString("CT-944", fmDefault, Brushes.Black, rcL, sfX)
                ElseIf blnIsFederalKit Then
                    rcL.X = ix + 160
                    C1PdfDocument1.DrawString("CT-944X", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox7.Checked Then
                    rcL.X = ix + 196
                    C1PdfDocument1.DrawString("945", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox10.Checked Then
                    rcL.X = ix + 369
                    C1PdfDocument1.DrawString("945-A", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox11.Checked Then
                    rcL.X = ix + 422
                    C1PdfDocument1.DrawString("945-X", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox12.Checked Then
                    rcL.X = ix + 475
                    C1PdfDocument1.DrawString("CT-18", fmDefault, Brushes.Black, rcL, sfX)
                End If
                If CheckBox13.Checked Then
                    rcL.X = ix + 542
                    C1PdfDocument1.DrawString("CT-20", fmDefault, Brushes.Black, rcL, sfX)
                End If
                ' TextBox2, which holds the employee count, and TextBox3 share the row at Y 110.
                rcL.Y = iy + 110
                rcL.X = ix + 50
                C1PdfDocument1.DrawString(TextBox2.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 160
                C1PdfDocument1.DrawString(TextBox3.Text, fmDefault, Brushes.Black, rcL, sfX)

                ' The employer EIN prints at Y 135, followed by TextBox10 to TextBox13 at X 50;
                ' the last three lines are only 10 apart vertically.
                rcL.Y = iy + 135
                rcL.X = ix + 50
                C1PdfDocument1.DrawString(TextBox1.Text, fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 160
                C1PdfDocument1.DrawString(TextBox10.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.Y = iy + 180
                C1PdfDocument1.DrawString(TextBox11.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.Y = iy + 190
                C1PdfDocument1.DrawString(TextBox12.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.Y = iy + 200
                C1PdfDocument1.DrawString(TextBox13.Text, fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 250
                C1PdfDocument1.DrawString(TextBox4.Text, fmDefault, Brushes.Black, rcL, sfX)


                'Print Contact information
                rcL.Y = iy + 275

                ' rcL.X is still 50 from the employer lines, so TextBox26 starts at X 50 and
                ' TextBox27 at X 100.
                C1PdfDocument1.DrawString(TextBox26.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 100
                C1PdfDocument1.DrawString(TextBox27.Text, fmDefault, Brushes.Black, rcL, sfX)

                ' TextBox5 and TextBox7 print at Y 323 and TextBox6 and TextBox8 at Y 347, with
                ' each pair split between X 50 and X 280.
                rcL.Y = iy + 323
                rcL.X = ix + 50
                C1PdfDocument1.DrawString(TextBox5.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 280
                C1PdfDocument1.DrawString(TextBox7.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 50
                rcL.Y = iy + 347
                C1PdfDocument1.DrawString(TextBox6.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 280
                C1PdfDocument1.DrawString(TextBox8.Text, fmDefault, Brushes.Black, rcL, sfX)

                'Preparer
                rcL.Y = iy + 385
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(TextBox33.Text, fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 500
                ' The date prints only when the editor holds a value. ToShortDateString formats it
                ' with the current culture's short date pattern.
                If Not Me.c1DateEdit1.ValueIsDbNull Then
                    C1PdfDocument1.DrawString(CDate(Me.c1DateEdit1.Value).ToShortDateString, fmDefault, Brushes.Black, rcL, sfX)
                End If

                ' The LG copy adds a string chosen by year: 99 at X 541, Y 328 after 2024; 21499
                ' at X 542, Y 328 from 2020 to 2024; and 21336 at X 452, Y 323 before 2020. For
                ' g_Year 2025 the first branch runs, and for 2022 the second.
                If blnPrintLGCopy Then
                    If g_Year > 2024 Then
                        rcL.Y = iy + 328
                        rcL.X = ix + 541
                        C1PdfDocument1.DrawString("99", fmTitle, Brushes.Black, rcL, sfX)
                    ElseIf g_Year > 2019 Then
                        rcL.Y = iy + 328
                        rcL.X = ix + 542
                        C1PdfDocument1.DrawString("21499", fmTitle, Brushes.Black, rcL, sfX)
                    Else
                        rcL.Y = iy + 323
                        rcL.X = ix + 452
                        C1PdfDocument1.DrawString("21336", fmTitle, Brushes.Black, rcL, sfX)
                    End If

                    'Print Form Date for next year
                    If g_Year < 2020 Then
                        ' Uses the same two-digit year text as the blank form, at X 400, Y 750,
                        ' and only for years before 2020.
                        rcL.Y = iy + 750
                        rcL.X = ix + 400
                        If blnPrintLGCopy Then
                            C1PdfDocument1.DrawString("Form W-3 " + Mid(CStr(g_Year), 3, 2), fmSmallFont, Brushes.Black, rcL, sfX)
                        End If
                    End If
                End If
                ' From here on, amounts use a 110-wide rectangle with right alignment, so each
                ' number ends at X plus 110: at X 300 the right edge is 410, and at X 450 it is
                ' 560. sfX keeps Far alignment for anything drawn after this point.
                rcL = New RectangleF(ix, iy, 110, 25)
                sfX.Alignment = StringAlignment.Far

                rcL.Y = iy + 110
                rcL.X = ix + 300
                ' Commas are removed before drawing, so a box showing 1,234.50 prints as 1234.50.
                ' The amount rows step by 23 from Y 110 to Y 179, with the left column at X 300
                ' and the right column at X 450.
                C1PdfDocument1.DrawString(Replace(TextBox14.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox15.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 133
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox16.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox17.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 156
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox18.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox19.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 179
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox20.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox21.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                ' The row at Y 202 fills only the right column.
                rcL.Y = iy + 202
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox22.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 225
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox23.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox24.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                ' TextBox25 at Y 253 uses only the left column and TextBox28 at Y 275 only the
                ' right one. TextBox26 and TextBox27 were printed earlier as contact text, without
                ' comma removal.
                rcL.Y = iy + 253
                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox25.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.Y = iy + 275
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox28.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)


                'Down to Form W-2, Federal Income Tax Withheld
                rcL.Y = iy + 300
                ' The Y 300 row holds four amounts, at X 30, 150, 300 and 450; the first two end
                ' at right edges 140 and 260.
                rcL.X = ix + 30
                C1PdfDocument1.DrawString(Replace(TextBox29.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 150
                C1PdfDocument1.DrawString(Replace(TextBox30.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)

                rcL.X = ix + 300
                C1PdfDocument1.DrawString(Replace(TextBox31.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
                rcL.X = ix + 450
                C1PdfDocument1.DrawString(Replace(TextBox32.Text, ",", ""), fmDefault, Brushes.Black, rcL, sfX)
            End If
            'Save the file
            C1PdfDocument1.Save(m_strCompanyInfo)
            StartAndWaitProcess(m_strCompanyInfo)
        Catch ex As Exception
            MsgBox("There is an error" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletes the PDF on both the success and error paths once StartAndWaitProcess has
            ' returned. The next print writes a fresh file with the same name.
            If IO.File.Exists(m_strCompanyInfo) = True Then
                My.Computer.FileSystem.DeleteFile(m_strCompanyInfo)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' LG copy: the same values printed over the year's form image, with the year-dependent code
    ''' string added.
    ''' </summary>
    Private Sub ActPrintLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintLG.Click
        Print_W_3(True)
    End Sub
    ''' <summary>
    ''' Typing filter for the amount boxes: digits, control keys such as Backspace, and the dot
    ''' pass, while everything else, including commas and minus signs, is dropped. Char.IsNumber
    ''' also admits other Unicode numeric characters, and more than one dot can be typed, so
    ''' TextaAmountBox_Leave does the real checking. Pasted text does not go through KeyPress.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox32.KeyPress, TextBox31.KeyPress, _
                                                                                                                           TextBox30.KeyPress, TextBox29.KeyPress, TextBox28.KeyPress, TextBox25.KeyPress, _
                                                                                                                           TextBox24.KeyPress, TextBox23.KeyPress, TextBox22.KeyPress, TextBox21.KeyPress, _
                                                                                                                           TextBox20.KeyPress, TextBox19.KeyPress, TextBox18.KeyPress, TextBox17.KeyPress, _
                                                                                                                           TextBox16.KeyPress, TextBox15.KeyPress, TextBox14.KeyPress
        If Char.IsNumber(e.KeyChar) _
        OrElse Char.IsControl(e.KeyChar) _
        OrElse e.KeyChar = "." Then
        Else
            ' discard the keypress 
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts the text to Decimal, rounds it to two places and shows it with thousands
    ''' separators, so 1234.5 becomes 1,234.50. Decimal.Round rounds halves to even, so 2.345 shows
    ''' 2.34 and 2.355 shows 2.36. An empty box, or text that cannot be converted such as 1.2.3,
    ''' throws and is cleared to empty.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox32.Leave, TextBox31.Leave, _
                                                                                                                                TextBox30.Leave, TextBox29.Leave, TextBox28.Leave, TextBox25.Leave, _
                                                                                                                                TextBox24.Leave, TextBox23.Leave, TextBox22.Leave, TextBox21.Leave, _
                                                                                                                                TextBox20.Leave, TextBox19.Leave, TextBox18.Leave, TextBox17.Leave, _
                                                                                                                                TextBox16.Leave, TextBox15.Leave, TextBox14.Leave
        Try
            Dim i_amount As Decimal
            ' The String-to-Decimal conversion is implicit and late bound through sender, and it
            ' parses using the current culture.
            i_amount = sender.Text
            sender.Text = Decimal.Round(i_amount, 2).ToString("#,##0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try

    End Sub
End Class
