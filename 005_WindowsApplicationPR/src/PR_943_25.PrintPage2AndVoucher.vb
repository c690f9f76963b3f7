' Renders two more pages of the PR_943_25 form into the shared C1PdfDocument1: PrintPage_2 adds a
' page whose fields sit at the on-screen positions of their controls, and PrintPage_V adds a
' voucher page whose fields sit at fixed coordinates. Each method starts a new page, stretches a
' year-specific background image over it and draws text from the form's controls on top. Which
' background is used depends on g_Year. The pages come out in the order the two methods are
' called. Every image, font and StringFormat they create is handed to m_PrintResources in a
' Finally block.
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These controls are laid out over the form image on screen, and PrintPage_2 reads their
    ''' design Location values as print coordinates, so moving one in the designer also moves its
    ''' printed value.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox


    ''' <summary>
    ''' Lines each field up with the background by scaling the screen position of its control: X by
    ''' 0.725 and Y by 0.713. Most fields use their own control's position, but several reuse the X
    ''' or Y left over from an earlier field.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim Font As New Font("KSFC지급조서", 11)
        Dim smallerFont As New Font("KSFC지급조서", 8)
        Dim PrintRectangleF As RectangleF
        Dim stringFormat As StringFormat
        Dim x As Integer = 0
        Dim y As Integer = 0
        PrintRectangleF = C1PdfDocument1.PageRectangle
        stringFormat = New StringFormat

        ' Screen-to-page scale factors. For example, a control at Location (400, 200) prints at X
        ' = 400 × 0.725 = 290 and Y = 200 × 0.713 = 142.6. They are Decimal values stored
        ' implicitly into the Single fields of RectangleF.
        Dim singleWidth1 As Decimal = 0.725D
        Dim singleHeight1 As Decimal = 0.713D

        ' Any exception inside this block ends drawing at the failing field and is reported by
        ' ActPrint_Click, which then saves no document.
        Dim image1 As Image = Nothing
        Try
            ' A negative picture-box Y means Panel2 is scrolled. AutoScroll shifts child locations
            ' by the scroll offset, so the panel is returned to the top before any Location is
            ' read.
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If


            C1PdfDocument1.NewPage()
            ' 2026 takes the background from embedded resources, while 2025 loads a JPEG from
            ' g_strPayrollImagePath. GDI+ keeps a file opened by Bitmap.FromFile locked until the
            ' image is disposed.
            Select Case g_Year
                Case 2026
                    image1 = My.Resources._26_f943_2
                Case 2025
                    image1 = Bitmap.FromFile(g_strPayrollImagePath & "f943_270724.jpg")
            End Select

            ' The image fills the whole page rectangle, so the scaled control positions below land
            ' on the matching boxes of the printed form.
            C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)


            ' Amount fields use an 80-wide box with Far alignment, so each number's right edge
            ' sits 80 units right of the scaled control X. A control at X 400 ends its number at
            ' 290 + 80 = 370.
            PrintRectangleF = New RectangleF(x, y, 80, 25)
            stringFormat.Alignment = StringAlignment.Far

            PrintRectangleF.Y = y + (TextBox21.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox21.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' TextBox22 and TextBox23 keep TextBox21's X, so the three print as one column even if
            ' their own X differs. The same pattern repeats for 24–26, 27–29 and 30–32.
            PrintRectangleF.Y = y + (TextBox22.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox23.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox24.Location.X * singleWidth1)
            PrintRectangleF.Y = y + (TextBox24.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox25.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox26.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox27.Location.X * singleWidth1)
            PrintRectangleF.Y = y + (TextBox27.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox28.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox29.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox29.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox30.Location.X * singleWidth1)
            PrintRectangleF.Y = y + (TextBox30.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox30.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox31.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox32.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox33.Location.X * singleWidth1)
            PrintRectangleF.Y = y + (TextBox33.Location.Y * singleHeight1)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' Text fields switch to left alignment, vertical centring and a 250-wide box. This
            ' holds for every remaining field on the page, including the check marks.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near
            PrintRectangleF = New RectangleF(x, y, 250, 25)

            ' The 3-unit lift applies to this row only. TextBox456 below keeps this Y and sits 9
            ' units right of its own scaled X.
            PrintRectangleF.Y = y + (TextBox454.Location.Y * singleHeight1) - 3
            PrintRectangleF.X = x + (TextBox454.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox454.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox456.Location.X * singleWidth1) + 9
            C1PdfDocument1.DrawString(TextBox456.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' TextBox35 prints on TextBox34's row, at its own X.
            PrintRectangleF.Y = y + (TextBox34.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox34.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox34.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox35.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox35.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox36.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox36.Location.X * singleWidth1) + 1
            ' The position comes from TextBox36–40 but the text comes from myTextBoxArray1 entries
            ' 0–4, each moved 1 unit right. The array needs at least five entries or indexing
            ' throws.
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox37.Location.X * singleWidth1) + 1
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox38.Location.X * singleWidth1) + 1
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox39.Location.X * singleWidth1) + 1
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox40.Location.X * singleWidth1) + 1
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' TextBox42 and TextBox41 each set both coordinates, so their order does not matter.
            ' Later fields such as TextBox442 and TextBox45 reuse the Y of the field just before
            ' them.
            PrintRectangleF.Y = y + (TextBox42.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox42.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox42.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox41.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox41.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox41.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox443.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox443.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox443.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox442.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox442.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox43.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox43.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox43.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox45.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox45.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox46.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox46.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox46.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + (TextBox44.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox44.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox44.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' TextBox19 sets the Y shared by TextBox441 and TextBox453, which only change X.
            PrintRectangleF.Y = y + (TextBox19.Location.Y * singleHeight1)
            PrintRectangleF.X = x + (TextBox19.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox19.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)


            PrintRectangleF.X = x + (TextBox441.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox441.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.X = x + (TextBox453.Location.X * singleWidth1)
            C1PdfDocument1.DrawString(TextBox453.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' A mark is drawn only for checked boxes. The per-box offsets differ (Y −7, −5 or −3;
            ' X +3 or +4) to centre the glyph inside each printed square.
            If CheckBox4.Checked Then
                PrintRectangleF.Y = y + (CheckBox4.Location.Y * singleHeight1) - 7
                PrintRectangleF.X = x + (CheckBox4.Location.X * singleWidth1) + 3
                C1PdfDocument1.DrawString("√", Font, Brushes.Black, PrintRectangleF, stringFormat)
            End If
            If CheckBox5.Checked Then
                PrintRectangleF.Y = y + (CheckBox5.Location.Y * singleHeight1) - 5
                PrintRectangleF.X = x + (CheckBox5.Location.X * singleWidth1) + 3
                C1PdfDocument1.DrawString("√", Font, Brushes.Black, PrintRectangleF, stringFormat)
            End If
            If CheckBox6.Checked Then
                PrintRectangleF.Y = y + (CheckBox6.Location.Y * singleHeight1) - 5
                PrintRectangleF.X = x + (CheckBox6.Location.X * singleWidth1) + 4
                C1PdfDocument1.DrawString("√", Font, Brushes.Black, PrintRectangleF, stringFormat)
            End If
            If CheckBox7.Checked Then
                PrintRectangleF.Y = y + (CheckBox7.Location.Y * singleHeight1) - 5
                PrintRectangleF.X = x + (CheckBox7.Location.X * singleWidth1) + 4
                C1PdfDocument1.DrawString("√", Font, Brushes.Black, PrintRectangleF, stringFormat)
            End If
            ' CheckBox8 prints a pointing-hand glyph instead of the check mark used for the other
            ' boxes.
            If CheckBox8.Checked Then
                PrintRectangleF.Y = y + (CheckBox8.Location.Y * singleHeight1) - 3
                PrintRectangleF.X = x + (CheckBox8.Location.X * singleWidth1) + 3
                C1PdfDocument1.DrawString("☞", Font, Brushes.Black, PrintRectangleF, stringFormat)
            End If
        Finally
            ' This runs whether drawing finished or threw, so the objects are always registered.
            ' This method disposes none of them itself.
            m_PrintResources.AddRange(New IDisposable() {image1, Font, smallerFont, stringFormat})
        End Try
    End Sub
    ''' <summary>
    ''' Fills in the voucher page. Unlike PrintPage_2, its positions are fixed page coordinates, so
    ''' moving the TextBox150-range controls on screen does not change the printout.
    ''' </summary>
    Private Sub PrintPage_V()
        Dim Font As New Font("KSFC지급조서", 11)
        Dim smallerFont As New Font("KSFC지급조서", 8)
        Dim PrintRectangleF As RectangleF
        Dim stringFormat As StringFormat
        Dim x As Integer = 0
        Dim y As Integer = 0
        PrintRectangleF = C1PdfDocument1.PageRectangle
        stringFormat = New StringFormat

        Dim singleWidth1 As Decimal = 0.725D
        Dim singleHeight1 As Decimal = 0.713D
        Dim image4 As Image = Nothing

        Try
            ' Same scroll reset as on page 2, applied to Panel4. None of the coordinates below
            ' read control locations.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If


            C1PdfDocument1.NewPage()
            ' The 2025 background is again read from disk and the 2026 background from resources.
            ' The file name differs from page 2's by its trailing "v".
            Select Case g_Year
                Case 2026
                    image4 = My.Resources._26_f943_v
                Case 2025
                    image4 = Bitmap.FromFile(g_strPayrollImagePath & "f943_270724v.jpg")
            End Select

            C1PdfDocument1.DrawImage(image4, C1PdfDocument1.PageRectangle)



            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near
            PrintRectangleF = New RectangleF(x, y, 250, 25)
            PrintRectangleF.Y = y + 620
            PrintRectangleF.X = x + 50
            C1PdfDocument1.DrawString(TextBox160.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + 650
            PrintRectangleF.X = x + 275
            C1PdfDocument1.DrawString(TextBox159.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + 665
            C1PdfDocument1.DrawString(TextBox158.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + 675
            C1PdfDocument1.DrawString(TextBox157.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            PrintRectangleF.Y = y + 695
            ' Builds the date by inserting 년 after the year and 월 after the month, with nothing
            ' after the day. For example "2025", "3" and "10" print as 2025년3월10.
            C1PdfDocument1.DrawString(TextBox156.Text & "년" & TextBox155.Text & "월" & TextBox154.Text, Font, Brushes.Black, PrintRectangleF, stringFormat)

            ' The amount box narrows to 110 wide and aligns right, so TextBox153's formatted value
            ' ends at X 452 + 110 = 562 on row 620.
            PrintRectangleF = New RectangleF(x, y, 110, 25)
            stringFormat.Alignment = StringAlignment.Far
            PrintRectangleF.Y = y + 620
            PrintRectangleF.X = x + 452
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), Font, Brushes.Black, PrintRectangleF, stringFormat)

        Finally
            ' As on page 2, the background image, both fonts and the StringFormat go to
            ' m_PrintResources even if a draw call throws.
            m_PrintResources.AddRange(New IDisposable() {image4, Font, smallerFont, stringFormat})
        End Try
    End Sub
End Class
