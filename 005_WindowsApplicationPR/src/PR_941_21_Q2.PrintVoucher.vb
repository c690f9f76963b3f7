' Draws a one-page voucher into C1PdfDocument1: a full-page form image is chosen by year, then
' text box values are drawn at fixed page coordinates over it. Those values are a title line, an X
' in the box for the current quarter, a block of address lines and a right-aligned amount. The
' fonts, the string format and the image are not disposed here but handed to m_PrintResources.
Imports System.Data.SqlServerCe
Imports System.Drawing.Imaging
Imports C1.C1Pdf

Partial Friend Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These seven text boxes hold the values the voucher prints.
    ''' </summary>
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox

    Private Sub PrintPage_Voucher()

        Dim Font_Header As New Font("Arial", 11, FontStyle.Regular)
        Dim Font_Header_Narrow As New Font("Arial Narrow", 8, FontStyle.Regular)
        Dim Font_Office_Header As New Font("Arial", 7, FontStyle.Regular)
        Dim Font_Office_Header_Narrow As New Font("Arial", 7, FontStyle.Regular)
        Dim Font_Office_Info As New Font("Arial Narrow", 8, FontStyle.Regular)


        Dim ModuleTitle_X As Integer = 0
        Dim ModuleTitle_Y As Integer = 0
        ' This starting value is replaced before any text is drawn.
        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim format As New StringFormat

        ' Any exception ends the drawing and is reported by ActPrint_Click, which then saves no PDF.
        Dim img As Image = Nothing
        Try
            Dim destRect As Rectangle
            Dim LineSpacing As Single = 20
            Dim LineSpacing_Narrow As Single = 15
            Dim Line3_4Spacing As Single = 20

            C1PdfDocument1.NewPage()

            Dim Overall_Bounds As Rectangle = C1PictureBox4.Bounds
            Dim TL = Overall_Bounds.Location
            Dim BR = Overall_Bounds.Size

            destRect = C1PictureBox4.Bounds

            ' A negative Y means Panel4 is scrolled so the picture box starts above the panel's
            ' top, so the scroll is reset to the origin.
            If destRect.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)

            End If

            ' Only 2021 assigns a background image, the f941_v_21_q2 resource.
            Select Case Utility.g_Year

                Case 2021

                    img = My.Resources.f941_v_21_q2

            End Select

            ' The image fills the whole page, so every later offset is a page coordinate on top of
            ' the form.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ' Each field reuses this 250 by 25 box, with text vertically centered and left
            ' aligned, moving only X and Y.
            rec = New RectangleF(ModuleTitle_X, ModuleTitle_Y, 250, 25)

            rec.Y = ModuleTitle_Y + 605
            rec.X = ModuleTitle_X + 80
            C1PdfDocument1.DrawString(TextBox160.Text, Font_Header, Brushes.Black, rec, format)

            rec.Y = ModuleTitle_Y + 644
            ' The quarter boxes form a two-by-two grid: Q1 (53,644), Q2 (53,674), Q3 (140,644), Q4
            ' (140,674); any other quarter value draws no X.
            Select Case Utility.g_Quarter

                Case 1

                    rec.Y = ModuleTitle_Y + 644
                    rec.X = ModuleTitle_X + 53
                    '  part1 q1
                    C1PdfDocument1.DrawString("X", Font_Header, Brushes.Black, rec, format)

                Case 2
                    '  part1 q2
                    rec.Y = ModuleTitle_Y + 674
                    rec.X = ModuleTitle_X + 53
                    C1PdfDocument1.DrawString("X", Font_Header, Brushes.Black, rec, format)

                Case 3

                    rec.Y = ModuleTitle_Y + 644
                    rec.X = ModuleTitle_X + 140
                    '  part1 q3
                    C1PdfDocument1.DrawString("X", Font_Header, Brushes.Black, rec, format)

                Case 4

                    rec.Y = ModuleTitle_Y + 674
                    rec.X = ModuleTitle_X + 140
                    '  part1 q4
                    C1PdfDocument1.DrawString("X", Font_Header, Brushes.Black, rec, format)

            End Select

            ' The address lines share X 230 and step down 17, 14 and 14 points.
            rec.Y = ModuleTitle_Y + 635
            rec.X = ModuleTitle_X + 230
            C1PdfDocument1.DrawString(TextBox159.Text, Font_Header, Brushes.Black, rec, format)
            rec.Y = ModuleTitle_Y + 652
            C1PdfDocument1.DrawString(TextBox158.Text, Font_Header, Brushes.Black, rec, format)
            rec.Y = ModuleTitle_Y + 666
            C1PdfDocument1.DrawString(TextBox157.Text, Font_Header, Brushes.Black, rec, format)
            rec.Y = ModuleTitle_Y + 680
            ' Text box values "12", "34" and "5" print as "12-34-5".
            C1PdfDocument1.DrawString(TextBox156.Text & "-" & TextBox155.Text & "-" & TextBox154.Text, Font_Header, Brushes.Black, rec, format)


            ' The amount box is narrower and right-aligned, so its text ends at X 560 (450 + 110).
            rec = New RectangleF(ModuleTitle_X, ModuleTitle_Y, 110, 25)

            format.Alignment = StringAlignment.Far


            rec.Y = ModuleTitle_Y + 605
            rec.X = ModuleTitle_X + 450
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox153.Text, 2, False), Font_Header, Brushes.Black, rec, format)


        Finally
            ' Finally runs even after an exception, so these objects are collected whether or not
            ' drawing finished; img may still be Nothing.
            m_PrintResources.AddRange(New IDisposable() {img, Font_Header, Font_Header_Narrow, Font_Office_Header, Font_Office_Header_Narrow, Font_Office_Info, format})
        End Try
    End Sub
End Class
