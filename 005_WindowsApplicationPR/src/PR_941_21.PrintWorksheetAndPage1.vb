' Renders two pages of a quarterly form into C1PdfDocument1. Each method stretches a scanned form
' image over the whole page, then writes values on top of it at positions scaled from screen
' coordinates. PrintWorksheet_1 takes its values and coordinates from the Worksheet_1 collection
' and draws on the page that is already current. PrintPage_1 first starts a new page, then reads
' text, radio and check state straight from the form's controls. Both methods scale X and Y by
' separate fixed factors and hand their fonts, string format and image to m_PrintResources rather
' than disposing them.
Imports C1.Win.C1Input
Partial Friend Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox185 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox186 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The document both methods draw on. Its PageRectangle is the area each form image is
    ''' stretched over, and each DrawString lands on whichever page is current when it runs.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents C1PictureBox6 As C1.Win.C1Input.C1PictureBox

    ''' <summary>
    ''' Draws the worksheet image and the Worksheet_1 values on the current page without starting a
    ''' new one. When it runs before PrintPage_1, the worksheet and the form therefore land on
    ''' consecutive pages.
    ''' </summary>
    Private Sub PrintWorksheet_1()
        Dim FontNormal As New Font("Arial", 11)
        Dim FontAmount As New Font("Arial", 8)
        Dim Rectangle As RectangleF
        Dim Format As StringFormat
        Dim startX As Integer = 0
        Dim startY As Integer = 0

        Rectangle = C1PdfDocument1.PageRectangle
        Format = New StringFormat()
        Dim ctrlLeft As Decimal
        Dim ctrlTop As Decimal
        ' Scale factors for this worksheet: an item with Vonalhossz 500 and Vonaltav 300 lands at
        ' X 360 and Y 213.6. They differ from PrintPage_1's 0.725 and 0.713, so coordinates from
        ' one method cannot be reused in the other.
        ctrlLeft = 72 / 100
        ctrlTop = 712 / 1000

        Dim Workpicture6 As Image = Nothing
        Try
            ' A negative Y means the picture box has been scrolled up inside Panel6, so the panel
            ' is returned to its origin before printing.
            If C1PictureBox6.Bounds.Location.Y < 0 Then
                Panel6.AutoScrollPosition = New Point(0, 0)
            End If


            '2021
            If g_Year = 2021 Then
                ' Only year 2021 selects an image here; for any other g_Year, Workpicture6 keeps
                ' its Nothing value.
                Workpicture6 = My.Resources.Worksheet_1_21
            End If

            ' The image is stretched to the full page rectangle, and startX and startY are zero,
            ' so every value position below is measured from the page's top-left corner.
            C1PdfDocument1.DrawImage(Workpicture6, C1PdfDocument1.PageRectangle)

            Format.LineAlignment = StringAlignment.Center
            Rectangle = New RectangleF(startX, startY, 60, 25)
            ' Values are right-aligned and vertically centred in a 60 by 25 box whose top-left
            ' corner is the scaled item position, so a value's right edge falls 60 units right of
            ' that X.
            Format.Alignment = StringAlignment.Far

            ' Worksheet_1 is indexed from 1 to Count inclusive. An empty collection draws no
            ' values, but the image is still on the page.
            For i As Integer = 1 To Worksheet_1.Count
                Rectangle.Y = startY + Worksheet_1(i).Vonaltav * ctrlTop
                Rectangle.X = startX + Worksheet_1(i).Vonalhossz * ctrlLeft
                ' Carriage returns are removed from the value's text before drawing; any linefeed
                ' stays in the string.
                C1PdfDocument1.DrawString(Replace(Worksheet_1(i).ValueTag.ToString, vbCr, ""), FontNormal, Brushes.Black, Rectangle, Format)
            Next i
        Catch ex As Exception
            ' The boxes in Worksheet_1 are TextBoxes, which have no Vonaltav or Vonalhossz, so the
            ' loop above fails at its first box; the worksheet image stays and the print goes on.
        Finally
            ' Runs whether or not the loop threw. The image, both fonts and the format are queued
            ' on m_PrintResources instead of being disposed here, which leaves their release to
            ' the code that works through that list.
            m_PrintResources.AddRange(New IDisposable() {Workpicture6, FontNormal, FontAmount, Format})
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new page and fills it with the form image and the values of this form's own
    ''' controls. Unlike PrintWorksheet_1 it has no Catch, so any exception reaches the caller after
    ''' the Finally has queued the resources.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim FontNormal As New Font("Arial", 11)
        Dim FontAmount As New Font("Arial", 8)
        Dim Rectangle As RectangleF
        Dim Format As StringFormat
        Dim startX As Integer = 0
        Dim startY As Integer = 0

        Rectangle = C1PdfDocument1.PageRectangle
        Format = New StringFormat()
        Dim ctrlLeft As Decimal
        Dim ctrlTop As Decimal
        ' Scale factors for this page: a control at Location (400, 200) prints at X 290 and Y
        ' 142.6.
        ctrlLeft = 725 / 1000
        ctrlTop = 713 / 1000

        Dim Workpicture1 As Image = Nothing
        Try
            ' The new page must be started before DrawImage, so that the image and all values land
            ' on it and not on the page that was current before.
            C1PdfDocument1.NewPage()

            ' Controls inside an auto-scrolled panel report a Location shifted by the scroll
            ' offset. Resetting Panel1 to its origin makes the positions read below independent of
            ' how far the user has scrolled.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            '2021
            Workpicture1 = My.Resources.f941_1_21
            C1PdfDocument1.DrawImage(Workpicture1, C1PdfDocument1.PageRectangle)

            Format.LineAlignment = StringAlignment.Center
            Format.Alignment = StringAlignment.Near

            'Elsőlap-adatok kiírása
            Rectangle = New RectangleF(startX, startY, 250, 25)

            ' Heading fields go left-aligned in 250-wide boxes. TextBox1 sets the row; TextBox161
            ' to TextBox168 keep that Y and change only X, so they print on TextBox1's line
            ' whatever their own Y is.
            Rectangle.Y = startY + TextBox1.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox1.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox1.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox161.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox161.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox162.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox162.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox163.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox163.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox164.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox164.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox165.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox165.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox166.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox166.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox167.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox167.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox168.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox168.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox2.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox2.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox2.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox3.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox3.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox3.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox4.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox4.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox4.Text, FontNormal, Brushes.Black, Rectangle, Format)

            ' TextBox5 sets a row that TextBox6 and TextBox7 share, since they change only X.
            Rectangle.Y = startY + TextBox5.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox5.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox5.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox6.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox6.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox7.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox7.Text, FontNormal, Brushes.Black, Rectangle, Format)

            ' TextBox186, TextBox185 and TextBox184 likewise share one row, taken from TextBox186.
            Rectangle.Y = startY + TextBox186.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox186.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox186.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox185.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox185.Text, FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.X = startX + TextBox184.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox184.Text, FontNormal, Brushes.Black, Rectangle, Format)

            ' Marks the quarter with an X at its radio button, raised 5 units. Only values 1 to 4
            ' mark anything, so any other g_Quarter leaves all four boxes blank. The mark follows
            ' g_Quarter, not which button is checked.
            Select Case g_Quarter
                Case 1
                    Rectangle.Y = startY + RadioButton1.Location.Y * ctrlTop - 5
                    Rectangle.X = startX + RadioButton1.Location.X * ctrlLeft
                    C1PdfDocument1.DrawString("X", FontNormal, Brushes.Black, Rectangle, Format)
                Case 2
                    Rectangle.Y = startY + RadioButton2.Location.Y * ctrlTop - 5
                    Rectangle.X = startX + RadioButton2.Location.X * ctrlLeft
                    C1PdfDocument1.DrawString("X", FontNormal, Brushes.Black, Rectangle, Format)
                Case 3
                    Rectangle.Y = startY + RadioButton3.Location.Y * ctrlTop - 5
                    Rectangle.X = startX + RadioButton3.Location.X * ctrlLeft
                    C1PdfDocument1.DrawString("X", FontNormal, Brushes.Black, Rectangle, Format)
                Case 4
                    Rectangle.Y = startY + RadioButton4.Location.Y * ctrlTop - 5
                    Rectangle.X = startX + RadioButton4.Location.X * ctrlLeft
                    C1PdfDocument1.DrawString("X", FontNormal, Brushes.Black, Rectangle, Format)
            End Select

            ' The X is drawn only when the box is checked, and unlike the quarter mark it has no
            ' upward shift.
            If CheckBox1.Checked = True Then
                Rectangle.Y = startY + CheckBox1.Location.Y * ctrlTop
                Rectangle.X = startX + CheckBox1.Location.X * ctrlLeft
                C1PdfDocument1.DrawString("X", FontNormal, Brushes.Black, Rectangle, Format)
            End If

            Rectangle.Y = startY + TextBox8.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox8.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(TextBox8.Text, FontNormal, Brushes.Black, Rectangle, Format)

            ' Amounts go right-aligned in 85-wide boxes. TextBox11 fixes the column's X and the
            ' next five amounts change only Y, so they print in TextBox11's column; TextBox12
            ' starts a second column used the same way down to TextBox18. A box at X 300 has its
            ' right edge at 385.
            Rectangle = New RectangleF(startX, startY, 85, 25)
            Format.Alignment = StringAlignment.Far
            Rectangle.Y = startY + TextBox11.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox11.Location.X * ctrlLeft
            ' ConvertPrintingAmount receives the text, 2, and a flag that is True for some lines
            ' and False for others. Its effect is decided inside that function, so copy the flag
            ' that matches the line when adding rows.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox189.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox189.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox190.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox190.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox13.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox15.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox17.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox12.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox12.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox191.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox191.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox192.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox192.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox14.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox16.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox18.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            ' A wider 125 column. TextBox9, TextBox10 and TextBox19 each set their own X, and the
            ' amounts from TextBox20 to TextBox194 change only Y, so they reuse TextBox19's X.
            Rectangle = New RectangleF(startX, startY, 125, 25)
            Format.Alignment = StringAlignment.Far
            Rectangle.Y = startY + TextBox9.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox9.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox10.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox10.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox19.Location.Y * ctrlTop
            Rectangle.X = startX + TextBox19.Location.X * ctrlLeft
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox20.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox21.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox22.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox23.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox24.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox25.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox188.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox188.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox193.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox193.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)

            Rectangle.Y = startY + TextBox194.Location.Y * ctrlTop
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox194.Text, 2, True), FontNormal, Brushes.Black, Rectangle, Format)
        Finally
            ' As in PrintWorksheet_1, the image, fonts and format are queued on m_PrintResources
            ' rather than disposed here. This runs even when a draw call throws.
            m_PrintResources.AddRange(New IDisposable() {Workpicture1, FontNormal, FontAmount, Format})
        End Try
    End Sub

End Class
