' Draws one PDF page in C1PdfDocument1: a bundled background image fills the page, then text box
' values, a period mark chosen by Utility.g_Quarter and a formatted amount are placed at fixed
' coordinates on top. The left-hand fields share one rectangle whose X and Y move per field, while
' the amount uses its own right-aligned box. The image and fonts go to m_PrintResources in the
' Finally block, even if drawing throws.
Imports C1.C1Pdf

Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox


    Private Sub PrintPage_Voucher()
        Dim _FontStyle As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580194), 11)
        Dim _FontStyle1 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580220), 8)
        Dim _RectF As New RectangleF
        Dim x As Integer = 0
        Dim y As Integer = 0
        _RectF = C1PdfDocument1.PageRectangle
        Dim _StringFormat As New StringFormat()
        Dim _Image As Image = Nothing
        Try
            C1PdfDocument1.NewPage()
            ' A negative Y means the panel is scrolled down, so its scroll offset is reset to the
            ' top-left.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Drawing.Point(0, 0)
            End If
            _Image = My.Resources.f941_v_23
            ' The image is stretched to the full page rectangle, so every later coordinate is
            ' placed over this background.
            C1PdfDocument1.DrawImage(_Image, C1PdfDocument1.PageRectangle)
            ' Vertical centering places each string in the middle of its 25-unit-high box.
            _StringFormat.LineAlignment = StringAlignment.Center
            _StringFormat.Alignment = StringAlignment.Near
            ' Only X and Y change afterwards, so this 250×25 size carries to every left-hand
            ' field; the field at x 230 spans 230 to 480.
            _RectF = New RectangleF(x, y, 250, 25)                          '開票單位
            _RectF.Y = y + 605
            _RectF.X = x + 80
            C1PdfDocument1.DrawString(TextBox160.Text, _FontStyle, Brushes.Black, _RectF, _StringFormat)

            ' The four quarters form a 2×2 grid with columns at x 53 and 140 and rows at y 644 and
            ' 674; any other value draws no mark.
            Select Case Utility.g_Quarter '選擇(勾)稅款所屬期別(格式)
                Case 1
                    _RectF.Y = y + 644
                    _RectF.X = x + 53
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580246), _FontStyle, Brushes.Black, _RectF, _StringFormat) '選擇(勾)稅款所屬期別(格式)
                Case 2
                    _RectF.Y = y + 674
                    _RectF.X = x + 53
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580252), _FontStyle, Brushes.Black, _RectF, _StringFormat) '選擇(勾)稅款所屬期別(格式)
                Case 3
                    _RectF.Y = y + 644
                    _RectF.X = x + 140
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580258), _FontStyle, Brushes.Black, _RectF, _StringFormat) '選擇(勾)稅款所屬期別(格式)
                Case 4
                    _RectF.Y = y + 674
                    _RectF.X = x + 140
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580264), _FontStyle, Brushes.Black, _RectF, _StringFormat) '選擇(勾)稅款所屬期別(格式)
            End Select

            _RectF.Y = y + 635
            _RectF.X = x + 230                                              '稅款所屬年月輸出位置
            C1PdfDocument1.DrawString(TextBox159.Text, _FontStyle, Brushes.Black, _RectF, _StringFormat)

            _RectF.Y = y + 652
            C1PdfDocument1.DrawString(TextBox158.Text, _FontStyle, Brushes.Black, _RectF, _StringFormat) '稅籍編號

            _RectF.Y = y + 666
            C1PdfDocument1.DrawString(TextBox157.Text, _FontStyle, Brushes.Black, _RectF, _StringFormat) '納稅義務人單位名稱

            _RectF.Y = y + 680
            ' Three text box values are joined by two separator strings from eHJNYN113 and drawn
            ' as one line.
            C1PdfDocument1.DrawString(TextBox156.Text & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580270) & TextBox155.Text & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580278) & TextBox154.Text, _FontStyle, Brushes.Black, _RectF, _StringFormat)


            ''---列印右邊表格
            _RectF = New RectangleF(x, y, 110, 25)
            ' Far alignment right-justifies the amount, so with X at 450 and width 110 its right
            ' edge lands at 560.
            _StringFormat.Alignment = StringAlignment.Far

            _RectF.Y = y + 605
            _RectF.X = x + 450
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), _FontStyle, Brushes.Black, _RectF, _StringFormat)
        Finally
            ' This runs whether or not drawing succeeds; _Image is still Nothing if NewPage or the
            ' scroll step failed first.
            m_PrintResources.AddRange(New IDisposable() {_Image, _FontStyle, _FontStyle1})
        End Try
    End Sub


End Class
