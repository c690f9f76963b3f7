' Draws the second page of this form into a PDF. It adds a page to C1PdfDocument1, covers the page
' with a background image chosen by the year, and then writes each control's value at that
' control's own position on the form, scaled down to page units. CheckBox marks are drawn only for
' checked boxes, and amounts are right-aligned with two decimals. The image, format and fonts are
' put in m_PrintResources rather than disposed here, whether drawing ends normally or by an
' exception.
Imports System.Data.SqlServerCe
Imports C1.C1Report
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing.PrinterSettings
Imports C1.C1Pdf

Imports C1.Win.C1Command
Imports C1.Framework
Imports System.Data.SqlClient
Imports C1.Win.C1BarCode
Imports C1.Win.C1Input

Partial Friend Class NY_NYS_45_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Location tells PrintPage_2 whether Panel2 is scrolled before control positions are read.
    ''' </summary>
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' Every page element below is drawn into this document.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox

    Private Sub PrintPage_2()

        Dim C_T_newFont As New System.Drawing.Font(SysFont, 11)
        Dim C_T_newFont_small As New System.Drawing.Font(SysFont, 9)

        Dim r As RectangleF
        Dim x As Integer = 0
        Dim y As Integer = 0

        ' Scale factors from form pixels to page units. For example, a control at (400, 100) is
        ' drawn at X 290 and Y 71.
        Dim s_Indent_x As Decimal = 0.725D
        Dim s_Indent_y As Decimal = 0.71D

        Dim PageRec = C1PdfDocument1.PageRectangle
        r = PageRec
        Dim sf As New StringFormat

        Dim b_list As Boolean = CheckBox1.Checked
        Dim imageToDraw As Image = Nothing

        Try
            Dim frm_location = C1PictureBox2.Bounds.Location

            ' Scrolling a panel shifts its children's Location values. Scrolling back to the top
            ' makes the positions read below match the unscrolled layout.
            If frm_location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            ' The page is added first, so the image and all text land on this new page.
            C1PdfDocument1.NewPage()


            Dim imageFile As Bitmap

            ' Val gives 0 for text that is not numeric, so any year other than 2026 uses the 25
            ' image.
            Dim I_Year As Double = Val(Utility.g_Year)
            If I_Year = 2026 Then
                imageFile = My.Resources.NY_NYS_45_2_26
            Else
                imageFile = My.Resources.NY_NYS_45_2_25
            End If
            imageToDraw = imageFile

            ' The image is stretched over the whole page and drawn before any text, so the text
            ' sits on top of it.
            C1PdfDocument1.DrawImage(imageToDraw, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Labels use a wide box with Near alignment, so text starts at the control's scaled X.
            ' It is centred vertically within the 25-unit height.
            r = New Rectangle(x, y, 1000, 25)
            r.Y = y + (TextBox39.Location.Y * s_Indent_y)
            r.X = x + (TextBox39.Location.X * s_Indent_x)
            C1PdfDocument1.DrawString(TextBox39.Text, C_T_newFont, Brushes.Black, r, sf)

            If CheckBox5.Checked = True Then
                ' The offsets nudge the "x" into the printed box, which is not exactly where the
                ' on-screen checkbox sits.
                r.Y = y + (CheckBox5.Location.Y * s_Indent_y) - 5
                r.X = x + (CheckBox5.Location.X * s_Indent_x) - 2
                C1PdfDocument1.DrawString("x", C_T_newFont, Brushes.Black, r, sf)
            End If
            If CheckBox6.Checked = True Then
                r.Y = y + (CheckBox6.Location.Y * s_Indent_y) - 5
                r.X = x + (CheckBox6.Location.X * s_Indent_x) - 1
                C1PdfDocument1.DrawString("x", C_T_newFont, Brushes.Black, r, sf)
            End If

            ' With Far alignment the figures end at the box's right edge, X + 125. A control at X
            ' 400 spans 290 to 415.
            r = New Rectangle(x, y, 125, 25)
            sf.Alignment = StringAlignment.Far

            r.Y = y + (TextBox25.Location.Y * s_Indent_y)
            r.X = x + (TextBox25.Location.X * s_Indent_x)
            ' Double.Parse throws on empty or non-numeric text, which ends drawing and is reported
            ' by ActPrint_Click. TextBox26, TextBox22 and TextBox23 hold the form's wording unless a
            ' figure is typed in them, so they print only a figure. FormatNumber gives two
            ' decimals with grouping, e.g. 1234.5 becomes "1,234.50".
            Dim dblAmount As Double
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox25.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            r.Y = y + (TextBox26.Location.Y * s_Indent_y)
            r.X = x + (TextBox26.Location.X * s_Indent_x)
            If Double.TryParse(TextBox26.Text, dblAmount) Then C1PdfDocument1.DrawString(FormatNumber(dblAmount, 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            ' r.X is not reset here, so TextBox27 prints in TextBox26's column. TextBox22 does the
            ' same below.
            r.Y = y + (TextBox27.Location.Y * s_Indent_y)

            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox27.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)

            r.Y = y + (TextBox22.Location.Y * s_Indent_y)

            If Double.TryParse(TextBox22.Text, dblAmount) Then C1PdfDocument1.DrawString(FormatNumber(dblAmount, 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)

            r.Y = y + (TextBox28.Location.Y * s_Indent_y)
            r.X = x + (TextBox28.Location.X * s_Indent_x)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox28.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            ' From here on, TextBox23, TextBox24, TextBox29, TextBox30 and TextBox33 all reuse
            ' TextBox28's X column.
            r.Y = y + (TextBox23.Location.Y * s_Indent_y)

            If Double.TryParse(TextBox23.Text, dblAmount) Then C1PdfDocument1.DrawString(FormatNumber(dblAmount, 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            r.Y = y + (TextBox24.Location.Y * s_Indent_y)

            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox24.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)

            ' The length check skips only empty boxes. Spaces or non-numeric text still reach
            ' Double.Parse.
            If TextBox29.Text.Length > 0 Then
                r.Y = y + (TextBox29.Location.Y * s_Indent_y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox29.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            End If
            If TextBox30.Text.Length > 0 Then
                r.Y = y + (TextBox30.Location.Y * s_Indent_y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox30.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            End If
            If TextBox33.Text.Length > 0 Then
                r.Y = y + (TextBox33.Location.Y * s_Indent_y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox33.Text), 2).ToString.Replace("$", ""), C_T_newFont, Brushes.Black, r, sf)
            End If

        Finally
            ' These objects are queued here rather than disposed on the spot. Finally adds them
            ' even when a parse above throws.
            m_PrintResources.AddRange(New IDisposable() {imageToDraw, sf, C_T_newFont, C_T_newFont_small})
        End Try


    End Sub
End Class
