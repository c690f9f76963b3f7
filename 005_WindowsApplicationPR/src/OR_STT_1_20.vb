' Builds an on-screen and printable report form on a ribbon window, with a background picture
' chosen by the global year. On load, the form fills its text boxes from the global quarter, the
' company record, the tax-office ID and amounts summed over the quarter's date range. Printing
' reads those same text boxes back and draws each one at fixed coordinates over the same
' background image in a C1 PDF document. It then saves the PDF under the company's data folder,
' hands it to StartAndWaitProcess and deletes the file afterwards. The text boxes are the only
' state shared between loading and printing, so any edits the user makes before printing appear in
' the PDF.
Imports C1.Win.C1Command
Imports C1.Win.C1Input

Imports C1.Win.C1Ribbon
Imports C1.Win.C1FlexGrid

Partial Class OR_STT_1_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only 2021 and 2020 swap the background picture; any other year keeps whatever image the
    ''' designer assigned. RetrieveInfomation runs last, after the style and picture are set.
    ''' </summary>
    Private Sub OR_STT_1_20_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '환경 설정
        Me.VisualStyle = g_ProgramVisualStyle

        Select Case g_Year
            Case 2021
                C1PictureBox1.BackgroundImage = My.Resources.OR_STT_1_21
            Case 2020
                C1PictureBox1.BackgroundImage = My.Resources.OR_STT_1_20
        End Select

        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Fills the form's boxes from the globals g_Quarter and g_Year and from the helper lookups.
    ''' Boxes it does not touch keep their designer contents, which Print_Form still prints.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim htCompanyInfo As Hashtable = New Hashtable
        Dim staPeriod As Date, endPeriod As Date

        '년도 및 분기
        Select Case g_Quarter
            ' Exactly one of the four quarter boxes gets the mark string, and a g_Quarter outside
            ' 1 to 4 leaves all four empty.
            Case 1
                TextBox1.Text = "½"
            Case 2
                TextBox2.Text = "½"
            Case 3
                TextBox3.Text = "½"
            Case 4
                TextBox4.Text = "½"
        End Select

        '법인사업자 기본 정보 조회
        Call RetrieveCompanyInfomation(htCompanyInfo)

        TextBox5.Text = htCompanyInfo(0)        '사업자번호

        '관할세무서
        Dim strStateID As String = GetStateID(g_strState, PR_StateIDType._SWTID)
        ' The company record is read by integer keys 0, 1, 3, 5, 6 and 7, so
        ' RetrieveCompanyInfomation must store its values under those keys.
        Dim intLength As Integer

        ' IsMatch is unanchored, so any ID that contains a three-character group, a dash and a
        ' two-character group is shown unchanged.
        If System.Text.RegularExpressions.Regex.IsMatch(strStateID, "[0-9|A-Z]{3}-[0-9|A-Z]{2}") = True Then
            TextBox6.Text = strStateID
        Else
            ' The length is taken before dashes and underscores are removed, so the pad width
            ' counts those separators.
            intLength = strStateID.Length

            strStateID = strStateID.Replace("-", "").Replace("_", "")

            strStateID = Space(10 - intLength) + strStateID        '10자리로

            ' Removing spaces strips the padding again, so the split below works on the bare
            ' characters: "1234567890" becomes "12345678-90", and an ID of eight characters or
            ' fewer gets a trailing dash with nothing after it.
            strStateID = strStateID.Replace(" ", "")
            TextBox6.Text = Mid(strStateID, 1, 8) + "-" + Mid(strStateID, 9)
        End If

        TextBox9.Text = htCompanyInfo(1)       '상호
        TextBox10.Text = htCompanyInfo(3)          '대표자
        TextBox11.Text = htCompanyInfo(5)            '주민번호
        TextBox12.Text = htCompanyInfo(6)
        TextBox13.Text = htCompanyInfo(7)

        ' The quarter's first month is quarter*3-2, so quarter 2 gives April 1.
        staPeriod = New Date(g_Year, g_Quarter * 3 - 2, 1)      '분기 첫날
        ' Jumping to the quarter's third month, adding a month and stepping back a day gives its
        ' last day. For quarter 2 this is June 1, then July 1, then June 30, which handles 30- and
        ' 31-day months alike.
        endPeriod = New Date(staPeriod.Year, staPeriod.Month + 2, 1).AddMonths(1).AddDays(-1)   '분기 말일

        '9. 소득지급월별 소득금액
        TextBox26.Text = FormatNumber(GetSubjectWagesForSTT(staPeriod, endPeriod), 2)                                            '총급여
        TextBox27.Text = FormatNumber(GetPaymentsAmountForSTT(staPeriod, endPeriod), 2)                               '가산세대상 소득금액 총 지급액
        ' With the third amount fixed at zero, the fourth amount is simply a copy of the formatted
        ' payments total.
        TextBox28.Text = "0"
        TextBox29.Text = TextBox27.Text


        '작성일자
        TextBox30.Text = Date.Now.ToString("yyyy년              월                  일")
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call Print_Form()
    End Sub

    ''' <summary>
    ''' Draws the text box values onto the PDF. Each DrawString reuses one rectangle whose X and Y
    ''' are moved between calls, so each value lands where the last assignment left the coordinates.
    ''' </summary>
    Private Sub Print_Form()
        Dim font_Ju As New Font("굴림체", 12)
        Dim rect As RectangleF
        Dim format As StringFormat
        Dim PDFFileName As String
        Dim file_Path As String
        Dim image As System.Drawing.Image = Nothing

        'PDF 파일 경로 및 파일 명칭
        file_Path = g_strDatabasePath & g_strMyCompanyID & "\"
        PDFFileName = file_Path & "or_stt_1_20.pdf"
        ' Clearing first discards any content left from an earlier print, so every run starts with
        ' an empty page.
        C1PdfDocument1.Clear()
        Try
            Dim PosX As Integer = 0
            Dim PosY As Integer = 0

            Select Case g_Year
                Case 2021
                    image = My.Resources.OR_STT_1_21
                Case 2020
                    image = My.Resources.OR_STT_1_20
            End Select

            ' The background is drawn before any text so that the values appear on top of the form
            ' image.
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
            rect = C1PdfDocument1.PageRectangle
            format = New StringFormat()
            ' Vertical centering inside the 25-high rectangle places each value in the middle of
            ' its row.
            format.LineAlignment = StringAlignment.Center

            '년도 및 분기 표시
            format.Alignment = StringAlignment.Near

            '년도 및 분기 X표시
            rect = New RectangleF(PosX, PosY, 300, 25)

            rect.X = PosX + 35
            rect.Y = PosY + 148
            C1PdfDocument1.DrawString(TextBox1.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 172
            C1PdfDocument1.DrawString(TextBox2.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 196
            C1PdfDocument1.DrawString(TextBox3.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 220
            C1PdfDocument1.DrawString(TextBox4.Text, font_Ju, Brushes.Black, rect, format)

            '1. 원천징수의무자
            rect.Y = PosY + 257
            C1PdfDocument1.DrawString(TextBox5.Text, font_Ju, Brushes.Black, rect, format)

            rect.X = PosX + 302
            C1PdfDocument1.DrawString(TextBox6.Text, font_Ju, Brushes.Black, rect, format)


            '5. 소득자 구분
            If CheckBox1.Checked Then
                rect.X = PosX + 35
                rect.Y = PosY + 280
                C1PdfDocument1.DrawString("●", font_Ju, Brushes.Black, rect, format)
            End If

            If CheckBox2.Checked Then
                rect.X = PosX + 35
                rect.Y = PosY + 304
                C1PdfDocument1.DrawString("●", font_Ju, Brushes.Black, rect, format)
            End If


            rect.X = PosX + 35
            rect.Y = PosY + 352
            C1PdfDocument1.DrawString(TextBox9.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 376
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox10.Text, font_Ju, Brushes.Black, rect, format)

            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox11.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 470
            C1PdfDocument1.DrawString(TextBox12.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 496
            C1PdfDocument1.DrawString(TextBox13.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 400
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox14.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox15.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 470
            C1PdfDocument1.DrawString(TextBox16.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 496
            C1PdfDocument1.DrawString(TextBox17.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 424
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox18.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox19.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 458
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox20.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox21.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 484
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox22.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox23.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 508
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox24.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 310
            C1PdfDocument1.DrawString(TextBox25.Text, font_Ju, Brushes.Black, rect, format)

            '11. 신고인적사항
            rect.Y = PosY + 664
            rect.X = PosX + 325
            C1PdfDocument1.DrawString(TextBox30.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 433
            C1PdfDocument1.DrawString(TextBox31.Text, font_Ju, Brushes.Black, rect, format)


            rect.Y = PosY + 688
            rect.X = PosX + 35
            C1PdfDocument1.DrawString(TextBox32.Text, font_Ju, Brushes.Black, rect, format)
            rect.X = PosX + 325
            C1PdfDocument1.DrawString(TextBox33.Text, font_Ju, Brushes.Black, rect, format)


            ' A 150-wide rectangle with far alignment right-aligns the amounts, so their right
            ' edge ends at X+150, which is 577 here.
            rect = New RectangleF(PosX, PosY, 150, 25)
            format.Alignment = StringAlignment.Far

            '9.소득지급월별 소득금액
            rect.Y = PosY + 544
            rect.X = PosX + 427
            C1PdfDocument1.DrawString(TextBox26.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 556
            C1PdfDocument1.DrawString(TextBox27.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 568
            C1PdfDocument1.DrawString(TextBox28.Text, font_Ju, Brushes.Black, rect, format)

            rect.Y = PosY + 580
            C1PdfDocument1.DrawString(TextBox29.Text, font_Ju, Brushes.Black, rect, format)

            ' The file name is fixed per company folder, so every print overwrites the same PDF.
            C1PdfDocument1.Save(PDFFileName)

            Call StartAndWaitProcess(PDFFileName)

        Catch ex As Exception
            MsgBox("인쇄 중 오류가 발생하였습니다." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletion happens in Finally, so the PDF is removed after a successful run and after
            ' an error, once StartAndWaitProcess has returned.
            If System.IO.File.Exists(PDFFileName) Then
                My.Computer.FileSystem.DeleteFile(PDFFileName)
            End If

            C1PdfDocument1.Clear()
            font_Ju.Dispose()
            If image IsNot Nothing Then image.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Filters keystrokes in the four amount boxes. Digits, control keys such as Backspace, and
    ''' commas pass through, and every other character is swallowed by setting Handled.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox28.KeyPress, TextBox27.KeyPress, TextBox26.KeyPress, TextBox29.KeyPress
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "," Then
        Else
            e.Handled = True
        End If
    End Sub
End Class
