' Fills one PDF page for form PR_941_26 by drawing a scanned form image and then writing the
' form's text-box values over it at fixed page coordinates. PrintPage_4 starts a new page on
' C1PdfDocument1, picks the background image by g_Year and marks the quarter from g_Quarter. The
' image, fonts and string format are added to m_PrintResources instead of being disposed here.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf.Fields
Imports C1.C1Pdf
Imports C1.C1Pdf.Text


Partial Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox

    Private Sub PrintPage_4()

        Dim fntData_11 As New Font("Arial", 11)
        Dim fntSmall As New Font("Arial", 8)
        Dim rc As RectangleF
        Dim _x As Integer = 0
        Dim _y As Integer = 0
        rc = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim img As Image = Nothing
        Try

            C1PdfDocument1.NewPage()

            ' When the picture box has been scrolled upward inside Panel4, the panel is scrolled
            ' back to the top.
            If C1PictureBox4.Bounds.Location.Y < 0 Then Panel4.AutoScrollPosition = New System.Drawing.Point(0, 0)

            ' Only 2026 and 2027 load an image; any other year leaves img as Nothing.
            Select Case g_Year
                Case 2026
                    img = Image.FromFile(g_strPayrollImagePath & "PR_941_26.jpg")
                Case 2027
                    img = Image.FromFile(g_strPayrollImagePath & "PR_941_27.jpg")
            End Select

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Text is centred vertically in each 25-point-high rectangle, so a value placed at Y
            ' 605 has its middle at 617.5.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rc = New RectangleF(_x, _y, 250, 25)
            rc.Y = _y + 605
            rc.X = _x + 80
            C1PdfDocument1.DrawString(TextBox160.Text, fntData_11, Brushes.Black, rc, sf)

            ' The quarter box is a two-by-two grid: quarters 1 and 3 use row 644, quarters 2 and 4
            ' use row 674, and the first two quarters sit at X 53 while the last two sit at X 140.
            ' Any other value draws no mark.
            Select Case g_Quarter
                Case 1
                    rc.Y = _y + 644
                    rc.X = _x + 53
                    C1PdfDocument1.DrawString("X", fntData_11, Brushes.Black, rc, sf)
                Case 2
                    rc.Y = _y + 674
                    rc.X = _x + 53
                    C1PdfDocument1.DrawString("X", fntData_11, Brushes.Black, rc, sf)
                Case 3
                    rc.Y = _y + 644
                    rc.X = _x + 140
                    C1PdfDocument1.DrawString("X", fntData_11, Brushes.Black, rc, sf)
                Case 4
                    rc.Y = _y + 674
                    rc.X = _x + 140
                    C1PdfDocument1.DrawString("X", fntData_11, Brushes.Black, rc, sf)
            End Select

            ' These values share X 230 and stack downward at Y 635, 652, 666 and 680.
            rc.Y = _y + 635
            rc.X = _x + 230
            C1PdfDocument1.DrawString(TextBox159.Text, fntData_11, Brushes.Black, rc, sf)
            rc.Y = _y + 652
            C1PdfDocument1.DrawString(TextBox158.Text, fntData_11, Brushes.Black, rc, sf)
            rc.Y = _y + 666
            C1PdfDocument1.DrawString(TextBox157.Text, fntData_11, Brushes.Black, rc, sf)
            rc.Y = _y + 680
            ' The three values are joined with single spaces, so any empty box still leaves its
            ' spaces in the line.
            C1PdfDocument1.DrawString(TextBox156.Text & " " & TextBox155.Text & " " & TextBox154.Text, fntData_11, Brushes.Black, rc, sf)

            ' The 110-wide rectangle is right-aligned, so the amount ends at X 560 (450 + 110)
            ' whatever its length.
            rc = New RectangleF(_x, _y, 110, 25)
            sf.Alignment = StringAlignment.Far
            rc.Y = _y + 605
            rc.X = _x + 450
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), fntData_11, Brushes.Black, rc, sf)

        Finally
            m_PrintResources.AddRange(New IDisposable() {img, fntData_11, fntSmall, sf})
        End Try

    End Sub


End Class
