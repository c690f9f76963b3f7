' Fills a printable form with company details and payroll totals, lets the user review or edit the
' values, and prints them onto a PDF page drawn over a form image from the resources. On load, the
' text boxes are filled from global settings, the company lookup and payroll sums for the calendar
' year in g_Year. Printing reads whatever the text boxes hold at that moment and draws each value
' at fixed page coordinates. It then saves the PDF under the company's folder, hands it to
' StartAndWaitProcess and deletes it. The amount boxes accept only digits, control keys and a
' decimal point while typing.
Imports C1.C1Pdf

Friend Class OR_STT_A_19
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The shared visual style is applied before the fields are filled, so every value shown at
    ''' start comes from RetrieveInfomation.
    ''' </summary>
    Private Sub OR_STT_A_19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveInfomation()

    End Sub
    ''' <summary>
    ''' Only sets starting values: Print_Form reads the text boxes rather than these sources, so any
    ''' edit the user makes before printing is what ends up on the PDF.
    ''' </summary>
    Private Sub RetrieveInfomation()

        TextBox1.Text = g_Year.ToString()
        '회사&관리자
        Dim hashCompanyInfo As Hashtable = New Hashtable
        ' RetrieveCompanyInfomation fills the table by integer keys. Only keys 0, 1, 3, 5, 6 and 7
        ' are read here.
        RetrieveCompanyInfomation(hashCompanyInfo)
        TextBox4.Text = hashCompanyInfo.Item(0)
        TextBox2.Text = hashCompanyInfo.Item(1)
        TextBox5.Text = hashCompanyInfo.Item(3)
        TextBox6.Text = hashCompanyInfo.Item(5)
        TextBox7.Text = hashCompanyInfo.Item(6)
        TextBox8.Text = hashCompanyInfo.Item(7)

        ' The state ID of type _SWTID for g_strState is what prints in the second field of the
        ' first company row.
        TextBox3.Text = GetStateID(g_strState, PR_StateIDType._SWTID)

        '급여지급대상금액&급여지급금액
        Dim datFrom As New Date(g_Year, 1, 1)
        Dim datTo As New Date(g_Year, 12, 31)
        ' Both totals cover 1 January through 31 December of g_Year. FormatNumber with 2 digits
        ' turns 1234.5 into a string such as "1,234.50", with the separators depending on regional
        ' settings.
        TextBox9.Text = FormatNumber(GetSubjectWagesForSTT(datFrom, datTo), 2)
        ' TextBox11 then starts at "0.00" and TextBox12 copies this formatted payment total. Both
        ' therefore hold two-decimal strings that Print_Form later trims.
        TextBox10.Text = FormatNumber(GetPaymentsAmountForSTT(datFrom, datTo), 2)


        '원천징수세액
        TextBox11.Text = "0.00"

        '납부세액 Text12 user input

        TextBox12.Text = TextBox10.Text


        '서명날자
        TextBox14.Text = Date.Now.ToString("MM/dd/yyyy")

    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Print_Form()
    End Sub
    Private Sub Print_Form()
        Dim strFile As String

        Dim font As Font = New Font("굴림", 12)

        ' Clears anything left from an earlier print so the new page starts empty. The Finally
        ' block clears it again.
        C1PdfDocument1.Clear()


        ' The path is built before the Try so the Finally block can check for the file and delete
        ' it even when drawing fails.
        Dim strFolder As String = g_strDatabasePath & g_strMyCompanyID & "\"

        strFile = strFolder & "OR_STT_A.pdf"

        Dim leftpos As Integer = 0
        Dim toppos As Integer = 0
        Dim r As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As StringFormat = New StringFormat()
        Dim img As Image = Nothing
        Try
            '이미지 불러오기
            img = My.Resources.OR_STT_A
            ' The image is drawn first and stretched to the full page rectangle, so every string
            ' drawn afterwards lies on top of it.
            Me.C1PdfDocument1.DrawImage(img, Me.C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' This gives a 250 by 25 box. With Near alignment and centred line alignment, the text
            ' starts at r.X and is centred vertically within the 25 units below r.Y.
            r = New RectangleF(leftpos, toppos, 250, 25)

            '사업년도
            r.X = leftpos + 120
            r.Y = toppos + 136
            With TextBox1
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(1) 제출자의 사업체명 :
            r.X = leftpos + 40
            r.Y = toppos + 172
            With TextBox2
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(2) 사업자등록번호 :
            r.X = leftpos + 310
            ' Only X changes here, so TextBox3 and TextBox4 reuse Y 172 from the row above. The
            ' same holds for the fields at Y 196, so reordering these blocks would move fields to
            ' the wrong row.
            With TextBox3
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(3) 주민(사업자)등록번호 : 
            r.X = leftpos + 450
            With TextBox4
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(4) 업태 :
            r.X = leftpos + 40
            r.Y = toppos + 196
            With TextBox5
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(5) 종목 : 
            r.X = leftpos + 310
            With TextBox6
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(6) 소재지 : 
            r.X = leftpos + 470
            With TextBox7
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(7) 전화번호 : 
            r.X = leftpos + 500
            With TextBox8
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '(8) 신고사유 - 정기신고
            If CheckBox1.Checked = True Then
                ' An "X" is drawn only for a checked box, at Y 221 or 245. If both boxes are
                ' checked, both marks print.
                r.X = leftpos + 40
                r.Y = toppos + 221
                Me.C1PdfDocument1.DrawString("X", font, Brushes.Black, r, sf)
            End If

            '(8) 신고사유 - 수정신고
            If CheckBox2.Checked = True Then
                r.X = leftpos + 40
                r.Y = toppos + 245
                Me.C1PdfDocument1.DrawString("X", font, Brushes.Black, r, sf)
            End If

            '【원천징수세액】
            '납부(신고)일자 :
            r.Y = toppos + 532
            r.X = leftpos + 315
            With TextBox14
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '위의 금액을 아래와 같이 납부(신고)합니다.
            '금융기관 :
            r.Y = toppos + 556
            r.X = leftpos + 315
            ' TextBox15 to TextBox20 are not set by RetrieveInfomation, so they print whatever the
            ' user typed, or nothing.
            With TextBox15
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '지점 : 
            r.X = leftpos + 470
            With TextBox16
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With


            '【기타납부세액】
            '납부(신고)버호 :
            r.Y = toppos + 580
            r.X = leftpos + 40
            With TextBox17
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '일자 
            r.X = leftpos + 315
            With TextBox18
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '백호
            r.X = leftpos + 470
            With TextBox19
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With
            '번호
            r.X = leftpos + 500
            With TextBox20
                Me.C1PdfDocument1.DrawString(.Text, font, Brushes.Black, r, sf)
            End With


            '금액 
            '조정대상금액
            r = New RectangleF(leftpos, toppos, 110, 25)
            ' Amounts switch to a 110-wide box with Far alignment. For example, at X 464 they end
            ' flush at 574.
            sf.Alignment = StringAlignment.Far

            r.Y = toppos + 330
            r.X = leftpos + 464
            With TextBox9
                ' Replace removes every ".00" substring. So "1,234.00" prints as "1,234", while
                ' "1,234.50" prints unchanged.
                Me.C1PdfDocument1.DrawString(.Text.Replace(".00", ""), font, Brushes.Black, r, sf)
            End With
            '급여지급금액
            r.Y = toppos + 342
            With TextBox10
                Me.C1PdfDocument1.DrawString(.Text.Replace(".00", ""), font, Brushes.Black, r, sf)
            End With

            '원천징수세액
            r.Y = toppos + 354
            With TextBox11
                Me.C1PdfDocument1.DrawString(.Text.Replace(".00", ""), font, Brushes.Black, r, sf)
            End With

            '원천징수세액 - 반기별납부환급세액(사본첨부)
            r.Y = toppos + 378
            With TextBox12
                Me.C1PdfDocument1.DrawString(.Text.Replace(".00", ""), font, Brushes.Black, r, sf)
            End With

            '납부세액
            r.Y = toppos + 390
            With TextBox13
                Me.C1PdfDocument1.DrawString(.Text.Replace(".00", ""), font, Brushes.Black, r, sf)
            End With

            C1PdfDocument1.Save(strFile)
            ' The Finally block deletes the file as soon as this call returns, so the PDF exists
            ' on disk only for the duration of StartAndWaitProcess.
            StartAndWaitProcess(strFile)

        Catch ex As System.Exception
            MsgBox("Error : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If IO.File.Exists(strFile) Then
                My.Computer.FileSystem.DeleteFile(strFile)
            End If

            ' Runs on success and failure alike, releasing the page content, the font and the
            ' resource image created above.
            C1PdfDocument1.Clear()
            font.Dispose()
            If img IsNot Nothing Then img.Dispose()

        End Try

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress, TextBox13.KeyPress, TextBox12.KeyPress, TextBox11.KeyPress, TextBox10.KeyPress
        ' A key press is rejected unless it is a digit, a control key such as backspace, or ".".
        If (Not (Char.IsNumber(e.KeyChar)) AndAlso _
            (Not (Char.IsControl(e.KeyChar)) AndAlso (e.KeyChar <> "."))) Then
            e.Handled = True
        End If
    End Sub

End Class
