' Fills a two-page PDF form from the values on this form by drawing text over two scanned page
' images. PrintPage_1 stretches the first image over the document's current page, then draws text
' box values, an "X" for each checked box and formatted amounts, each at a fixed offset from the
' page's top-left corner. PrintPage_2 then adds a page and does the same with the second image and
' its own controls. Both write to C1PdfDocument1 and share m_PrintResources, where each puts its
' fonts, string format and image instead of disposing them, so the objects outlive the drawing
' calls. Both also scroll their on-screen panel back to the top when it is scrolled down, which
' changes nothing in the PDF.
Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 reads indices 0 to 8, so this array needs at least 9 boxes. With fewer, the
    ''' index error stops page one and is reported by ActPrint_Click.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox
    ''' <summary>
    ''' PrintPage_2 reads indices 0 to 4 of this array, so it needs at least 5 boxes. With fewer,
    ''' the index error stops page two after its earlier fields are drawn, and the error is passed
    ''' on like any other drawing error.
    ''' </summary>
    Dim myTextBoxArray4() As TextBox

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Of the two pages, only PrintPage_2 reads the controls declared from here through TextBox29.
    ''' PrintPage_1 uses none of them.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PrintPage_1 reads only this box's location, to decide whether Panel1 must be scrolled back
    ''' to the top.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox

    ''' <summary>
    ''' Draws page one onto the PDF's current page and never calls NewPage, so it must run before
    ''' PrintPage_2. Every position is a fixed offset in PDF page units measured against the scanned
    ''' background. Any exception stops drawing at that point and is passed on to ActPrint_Click,
    ''' which reports it and saves no partly drawn form.
    ''' </summary>
    Private Sub PrintPage_1()

        ' New font objects are made on each call and are never disposed here. The Finally block
        ' hands them to m_PrintResources, because the PDF still uses them after this method
        ' returns.
        Dim prFont11 As Font = New Font(Cons_StringFormat.TMsFont, 11)
        Dim prFont8 As Font = New Font(Cons_StringFormat.TMsFont, 8)

        Dim prAreaSize, prPrintRange As RectangleF

        ' Every position below is this origin plus a fixed offset, so changing prx or pry shifts
        ' the whole page of text at once. With both at zero the offsets are absolute page
        ' coordinates.
        Dim prx As Integer = 0
        Dim pry As Integer = 0
        prAreaSize = Me.C1PdfDocument1.PageRectangle
        Dim prStringFormat As New StringFormat
        Dim prString As String = String.Empty

        Dim objImg As Image = Nothing
        Try
            ' If loading the resource throws, objImg is still Nothing when the Finally block adds
            ' it to m_PrintResources.
            objImg = My.Resources._26_f940_1

            ' 用圖片設定來畫底圖
            Dim Picture_Location As Point = C1PictureBox1.Bounds.Location
            ' A child of an auto-scrolling panel gets a negative Y once the panel is scrolled
            ' down. This moves the panel back to the top and only affects the screen.
            If Picture_Location.Y < 0 Then Panel1.AutoScrollPosition = New Point(0, 0)
            ' The image is stretched to the full page rectangle, but the text offsets are fixed
            ' numbers. If the page size changes, the image scales with it and the text does not,
            ' so the two drift apart.
            C1PdfDocument1.DrawImage(objImg, Me.C1PdfDocument1.PageRectangle)

            ' Every text box is 25 units high and centred vertically, so a box placed at Y 60 puts
            ' the middle of the text at about 72.5.
            prStringFormat.LineAlignment = StringAlignment.Center
            prStringFormat.Alignment = StringAlignment.Near

            '第1層
            prPrintRange = New RectangleF(prx, pry, 250, 25)
            ' The nine ID boxes share this row. Each box is drawn at its own X, with gaps of about
            ' 25 units except the 38-unit gap between 184 and 222. The whole Text of each box is
            ' drawn in a 250-wide area, so more than one character in a box runs on to the right
            ' over the next cell.
            prPrintRange.Y = pry + 60
            '身分證字號
            prPrintRange.X = prx + 159
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 184
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 222
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 248
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 274
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 298
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 324
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 350
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 376
            Me.C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            ' The birth date fields use Y = mSixTop + mSixCC * n, which puts year, month and day
            ' at 85, 110 and 135. X moves left down the rows, from 145 to 120 to 85.
            Dim mSixTop As Double = 85
            Dim mSixCC As Double = 25
            '出生日期年
            prPrintRange.Y = pry + mSixTop
            prPrintRange.X = prx + 145
            Me.C1PdfDocument1.DrawString(TextBox2.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '出生日期月
            prPrintRange.Y = pry + mSixTop + mSixCC * 1
            prPrintRange.X = prx + 120
            Me.C1PdfDocument1.DrawString(TextBox3.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '出生日期日
            prPrintRange.Y = pry + mSixTop + mSixCC * 2
            prPrintRange.X = prx + 85
            Me.C1PdfDocument1.DrawString(TextBox4.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            ' The contact row starts at Y 170. The home phone is at X 85, and the two mobile parts
            ' are at 280 and 322 on the same row.
            mSixTop = 170
            mSixCC = 25
            '聯絡電話
            prPrintRange.Y = pry + mSixTop
            prPrintRange.X = prx + 85
            Me.C1PdfDocument1.DrawString(TextBox5.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '行動電話
            prPrintRange.X = prx + 280
            Me.C1PdfDocument1.DrawString(TextBox6.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 322
            Me.C1PdfDocument1.DrawString(TextBox7.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            '是否為原住民CheckBox
            If CheckBox66.Checked Then
                prPrintRange.Y = pry + 86
                prPrintRange.X = prx + 429
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '所得稅款＄CheckBox
            If CheckBox67.Checked Then
                prPrintRange.Y = pry + 102
                prPrintRange.X = prx + 429
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '全年各類所得資料CheckBox
            If CheckBox68.Checked Then
                prPrintRange.Y = pry + 117
                prPrintRange.X = prx + 429
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '執行業務者所得查復單CheckBox
            If CheckBox69.Checked Then
                prPrintRange.Y = pry + 138
                prPrintRange.X = prx + 429
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '扣繳單位統一編號CheckBox
            If CheckBox6.Checked Then
                ' CheckBox6 and CheckBox7 sit on Y 706, the same row as the TextBox248 characters,
                ' at X 333 and 390.
                prPrintRange.Y = pry + 706
                prPrintRange.X = prx + 333
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '營利事業統一編號CheckBox
            If CheckBox7.Checked Then
                prPrintRange.Y = pry + 706
                prPrintRange.X = prx + 390
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            ' An empty box skips the row. Otherwise each character goes in its own box at a
            ' 14-unit pitch: for "A1B", the characters land at X 135, 149 and 163. Nothing limits
            ' the length, so a long value keeps going to the right across the form.
            If TextBox248.Text.Length > 0 Then
                prPrintRange.Y = pry + 706
                prPrintRange.X = prx + 135
                For i As Long = 0 To TextBox248.Text.LongCount - 1
                    prString = TextBox248.Text.Substring(CInt(i), 1)
                    prPrintRange.X = prx + 135 + 14 * i
                    Me.C1PdfDocument1.DrawString(prString, prFont11, Brushes.Black, prPrintRange, prStringFormat)
                Next
                ' This puts X back at the row start after the loop. Every later field sets its own
                ' X before drawing.
                prPrintRange.X = prx + 135
            End If

            ' Same per-character layout as TextBox248, one row lower at Y 720. That is 14 units
            ' down, the same as the character pitch.
            If TextBox249.Text.Length > 0 Then
                prPrintRange.Y = pry + 720
                prPrintRange.X = prx + 135
                For i As Long = 0 To TextBox249.Text.LongCount - 1
                    prString = TextBox249.Text.Substring(CInt(i), 1)
                    prPrintRange.X = prx + 135 + 14 * i
                    Me.C1PdfDocument1.DrawString(prString, prFont11, Brushes.Black, prPrintRange, prStringFormat)
                Next
                prPrintRange.X = prx + 135
            End If

            '第2層電話國碼
            prPrintRange.Y = pry + 265
            ' The country code and area code share Y 265, at X 460 and 495. The HOME and OFFICE
            ' marks below sit in the same right-hand column, at X 457.
            prPrintRange.X = prx + 460
            Me.C1PdfDocument1.DrawString(TextBox8.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第2層電話區碼
            prPrintRange.X = prx + 495
            Me.C1PdfDocument1.DrawString(TextBox9.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第2層電話 HOME
            If CheckBox1.Checked Then
                prPrintRange.Y = pry + 284
                prPrintRange.X = prx + 457
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第2層電話 OFFICE
            If CheckBox16.Checked Then
                prPrintRange.Y = pry + 308
                prPrintRange.X = prx + 457
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '第2層給付種類 06
            If CheckBox18.Checked Then
                ' The payment-type marks form a grid of two rows, Y 384 and 396, and three
                ' columns, X 160, 312 and 435. Types 06, 17 and 90 are on the first row; 91 and 92
                ' are on the second.
                prPrintRange.Y = pry + 384
                prPrintRange.X = prx + 160
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第2層給付種類 17
            If CheckBox20.Checked Then
                prPrintRange.Y = pry + 384
                prPrintRange.X = prx + 312
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第2層給付種類 90
            If CheckBox22.Checked Then
                prPrintRange.Y = pry + 384
                prPrintRange.X = prx + 435
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第2層給付種類 91
            If CheckBox17.Checked Then
                prPrintRange.Y = pry + 396
                prPrintRange.X = prx + 160
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第2層給付種類 92
            If CheckBox19.Checked Then
                prPrintRange.Y = pry + 396
                prPrintRange.X = prx + 312
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '是否為高齡者
            If CheckBox2.Checked Then
                prPrintRange.Y = pry + 688
                prPrintRange.X = prx + 478
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            If CheckBox3.Checked Then
                prPrintRange.Y = pry + 688
                prPrintRange.X = prx + 536
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If


            ' From here on, amounts go in 110-wide boxes with Far alignment, so each value ends at
            ' X + 110. At X 316, the amount ends at 426; at X 458, it ends at 568. The Far setting
            ' stays in force to the end of the method.
            prPrintRange = New RectangleF(prx, pry, 110, 25)
            prStringFormat.Alignment = StringAlignment.Far

            '第2層給付金額
            prPrintRange.X = prx + 316
            prPrintRange.Y = pry + 364
            ' Each amount is drawn as the string ConvertPrintingAmount returns for the box text,
            ' always with the arguments 2 and False. The raw Text is never drawn.
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第2層受分配者課稅所得
            prPrintRange.Y = pry + 416
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第2層
            prPrintRange.X = prx + 458
            ' Ten amounts are stacked in the X 458 column, from Y 345 down to 660, with uneven row
            ' gaps that follow the background.
            prPrintRange.Y = pry + 345
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 435
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 456
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 478
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 516
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 544
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 566
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 600
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 620
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 660
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            ' This last amount moves left to X 295, so it ends at 405, left of the main amount
            ' column.
            prPrintRange.X = prx + 295
            prPrintRange.Y = pry + 684
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)

        Finally
            ' This runs whether drawing finished or stopped part-way, so everything created before
            ' a failure still reaches the list. objImg is Nothing here if its resource failed to
            ' load.
            m_PrintResources.AddRange(New IDisposable() {objImg, prStringFormat, prFont11, prFont8})
        End Try

    End Sub

    ''' <summary>
    ''' Starts a new PDF page and draws page two on it, so it must run after PrintPage_1 has
    ''' finished. Each call adds one more page. Errors are handled the same way as on page one:
    ''' drawing stops where it failed and the error is passed on to ActPrint_Click.
    ''' </summary>
    Private Sub PrintPage_2()

        ' As on page one, these are new objects made on each call, and they are released only
        ' through m_PrintResources.
        Dim prFont11 As Font = New Font(Cons_StringFormat.TMsFont, 11)
        Dim prFont8 As Font = New Font(Cons_StringFormat.TMsFont, 8)

        Dim prAreaSize, prPrintRange As RectangleF

        Dim prx As Integer = 0
        Dim pry As Integer = 0
        prAreaSize = Me.C1PdfDocument1.PageRectangle
        Dim prStringFormat As New StringFormat

        Dim objImg As Image = Nothing
        Try
            ' Loading happens before NewPage, so a failed load leaves the page count as it was.
            objImg = My.Resources._26_f940_2

            ' The new page is added only after the background resource has loaded. If loading
            ' fails, no empty page is appended.
            Me.C1PdfDocument1.NewPage()

            ' 用圖片設定來畫底圖
            Dim Picture_Location As Point = C1PictureBox2.Bounds.Location
            ' Same scroll reset as on page one, for the second panel and its picture box.
            If Picture_Location.Y < 0 Then Panel2.AutoScrollPosition = New Point(0, 0)
            ' DrawImage targets the page NewPage just added, so page one's drawing is left as it
            ' was.
            C1PdfDocument1.DrawImage(objImg, Me.C1PdfDocument1.PageRectangle)

            prStringFormat.LineAlignment = StringAlignment.Center
            prStringFormat.Alignment = StringAlignment.Near

            '第3層
            prPrintRange = New RectangleF(prx, pry, 250, 25)
            ' The payer name and the responsible person share Y 52, at X 50 and 420.
            prPrintRange.Y = pry + 52
            '所得給付人-單位名稱
            prPrintRange.X = prx + 50
            Me.C1PdfDocument1.DrawString(TextBox29.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '所得給付人-負責人姓名
            prPrintRange.X = prx + 420
            Me.C1PdfDocument1.DrawString(TextBox30.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            '給付淨額超過起扣點免填CheckBox
            If CheckBox4.Checked Then
                prPrintRange.Y = pry + 280
                prPrintRange.X = prx + 60
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '經填報書面查核或申請合併找免後續查核CheckBox
            If CheckBox5.Checked Then
                prPrintRange.Y = pry + 320
                prPrintRange.X = prx + 60
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If

            '第3層單位統一編號
            prPrintRange.Y = pry + 280
            prPrintRange.X = prx + 262
            Me.C1PdfDocument1.DrawString(TextBox36.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層服務處所或電話
            prPrintRange.X = prx + 430
            Me.C1PdfDocument1.DrawString(TextBox37.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層投保單位
            prPrintRange.Y = pry + 305
            ' The five boxes of myTextBoxArray4 go on Y 305 at X 435, 462, 490, 520 and 548. Each
            ' box's whole Text is drawn at its own position.
            prPrintRange.X = prx + 435
            Me.C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 462
            Me.C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 490
            Me.C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 520
            Me.C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 548
            Me.C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            '第3層所得人-戶籍地址
            prPrintRange.Y = pry + 408
            ' The address lines step down from Y 408 to 433 to 460. The contact phone below is at
            ' Y 463 but far left, at X 120, so it does not overlap the mailing address at X 430.
            prPrintRange.X = prx + 385
            Me.C1PdfDocument1.DrawString(TextBox39.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人、戶長
            prPrintRange.Y = pry + 433
            prPrintRange.X = prx + 385
            Me.C1PdfDocument1.DrawString(TextBox40.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人-通訊地址
            prPrintRange.Y = pry + 460
            prPrintRange.X = prx + 430
            Me.C1PdfDocument1.DrawString(TextBox41.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人-聯絡電話
            prPrintRange.Y = pry + 463
            prPrintRange.X = prx + 120
            Me.C1PdfDocument1.DrawString(TextBox42.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            '外僑永久居留證号碼NCheckBox
            If CheckBox11.Checked Then
                ' The mark goes at X 562 on Y 505, near the right edge of the page.
                prPrintRange.Y = pry + 505
                prPrintRange.X = prx + 562
                Me.C1PdfDocument1.DrawString("X", prFont11, Brushes.Black, prPrintRange, prStringFormat)
            End If
            '第3層所得人-所得項目及所得額
            prPrintRange.Y = pry + 543
            ' These income and deduction values are drawn left-aligned as typed, with no
            ' ConvertPrintingAmount, unlike the amounts at the end of the method. They use columns
            ' at X 150, 315 and 455, on rows Y 543 to 650.
            prPrintRange.X = prx + 150
            Me.C1PdfDocument1.DrawString(TextBox43.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 455
            Me.C1PdfDocument1.DrawString(TextBox52.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.Y = pry + 572
            prPrintRange.X = prx + 455
            Me.C1PdfDocument1.DrawString(TextBox51.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人-其他扣除額赡養費
            prPrintRange.Y = pry + 600
            prPrintRange.X = prx + 150
            Me.C1PdfDocument1.DrawString(TextBox44.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 455
            Me.C1PdfDocument1.DrawString(TextBox50.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人-其他扣除額捐贈
            prPrintRange.Y = pry + 625
            prPrintRange.X = prx + 150
            Me.C1PdfDocument1.DrawString(TextBox45.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 455
            Me.C1PdfDocument1.DrawString(TextBox49.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '第3層所得人-可扣抵稅額率及計算稅額
            prPrintRange.Y = pry + 650
            prPrintRange.X = prx + 150
            Me.C1PdfDocument1.DrawString(TextBox46.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 315
            Me.C1PdfDocument1.DrawString(TextBox47.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)
            prPrintRange.X = prx + 455
            Me.C1PdfDocument1.DrawString(TextBox48.Text, prFont11, Brushes.Black, prPrintRange, prStringFormat)

            ' The summary amounts switch to 110-wide right-aligned boxes. At X 350, each value
            ' ends at 460.
            prPrintRange = New RectangleF(prx, pry, 110, 25)
            prStringFormat.Alignment = StringAlignment.Far

            '所得總額
            prPrintRange.X = prx + 350
            prPrintRange.Y = pry + 115
            ' The five summary amounts sit 25 units apart, at Y 115, 140, 165, 190 and 215. Each
            ' goes through ConvertPrintingAmount with the same arguments used on page one.
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '所得淨額
            prPrintRange.Y = pry + 140
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '免扣繳額度
            prPrintRange.Y = pry + 165
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '稅率
            prPrintRange.Y = pry + 190
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)
            '扣繳稅額
            prPrintRange.Y = pry + 215
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox35.Text, 2, False), prFont11, Brushes.Black, prPrintRange, prStringFormat)

        Finally
            ' As on page one, this adds the resources whether drawing finished or failed. objImg
            ' is Nothing if the page-two resource failed to load.
            m_PrintResources.AddRange(New IDisposable() {objImg, prStringFormat, prFont11, prFont8})
        End Try

    End Sub

End Class
