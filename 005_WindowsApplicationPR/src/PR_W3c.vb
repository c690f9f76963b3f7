''' <summary>
''' Window that fills a one-page PDF overlay from its own controls and opens it. On load it writes
''' g_Year into the caption and TextBox9, fills the company boxes from RetrieveCompanyInfomation,
''' builds myTextBoxArray and checks RadioButton1. That button's handler fills the array and
''' m_strEmployeeCount through RetrieveInformationFrom_W2. ActPrint_Click clears C1PdfDocument1 and
''' has Print_Overlay_W3c draw each control's text, or an "x" mark, at a position scaled from the
''' control's form location. It then saves the PDF, passes it to StartAndWaitProcess and deletes it.
''' </summary>
Class PR_W3c
    ''' <summary>
    ''' The nineteen boxes TextBox14 to TextBox32, handed to RetrieveInformationFrom_W2 whenever a
    ''' radio button becomes checked; it is Nothing until PR_W3c_Load assigns it.
    ''' </summary>
    Private myTextBoxArray() As TextBox
    ''' <summary>
    ''' Employee count passed to RetrieveInformationFrom_W2 along with the array, then copied into
    ''' TextBox2 by every radio button's CheckedChanged handler; starts empty.
    ''' </summary>
    Private m_strEmployeeCount As String = String.Empty

    ''' <summary>
    ''' Copies company details into the header boxes from a Hashtable that RetrieveCompanyInfomation
    ''' fills, read here by integer keys.
    ''' </summary>
    Private Sub RetrieveInfomation_W3c()
        Try
            Dim myRetrieveInfo As Collections.Hashtable = New Collections.Hashtable
            ' The table is created empty and filled by this call, so the reads below depend only
            ' on the keys the call stores.
            Call RetrieveCompanyInfomation(myRetrieveInfo)

            Me.TextBox1.Text = myRetrieveInfo(0)
            Me.TextBox10.Text = myRetrieveInfo(1)
            Me.TextBox11.Text = myRetrieveInfo(2)
            Me.TextBox12.Text = myRetrieveInfo(3)
            ' Three entries are joined with commas into one box, e.g. entries 5, 6 and 7 holding
            ' "A", "B" and "C" give "A,B,C".
            Me.TextBox13.Text = myRetrieveInfo(5) + "," + myRetrieveInfo(6) + "," + myRetrieveInfo(7)

        Catch ex As Exception
            ' Any failure, including one inside the retrieval call, is shown in a message box and
            ' not rethrown; boxes assigned before the failure keep their new text.
            MsgBox("读取公司信息时发生错误：" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
       Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the year and company boxes are filled first, then the text box array is
    ''' built, and only then is RadioButton1 checked, because checking it runs a handler that passes
    ''' myTextBoxArray on.
    ''' </summary>
    Private Sub PR_W3c_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.Text = Me.Text + "" + g_Year.ToString + ""
        '//***更改报表标头
        TextBox9.Text = g_Year.ToString  '//***year

        Call RetrieveInfomation_W3c()

        ' RetrieveInformationFrom_W2 receives the boxes in this order, TextBox14 first and
        ' TextBox32 last, so reordering entries changes the order that call sees.
        Me.myTextBoxArray = New System.Windows.Forms.TextBox() {Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, _
                                                                Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, _
                                                                Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32}

        ' If RadioButton1 was not already checked, this raises RadioButton1_CheckedChanged, which
        ' loads the array and TextBox2 for the first time; it must stay after the array is built.
        RadioButton1.Checked = True

    End Sub

    ''' <summary>
    ''' Builds, shows and removes the PDF in one pass on every click.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        ' Clearing first keeps drawings from an earlier click from piling up, because the same
        ' document object is reused each time.
        C1PdfDocument1.Clear()
        ' Drawing errors are caught and shown inside Print_Overlay_W3c, so the save below still
        ' runs with whatever was drawn before the failure.
        Call Print_Overlay_W3c()

        Dim myPdfName As String
        ' The file name is built from the database path and the company ID, so each company always
        ' prints to the same fixed path.
        Dim myPdfPath As String = g_strDatabasePath + g_strMyCompanyID + ""

        myPdfName = myPdfPath + ""
        Try

            C1PdfDocument1.Save(myPdfName)
            StartAndWaitProcess(myPdfName)
        Catch ex As Exception
            MsgBox("生成PDF发生错误：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally deletes the PDF whether the save or StartAndWaitProcess succeeded or
            ' threw, so no file is left at that path afterwards; the Exists check avoids the error
            ' DeleteFile raises when Save failed before creating the file.
            If IO.File.Exists(myPdfName) = True Then
                My.Computer.FileSystem.DeleteFile(myPdfName)
            End If
            ' Runs even when Save throws, so each click's fonts and format are released.
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts and format the overlay draws with. The document reads them until it is saved, so
    ' ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Places each control's text at its form location multiplied by DisplacementX and
    ''' DisplacementY, so moving a control in the designer moves its value on the page. Boxes
    ''' sharing a printed row set oRect.Y once and then change only oRect.X, so later boxes in that
    ''' row reuse the first box's Y.
    ''' </summary>
    Private Sub Print_Overlay_W3c()
        ' The 11-point font draws field text and the 8-point font draws the check marks.
        Dim oFont As New Font("", 11)
        Dim oFont2 As New Font("", 8)
        ' Both offsets stay zero here; they are added to every position, so a non-zero value would
        ' shift the whole overlay.
        Dim Increase_Space As Integer = 0
        Dim Increase_Vertical = 0
        Dim oRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()

        ' Scale from form location to page position; e.g. a box at X 200, Y 300 is drawn at 200 ×
        ' 0.725 = 145 and 300 × 0.71 = 213.
        Dim DisplacementX As Decimal = 0.725D
        Dim DisplacementY As Decimal = 0.71D

        Try
            With C1PictureBox1
                ' In a scrolled WinForms auto-scroll panel, child Location values move with the
                ' scroll, so the panel is returned to the origin before any Location is read;
                ' otherwise every printed field would be offset by the scroll distance.
                If .Bounds.Location.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                    SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
                End If

                ' Text is centred vertically in the 25-high rectangle and starts at its left edge.
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                ' The 1000-wide rectangle leaves room for long text; below, only X and Y change
                ' until the narrow rectangle is set up.
                oRect = New RectangleF(Increase_Space, Increase_Vertical, 1000, 25)

                oRect.Y = Increase_Vertical + TextBox9.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox9.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox9.Text, oFont, Brushes.Black, oRect, sf)

                ' TextBox26 is drawn on TextBox9's row, using TextBox9's Y.
                oRect.X = Increase_Space + TextBox26.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox26.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox10.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox10.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox10.Text, oFont, Brushes.Black, oRect, sf)

                ' TextBox11 to TextBox13 keep TextBox10's X and only move down, so they print
                ' left-aligned under it.
                oRect.Y = Increase_Vertical + TextBox11.Location.Y * DisplacementY

                C1PdfDocument1.DrawString(TextBox11.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox12.Location.Y * DisplacementY

                C1PdfDocument1.DrawString(TextBox12.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox13.Location.Y * DisplacementY

                C1PdfDocument1.DrawString(TextBox13.Text, oFont, Brushes.Black, oRect, sf)


                ' Exactly one "x" is drawn for the radio group; when none of RadioButton1 to
                ' RadioButton3 is checked, the Else branch marks RadioButton4's position without
                ' testing it.
                If RadioButton1.Checked = True Then
                    ' The mark is lifted 5 units above the scaled Y; e.g. a button at Y 100 gives
                    ' 100 × 0.71 − 5 = 66.
                    oRect.Y = Increase_Vertical + RadioButton1.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + RadioButton1.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                ElseIf RadioButton2.Checked = True Then
                    oRect.Y = Increase_Vertical + RadioButton2.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + RadioButton2.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                ElseIf RadioButton3.Checked = True Then
                    oRect.Y = Increase_Vertical + RadioButton3.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + RadioButton3.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                Else
                    oRect.Y = Increase_Vertical + RadioButton4.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + RadioButton4.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                ' Each checked box gets its own "x" at its scaled location, lifted by 5 like the
                ' radio marks; unchecked boxes print nothing.
                If CheckBox8.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox8.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox8.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                If CheckBox9.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox9.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox9.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                If CheckBox10.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox10.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox10.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If


                If CheckBox11.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox11.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox11.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                If CheckBox12.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox12.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox12.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If


                If CheckBox13.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox13.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox13.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                ' TextBox2, which holds the employee count set by the radio handlers, shares its
                ' row with TextBox34 to TextBox36.
                oRect.Y = Increase_Vertical + TextBox2.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox2.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox2.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox34.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox34.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox35.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox35.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox36.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox36.Text, oFont, Brushes.Black, oRect, sf)

                ' TextBox1, filled from company data on load, heads a row with TextBox3 and
                ' TextBox27.
                oRect.Y = Increase_Vertical + TextBox1.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox1.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox1.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox3.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox3.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox27.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox27.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox4.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox4.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox4.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox25.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox25.Text, oFont, Brushes.Black, oRect, sf)

                ' CheckBox1 and CheckBox3 follow the same mark rule as the earlier check boxes.
                If CheckBox1.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox1.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox1.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                If CheckBox3.Checked = True Then
                    oRect.Y = Increase_Vertical + CheckBox3.Location.Y * DisplacementY - 5
                    oRect.X = Increase_Space + CheckBox3.Location.X * DisplacementX
                    C1PdfDocument1.DrawString("x", oFont2, Brushes.Black, oRect, sf)
                End If

                oRect.Y = Increase_Vertical + C1DateEdit2.Location.Y * DisplacementY
                oRect.X = Increase_Space + C1DateEdit2.Location.X * DisplacementX
                ' The date edit's displayed text is printed as shown, not a separately formatted
                ' date value.
                C1PdfDocument1.DrawString(C1DateEdit2.Text.ToString + "", oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox33.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox33.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox33.Text, oFont, Brushes.Black, oRect, sf)

                ' c1DateEdit1 prints on TextBox33's row, since oRect.Y is left unchanged.
                oRect.X = Increase_Space + c1DateEdit1.Location.X * DisplacementX
                C1PdfDocument1.DrawString(c1DateEdit1.Text.ToString + "", oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox5.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox5.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox5.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox7.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox7.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox6.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox6.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox6.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox8.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox8.Text, oFont, Brushes.Black, oRect, sf)

                ' From here the rectangle is 85 wide and text is right-aligned, so each value ends
                ' 85 units after its control's scaled X; e.g. a box at X 400 starts at 290 and its
                ' text ends at 375.
                oRect = New RectangleF(Increase_Space, Increase_Vertical, 85, 25)
                sf.Alignment = StringAlignment.Far

                oRect.Y = Increase_Vertical + TextBox37.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox37.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox37.Text, oFont, Brushes.Black, oRect, sf)

                ' Values now alternate between TextBox37 to TextBox52 and boxes from
                ' myTextBoxArray, mostly two pairs per row; TextBox25 to TextBox27, though in that
                ' array, were drawn earlier left-aligned in the wide rectangle.
                oRect.X = Increase_Space + TextBox14.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox14.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox38.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox38.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox15.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox15.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox39.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox39.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox39.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox16.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox16.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox40.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox40.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox17.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox17.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox41.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox41.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox41.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox18.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox18.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox42.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox42.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox19.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox19.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox43.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox43.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox43.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox20.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox20.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox44.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox44.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox21.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox21.Text, oFont, Brushes.Black, oRect, sf)

                ' This row holds a single pair, TextBox45 and TextBox22.
                oRect.Y = Increase_Vertical + TextBox45.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox45.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox45.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox22.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox22.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox46.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox46.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox46.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox23.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox23.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox47.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox47.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox24.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox24.Text, oFont, Brushes.Black, oRect, sf)

                ' TextBox48 and TextBox28 also form a single-pair row.
                oRect.Y = Increase_Vertical + TextBox48.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox48.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox48.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox28.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox28.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox49.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox49.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox49.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox29.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox29.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox50.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox50.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox30.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox30.Text, oFont, Brushes.Black, oRect, sf)

                oRect.Y = Increase_Vertical + TextBox51.Location.Y * DisplacementY
                oRect.X = Increase_Space + TextBox51.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox51.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox31.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox31.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox52.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox52.Text, oFont, Brushes.Black, oRect, sf)

                oRect.X = Increase_Space + TextBox32.Location.X * DisplacementX
                C1PdfDocument1.DrawString(TextBox32.Text, oFont, Brushes.Black, oRect, sf)

            End With
        Catch ex As Exception
            ' An error stops drawing at the failing field and is shown, not rethrown; fields
            ' already drawn stay on the page, and ActPrint_Click still saves it.
            MsgBox("在表格上打印数据发生错误：" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Added in Finally so the fonts and format are queued for disposal after a failed draw
            ' as well as a successful one.
            m_PrintResources.AddRange(New IDisposable() {oFont, oFont2, sf})
        End Try
    End Sub

    Private Sub PR_W3c_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Windows.Forms.SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked; only checking
    ''' reloads the array and count through RetrieveInformationFrom_W2, but TextBox2 is refreshed
    ''' from m_strEmployeeCount either way.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, Me.myTextBoxArray, Me.m_strEmployeeCount)
        End If
        Me.TextBox2.Text = Me.m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same pattern as RadioButton1_CheckedChanged, passing PR_EmployeeType._942.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._942, Me.myTextBoxArray, Me.m_strEmployeeCount)
        End If
        Me.TextBox2.Text = Me.m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same pattern, passing PR_EmployeeType._943.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._943, Me.myTextBoxArray, Me.m_strEmployeeCount)
        End If
        Me.TextBox2.Text = Me.m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same pattern for RadioButton4, the button the overlay marks when no other radio button is
    ''' checked.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, Me.myTextBoxArray, Me.m_strEmployeeCount)
        End If
        Me.TextBox2.Text = Me.m_strEmployeeCount
    End Sub
End Class
