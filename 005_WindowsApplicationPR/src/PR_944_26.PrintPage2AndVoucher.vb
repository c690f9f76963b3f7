' Adds two pages to the PDF in C1PdfDocument1. Each page draws a full-page background image from
' the resources and then writes the current form values on top of it. Every field goes where its
' control sits on the form, with the X position scaled by XPix and the Y position scaled by YPix.
' PrintPage_2 prints text boxes and check marks; its amount and monthly figures print only when
' CheckBox5 is checked. PrintPage_V prints the TextBox153–TextBox160 group. Each NewPage call adds
' a page after the ones already in the document, so the order the two methods are called in sets
' the page order.
Imports System.Math
Imports System.IO
Imports C1.C1Pdf
Imports C1.Win.C1Command
Imports C1.Win.C1Themes
Imports System.Security.Cryptography
Imports System.Windows.Forms.MenuItem

Partial Friend Class PR_944_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_2 reads this as one printed row of five boxes. It must hold at least five
    ''' TextBoxes before printing, and element 0 gives the Y position for all five.
    ''' </summary>
    Dim myTextBoxArray4() As TextBox

    ''' <summary>
    ''' This is a VB Collection, so its indexes start at 1. PrintPage_2 reads items 1 to 12
    ''' late-bound through Name, Location and Text, so each item needs those members and there must
    ''' be at least twelve items.
    ''' </summary>
    Dim Months As New Collection

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox4 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The page is drawn by keeping one rect and moving it onto each control. A field that only
    ''' updates rect.X prints on the same line as the field drawn just before it.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim MyArial_Bld12 As New Font("Arial", 11)
        Dim MyArial8_Bld As New Font("Arial", 8)
        Dim XCol, YCol As Integer
        Dim XPix, YPix As Decimal ' a Twip in one inch
        Dim rect As RectangleF
        Dim Yofset, Xofset As Integer
        Dim sf As StringFormat

        XCol = 0
        YCol = 0
        Yofset = 0
        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' These factors scale form coordinates to page coordinates. For example, a box at Location
        ' (200, 300) prints at X = 0 + 200 × 0.74 = 148 and Y = 0 + 300 × 0.712 = 213.6.
        XPix = 0.74D
        YPix = 0.712D
        Dim name1 As Image = Nothing
        ' An exception anywhere below stops drawing at that point and goes to ActPrint_Click,
        ' which reports it and saves no PDF.
        Try
            ' In a scrolled AutoScroll panel, child Locations move with the scroll. A negative Y
            ' on the picture box means Panel2 is scrolled, so resetting the scroll lets the
            ' Locations read below line up with the background image again.
            Dim r As Rectangle = C1PictureBox2.Bounds
            Dim p As Point = r.Location
            If p.Y < 0 Then
                Me.Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            ' The background is stretched over the whole PageRectangle before any text is drawn,
            ' so the text lands on top of it.
            C1PdfDocument1.NewPage()
            name1 = My.Resources._25_f944_2            ' printing graphic file ++++++++++++++++++++++
            C1PdfDocument1.DrawImage(name1, C1PdfDocument1.PageRectangle)

            ' Text starts at the left of a 250 by 25 band whose top is the control's scaled top,
            ' and it is centred vertically in that band.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rect = New RectangleF(XCol, YCol, 250, 25)
            rect.Y = YCol + TextBox29.Location.Y * YPix
            rect.X = XCol + TextBox29.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox29.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' Only X changes here, so TextBox30 prints on TextBox29's line.
            rect.X = XCol + TextBox30.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox30.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' A checked box prints the X_Mark resource string at the box's position. An unchecked
            ' box prints nothing, so that spot on the page stays blank.
            If CheckBox4.Checked Then
                rect.Y = YCol + CheckBox4.Location.Y * YPix
                rect.X = XCol + CheckBox4.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)
            End If

            If CheckBox8.Checked Then
                rect.Y = YCol + CheckBox8.Location.Y * YPix
                rect.X = XCol + CheckBox8.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)
            End If

            rect.Y = YCol + TextBox35.Location.Y * YPix
            rect.X = XCol + TextBox35.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox35.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            If CheckBox6.Checked Then
                rect.Y = YCol + CheckBox6.Location.Y * YPix
                rect.X = XCol + CheckBox6.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)
            End If
            If CheckBox7.Checked Then
                rect.Y = YCol + CheckBox7.Location.Y * YPix
                rect.X = XCol + CheckBox7.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)
            End If
            rect.Y = YCol + TextBox36.Location.Y * YPix
            rect.X = XCol + TextBox36.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox36.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + TextBox37.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox37.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' All five array boxes use the Y of element 0, so they print as one row even if their
            ' own Y values differ on the form.
            rect.Y = YCol + myTextBoxArray4(0).Location.Y * YPix
            rect.X = XCol + myTextBoxArray4(0).Location.X * XPix
            C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + myTextBoxArray4(1).Location.X * XPix
            C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + myTextBoxArray4(2).Location.X * XPix
            C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + myTextBoxArray4(3).Location.X * XPix
            C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + myTextBoxArray4(4).Location.X * XPix
            C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox39.Location.Y * YPix
            rect.X = XCol + TextBox39.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox39.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox40.Location.Y * YPix
            rect.X = XCol + TextBox40.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox40.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox42.Location.Y * YPix
            rect.X = XCol + TextBox42.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox42.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' TextBox41 keeps the Y that was just set for TextBox42.
            rect.X = XCol + TextBox41.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox41.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            If CheckBox11.Checked Then
                rect.Y = YCol + CheckBox11.Location.Y * YPix
                rect.X = XCol + CheckBox11.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)
            End If
            rect.Y = YCol + TextBox43.Location.Y * YPix
            rect.X = XCol + TextBox43.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox43.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            ' TextBox52 shares TextBox43's line, and TextBox51 then moves rect to its own line.
            rect.X = XCol + TextBox52.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox52.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.Y = YCol + TextBox51.Location.Y * YPix
            rect.X = XCol + TextBox51.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox51.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.Y = YCol + TextBox44.Location.Y * YPix
            rect.X = XCol + TextBox44.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox44.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            ' TextBox50 shares TextBox44's line, and TextBox49 below shares TextBox45's line in
            ' the same way.
            rect.X = XCol + TextBox50.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox50.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.Y = YCol + TextBox45.Location.Y * YPix
            rect.X = XCol + TextBox45.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox45.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + TextBox49.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox49.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox46.Location.Y * YPix
            rect.X = XCol + TextBox46.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox46.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            ' TextBox47 and TextBox48 both reuse TextBox46's Y, so the three print side by side.
            rect.X = XCol + TextBox47.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox47.Text, MyArial_Bld12, Brushes.Black, rect, sf)
            rect.X = XCol + TextBox48.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox48.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' Everything from here to the End If prints only when CheckBox5 is checked. Otherwise
            ' the amount and monthly boxes stay blank on the page even if they hold text.
            If CheckBox5.Checked Then
                rect.Y = YCol + CheckBox5.Location.Y * YPix
                rect.X = XCol + CheckBox5.Location.X * XPix
                C1PdfDocument1.DrawString(My.Resources.X_Mark, MyArial_Bld12, Brushes.Black, rect, sf)

                ' A new, narrower rect with Far alignment right-justifies the amount. Its last
                ' character ends at the rect's X + 110 whatever the text length, so amounts of
                ' different lengths end in the same column.
                rect = New RectangleF(XCol, YCol, 110, 25)
                sf.Alignment = StringAlignment.Far
                rect.Y = YCol + TextBox69.Location.Y * YPix
                rect.X = XCol + TextBox69.Location.X * XPix
                C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), MyArial_Bld12, Brushes.Black, rect, sf)

                ' The monthly amounts use an 80-wide right-aligned band. sf is still set to Far
                ' from the step above, so setting it again here changes nothing.
                rect = New RectangleF(XCol, YCol, 80, 25)
                sf.Alignment = StringAlignment.Far

                ' Items whose Name is empty are skipped, and the others are printed with the same
                ' ConvertPrintingAmount arguments as the amount above. A missing item or one
                ' without these members throws, which stops the page at that point.
                For I As Integer = 1 To 12
                    If Months(I).Name <> "" Then
                        rect.Y = YCol + Months(I).Location.Y * YPix
                        rect.X = XCol + Months(I).Location.X * XPix
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(Months(I).Text, 2, False), MyArial_Bld12, Brushes.Black, rect, sf)
                    End If
                Next
            End If
        Finally
            ' The image, fonts and StringFormat are handed to m_PrintResources rather than
            ' disposed here, so they stay alive after this method returns. If an exception came
            ' before the resource load, name1 is still Nothing when it is added.
            m_PrintResources.AddRange(New IDisposable() {name1, MyArial_Bld12, MyArial8_Bld, sf})
        End Try
    End Sub

    ''' <summary>
    ''' This page uses the same scaling and the same reused-rect approach as PrintPage_2, but with
    ''' its own background, panel and fields.
    ''' </summary>
    Private Sub PrintPage_V()
        Dim MyArial_Bld12 As New Font("Arial", 11)
        Dim MyArial8_Bld As New Font("Arial", 8)
        Dim XCol, YCol As Integer
        Dim XPix, YPix As Decimal ' a Twip in one inch
        Dim rect As RectangleF
        Dim Yofset, Xofset As Integer
        Dim sf As StringFormat

        XCol = 0
        ' Unlike PrintPage_2, every Y position here has 40 added. For example, a box at form Y =
        ' 100 prints at 40 + 100 × 0.712 = 111.2.
        YCol = 40
        Yofset = 0
        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        XPix = 0.74D
        YPix = 0.712D  ' to correct error lines apper 1/6 inch
        Dim name1 As Image = Nothing
        Try
            ' This does the same scroll reset as PrintPage_2, here for Panel4, so the control
            ' Locations match the unscrolled layout.
            Dim r As Rectangle = C1PictureBox4.Bounds
            Dim p As Point = r.Location
            If p.Y < 0 Then
                Me.Panel4.AutoScrollPosition = New Point(0, 0)
            End If

            C1PdfDocument1.NewPage()
            name1 = My.Resources._25_f944_v            ' printing graphic file ++++++++++++++++++++++
            C1PdfDocument1.DrawImage(name1, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rect = New RectangleF(XCol, YCol, 250, 25)
            rect.Y = YCol + TextBox160.Location.Y * YPix
            rect.X = XCol + TextBox160.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox160.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox159.Location.Y * YPix
            rect.X = XCol + TextBox159.Location.X * XPix
            C1PdfDocument1.DrawString(TextBox159.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' X is not updated from here down, so TextBox158, TextBox157 and the combined line all
            ' start at TextBox159's X.
            rect.Y = YCol + TextBox158.Location.Y * YPix
            C1PdfDocument1.DrawString(TextBox158.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            rect.Y = YCol + TextBox157.Location.Y * YPix
            C1PdfDocument1.DrawString(TextBox157.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' The three boxes print as one string, joined with one space and then two spaces. The
            ' extra 5 moves that line down a little from where TextBox156's scaled Y would put it.
            rect.Y = YCol + TextBox156.Location.Y * YPix + 5
            C1PdfDocument1.DrawString(TextBox156.Text & " " & TextBox155.Text & "  " & TextBox154.Text, MyArial_Bld12, Brushes.Black, rect, sf)

            ' As on page 2, the amount prints right-aligned in a 110-wide band, so it ends at the
            ' rect's X + 110.
            rect = New RectangleF(XCol, YCol, 110, 25)
            sf.Alignment = StringAlignment.Far
            rect.Y = YCol + TextBox153.Location.Y * YPix
            rect.X = XCol + TextBox153.Location.X * XPix
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), MyArial_Bld12, Brushes.Black, rect, sf)

        Finally
            ' As in PrintPage_2, the drawing resources go to m_PrintResources instead of being
            ' disposed in this method.
            m_PrintResources.AddRange(New IDisposable() {name1, MyArial_Bld12, MyArial8_Bld, sf})
        End Try
    End Sub

End Class
