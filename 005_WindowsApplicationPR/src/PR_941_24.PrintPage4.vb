' Draws page four of the form into the PDF document. It adds a new page, paints that year's form
' image over the whole page, then writes text from the form's text boxes at fixed offsets on the
' page. The position of the quarter check mark depends on g_Quarter, and the amount is
' right-aligned in a narrower box. The fonts, the image and the string format are added to
' m_PrintResources in the Finally block instead of being disposed inside the method.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports C1.Win.C1Report
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Friend Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents Panel4 As Panel
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox154 As TextBox
    Friend WithEvents TextBox155 As TextBox
    Friend WithEvents TextBox156 As TextBox
    Friend WithEvents TextBox157 As TextBox
    Friend WithEvents TextBox158 As TextBox
    Friend WithEvents TextBox159 As TextBox
    Friend WithEvents TextBox160 As TextBox

#Region "PrintPage_4"

    Private Sub PrintPage_4()

        Dim oFont_11 As New Drawing.Font(PRINT_NAME, 11)
        Dim oFont_8 As New Drawing.Font(PRINT_NAME, 8)
        Dim oRect As RectangleF
        Dim strFormat As StringFormat
        Dim strText As String
        Dim X As Integer = 0 '150
        Dim Y As Integer = 0 '147
        Dim oImage As Drawing.Image = Nothing
        Dim oImage1 As Drawing.Image = Nothing
        Dim oImage2 As Drawing.Image = Nothing
        Dim CO_A As String

        oRect = Me.C1PdfDocument1.PageRectangle
        strFormat = New StringFormat()

        Dim oPoint0 As Point

        Try
            oImage = Nothing
            Me.C1PdfDocument1.NewPage()

            ' synchronize the view with the preview on the PictureBox
            oPoint0 = Me.C1PictureBox4.Bounds.Location
            ' A negative Y means the picture box has been scrolled up, so the panel scroll is
            ' reset to the top to match the start of the page.
            If oPoint0.Y < 0 Then
                Me.Panel4.AutoScrollPosition = New Point(0, 0)
            End If

            ' Only 2025 and 2024 set an image; for any other year oImage stays Nothing when
            ' DrawImage runs.
            Select Case g_Year
                Case 2025
                    ' A bitmap in the payroll image folder takes precedence over the embedded 2025
                    ' resource.
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & "f941_V_25.bmp") = True Then
                        oImage = Drawing.Image.FromFile(g_strPayrollImagePath & "f941_V_25.bmp")
                    Else
                        oImage = My.Resources.f941_V_25
                    End If
                Case 2024
                    oImage = My.Resources.f941_v_24
            End Select

            Me.C1PdfDocument1.DrawImage(oImage, Me.C1PdfDocument1.PageRectangle)

            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            ' Each text field uses a box 250 wide and 25 high, centred vertically and
            ' left-aligned. Only the offsets from X and Y (both 0) change, so the quarter text
            ' lands at (80, 605).
            oRect = New RectangleF(X, Y, 250, 25)

            '' quarter
            oRect.Y = Y + 605
            oRect.X = X + 80
            strText = Me.TextBox160.Text
            Me.C1PdfDocument1.DrawString(strText, oFont_11, Drawing.Brushes.Black, oRect, strFormat)

            ' Quarters 1 and 3 are marked at y 644 and quarters 2 and 4 at y 674; quarters 1 and 2
            ' use x 53 and quarters 3 and 4 use x 140. Any other value draws no mark.
            Select Case g_Quarter
                Case 1
                    oRect.Y = Y + 644
                    oRect.X = X + 53
                    Me.C1PdfDocument1.DrawString("X", oFont_11, Drawing.Brushes.Black, oRect, strFormat)
                Case 2
                    oRect.Y = Y + 674
                    oRect.X = X + 53
                    Me.C1PdfDocument1.DrawString("X", oFont_11, Drawing.Brushes.Black, oRect, strFormat)
                Case 3
                    oRect.Y = Y + 644
                    oRect.X = X + 140
                    Me.C1PdfDocument1.DrawString("X", oFont_11, Drawing.Brushes.Black, oRect, strFormat)
                Case 4
                    oRect.Y = Y + 674
                    oRect.X = X + 140
                    Me.C1PdfDocument1.DrawString("X", oFont_11, Drawing.Brushes.Black, oRect, strFormat)
            End Select

            '' TelNo
            oRect.Y = Y + 635
            oRect.X = X + 230
            Me.C1PdfDocument1.DrawString(Me.TextBox159.Text, oFont_11, Drawing.Brushes.Black, oRect, strFormat)

            '' Fax
            oRect.Y = Y + 652
            ' The fax, email and contact lines keep x 230 from the phone line; only Y moves down.
            Me.C1PdfDocument1.DrawString(Me.TextBox158.Text, oFont_11, Drawing.Brushes.Black, oRect, strFormat)

            '' Email
            oRect.Y = Y + 666
            Me.C1PdfDocument1.DrawString(Me.TextBox157.Text, oFont_11, Drawing.Brushes.Black, oRect, strFormat)

            '' Contact Person, Dept, Phone Number, Ext.
            oRect.Y = Y + 680
            ' The contact line is built as TextBox156, then TextBox155 in parentheses, then
            ' TextBox154.
            Me.C1PdfDocument1.DrawString(Me.TextBox156.Text & " (" & Me.TextBox155.Text & ") " & Me.TextBox154.Text, oFont_11, Drawing.Brushes.Black, oRect, strFormat)

            ''amount
            oRect = New RectangleF(X, Y, 110, 25)
            ' With the 110-wide box at x 450 and far alignment, the amount's right edge sits at x
            ' 560.
            strFormat.Alignment = StringAlignment.Far
            oRect.Y = Y + 605
            oRect.X = X + 450
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox153.Text, 2, False), oFont_11, Drawing.Brushes.Black, oRect, strFormat)

        Finally
            ' Because this is in Finally, the resources are queued even if drawing throws, and
            ' oImage may still be Nothing.
            m_PrintResources.AddRange(New IDisposable() {oImage, oFont_11, oFont_8, strFormat})
        End Try

    End Sub

#End Region
End Class
