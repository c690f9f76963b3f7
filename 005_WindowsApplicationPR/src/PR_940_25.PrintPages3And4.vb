Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports System.Drawing

Partial Friend Class PR_940_25
	Inherits C1.Win.C1Ribbon.C1RibbonForm
	Dim myTextBoxArray2() As TextBox

    Friend WithEvents TextBox68 As TextBox
    Friend WithEvents TextBox69 As TextBox
    Friend WithEvents TextBox71 As TextBox
    Friend WithEvents TextBox72 As TextBox
    Friend WithEvents TextBox73 As TextBox
    Friend WithEvents TextBox74 As TextBox

    Private Sub PrintPage_3()

        Dim Font As New System.Drawing.Font("Times New Roman", 11)
        Dim FONT02 As New System.Drawing.Font("Times New Roman", 8)
        Dim RectF As RectangleF
        ' All offsets are added to X and Y, so changing these moves every field on the page
        ' together.
        Dim X As Integer = 0
        Dim Y As Integer = 0

        RectF = C1PdfDocument1.PageRectangle
        Dim stf As New StringFormat
        Dim img2 As Image = Nothing
        Try
            ' The page is added before any drawing. If a later step throws, the rest of it is
            ' skipped and ActPrint_Click reports the error and saves no partly drawn form.
            C1PdfDocument1.NewPage()

            ' Only 2025 selects a background. A file in the payroll image folder takes priority
            ' over the embedded resource.
            Select Case Val(g_Year)

                Case Is = 2025
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath + "25_f940_sa.jpg") Then
                        img2 = Image.FromFile(g_strPayrollImagePath + "25_f940_sa.jpg")
                    Else
                        img2 = My.Resources._25_f940_sa
                    End If

            End Select


            Dim PicLocation As Point = C1PictureBox3.Bounds.Location

            If PicLocation.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If

            ' The form image is stretched over the whole page, so every fixed offset below assumes
            ' it fills the page rectangle.
            C1PdfDocument1.DrawImage(img2, C1PdfDocument1.PageRectangle)

            stf.LineAlignment = StringAlignment.Center
            stf.Alignment = StringAlignment.Near

            RectF = New RectangleF(X, Y, 250, 25)
            RectF.Y = Y + (92)
            ' Each ID character goes in its own slot, mostly 26 apart. The step from 210 to 245 is
            ' wider, so adding or removing boxes shifts every later slot.
            RectF.X = X + (185)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (210)
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (245)
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (271)
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (297)
            C1PdfDocument1.DrawString(myTextBoxArray2(4).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (323)
            C1PdfDocument1.DrawString(myTextBoxArray2(5).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (349)
            C1PdfDocument1.DrawString(myTextBoxArray2(6).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (375)
            C1PdfDocument1.DrawString(myTextBoxArray2(7).Text, Font, Brushes.Black, RectF, stf)
            RectF.X = X + (401)
            C1PdfDocument1.DrawString(myTextBoxArray2(8).Text, Font, Brushes.Black, RectF, stf)

            RectF.Y = Y + (115)
            RectF.X = X + (140)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox68.Text, Font, Brushes.Black, RectF, stf)

            ' The width of 110 together with Far alignment makes each X the left edge of a
            ' right-aligned box. For example, X = 460 puts the text's right edge at 570.
            RectF = New RectangleF(X, Y, 110, 25)

            stf.Alignment = StringAlignment.Far
            Dim ynum As Integer = 0
            ' Each pass draws one row 18 units below the last, starting at 223, so row 26 lands at
            ' 223 + 26 * 18 = 691. For i < 26 one pass fills two columns: index i on the left and
            ' 27 + i on the right. This means myTextBoxArray6, 3 and 5 need at least 53 entries.
            For i As Integer = 0 To 26
                RectF.Y = Y + (223) + ynum

                If i < 26 Then
                    ' A left-column row prints only when its box holds exactly "3". Any other
                    ' text, including blank, leaves the whole row empty.
                    If myTextBoxArray6(i).Text = "3" Then
                        RectF.X = X + (-60)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(myTextBoxArray6(i).Text, Font, Brushes.Black, RectF, stf)

                        RectF.X = X + (60)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), Font, Brushes.Black, RectF, stf)

                        ' This total is drawn only on row 4, and only when that row passes the "3"
                        ' test. Otherwise TextBox246 never prints.
                        If i = 4 Then
                            'Totals
                            RectF.X = X + (100)
                            'Apply input string to be right aligned and format specific requirements
                            C1PdfDocument1.DrawString(TextBox246.Text, Font, Brushes.Black, RectF, stf)
                        End If


                        RectF.X = X + (190)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(i).Text, 1, False), Font, Brushes.Black, RectF, stf)
                    End If
                    ' The right column is keyed on "4", and its data sits 27 entries past the left
                    ' row. For example, i = 0 reads index 27.
                    If myTextBoxArray6(27 + i).Text = "4" Then
                        RectF.X = X + (210)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(myTextBoxArray6(27 + i).Text, Font, Brushes.Black, RectF, stf)

                        RectF.X = X + (335)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(27 + i).Text, 1, False), Font, Brushes.Black, RectF, stf)

                        ' 27 + i = 34 means i = 7. TextBox247 prints on that row only when it
                        ' passes the "4" test.
                        If i + 27 = 34 Then
                            'Totals
                            RectF.X = X + (375)
                            'Apply input string to be right aligned and format specific requirements
                            C1PdfDocument1.DrawString(TextBox247.Text, Font, Brushes.Black, RectF, stf)
                        End If


                        RectF.X = X + (465)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(27 + i).Text, 1, False), Font, Brushes.Black, RectF, stf)
                    End If
                Else
                    ' Index 26 has no right-hand partner and is keyed on "5". It prints amounts
                    ' only, not the code itself.
                    If myTextBoxArray6(i).Text = "5" Then
                        RectF.X = X + (60)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), Font, Brushes.Black, RectF, stf)

                        RectF.X = X + (190)
                        'Apply input string to be right aligned and format specific requirements
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(i).Text, 1, False), Font, Brushes.Black, RectF, stf)
                    End If
                End If
                ynum = ynum + 18
            Next

            RectF.Y = Y + (715)
            RectF.X = X + (460)
            'Apply input string to be right aligned and format specific requirements
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox236.Text, 2, False), Font, Brushes.Black, RectF, stf)

        Finally
            m_PrintResources.AddRange(New IDisposable() {img2, stf, Font, FONT02})
        End Try


    End Sub

    Private Sub PrintPage_4()

        Dim Font As New System.Drawing.Font("Times New Roman", 11)
        Dim FONT02 As New System.Drawing.Font("Times New Roman", 8)
        Dim RectF As RectangleF
        Dim X As Integer = 0
        Dim Y As Integer = 0

        RectF = C1PdfDocument1.PageRectangle
        Dim stf As New StringFormat
        Dim img2 As Image = Nothing
        Try
            ' The page is added before any drawing. If a later step throws, ActPrint_Click reports
            ' it and saves no partly drawn form.
            C1PdfDocument1.NewPage()

            Select Case Val(g_Year)

                Case Is = 2025
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath + "25_f940_v.jpg") Then
                        img2 = Image.FromFile(g_strPayrollImagePath + "25_f940_v.jpg")
                    Else
                        img2 = My.Resources._25_f940_v
                    End If

            End Select

            Dim PicLocation As Point = C1PictureBox4.Bounds.Location

            If PicLocation.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If

            C1PdfDocument1.DrawImage(img2, C1PdfDocument1.PageRectangle)

            stf.LineAlignment = StringAlignment.Center
            stf.Alignment = StringAlignment.Near

            RectF = New RectangleF(X, Y, 250, 25)
            ' This RectF is 250 wide and left-aligned, so long names run right from X = 80 rather
            ' than being clipped to a box.
            RectF.Y = Y + (615)
            RectF.X = X + (80)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox69.Text, Font, Brushes.Black, RectF, stf)

            RectF.Y = Y + (645)
            RectF.X = X + (230)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox71.Text, Font, Brushes.Black, RectF, stf)

            RectF.Y = Y + (665)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox72.Text, Font, Brushes.Black, RectF, stf)

            RectF.Y = Y + (673)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox73.Text, Font, Brushes.Black, RectF, stf)

            RectF.Y = Y + (690)
            'Apply input string to b set apart  and format specific requirements
            C1PdfDocument1.DrawString(TextBox74.Text & " " & TextBox75.Text & " " & TextBox76.Text, Font, Brushes.Black, RectF, stf)

            ' Switching to the narrower right-aligned box makes the amount's right edge fall at
            ' 450 + 110 = 560.
            RectF = New RectangleF(X, Y, 110, 25)

            stf.Alignment = StringAlignment.Far
            RectF.Y = Y + (615)
            RectF.X = X + (450)
            'Apply input string to b set apart  and format specific requirements 
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), Font, Brushes.Black, RectF, stf)

        Finally
            m_PrintResources.AddRange(New IDisposable() {img2, stf, Font, FONT02})
        End Try


    End Sub
End Class
