' Draws the second page of the printed form into C1PdfDocument1. PrintPage_2 adds a new PDF page
' and stretches a background image from the resources over the whole page. It then writes the text
' of each text box at a position scaled from that box's on-screen Location. The X scale is 0.72
' and the Y scale is 0.712. Text boxes in the top block are left-aligned, and the remaining boxes
' are right-aligned in narrow bands. Any exception stops the drawing and is reported in a message
' box.
Imports C1.C1Pdf
Imports System.Drawing.Drawing2D
Imports C1.Win.C1Input
Imports System.Drawing.Printing
Partial Friend Class OR_OQ_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' Each text box's Location, and not only its Text, sets where its text lands in the PDF, so
    ''' moving a box in the designer moves its printed text too.
    ''' </summary>
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Appends one page to C1PdfDocument1 and draws on it, so the page order in the PDF follows the
    ''' order in which the page routines are called.
    ''' </summary>
    Private Sub PrintPage_2()
        'run C1PdfDocument

        Try


            ' One 11-point font built from CR_SETUP.FontCR is used for every string on this page.
            Dim fnt As New Font(CR_SETUP.FontCR, 11)
            ' pWidth and pHeight stay 0, so they add no offset; they are the origin added to every
            ' scaled coordinate.
            Dim pWidth As Integer = 0
            Dim pHeight As Integer = 0
            ' Screen-to-page scale factors: a box at X = 500 prints at 500 * 0.72 = 360, and a box
            ' at Y = 1000 prints at 1000 * 0.712 = 712.
            Dim w As Decimal = 72 / 100
            Dim h As Decimal = 712 / 1000

            ' This initial page rectangle is replaced before it is first used.
            Dim RectF1 As RectangleF = C1PdfDocument1.PageRectangle
            Dim sf As New StringFormat

            Dim imgLogo As Image = Nothing

            imgLogo = My.Resources.OR_Form_p2_23

            ' The new page must exist before the background and strings are drawn, or they would
            ' land on the previous page.
            C1PdfDocument1.NewPage()
            ' A negative Y for C1PictureBox2 means Panel2 is scrolled. Resetting the scroll to the
            ' top means the Locations read below come from the unscrolled layout.
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If
            ' The background image is stretched to the full page rectangle, and the strings are
            ' drawn over it afterwards.
            C1PdfDocument1.DrawImage(imgLogo, C1PdfDocument1.PageRectangle)

            'heading
            sf.LineAlignment = StringAlignment.Center
            ' Near alignment left-aligns the text, and Center alignment centres it vertically in
            ' the 25-unit-high band.
            sf.Alignment = StringAlignment.Near

            ' The 1000-wide band gives left-aligned text plenty of room. Only X and Y change per
            ' box after this.
            RectF1 = New RectangleF(pWidth, pHeight, 1000, 25)
            RectF1.X = pWidth + (TextBox5.Location.X * w)
            RectF1.Y = pHeight + (TextBox5.Location.Y * h)

            ' For example, a box at (100, 200) is drawn in a rectangle starting at (72, 142.4).
            C1PdfDocument1.DrawString(TextBox5.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox6 and TextBox7 keep TextBox5's Y and change only X, so they print on the same
            ' line whatever their own Y.
            RectF1.X = pWidth + (TextBox6.Location.X * w)
            C1PdfDocument1.DrawString(TextBox6.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox7.Location.X * w)
            C1PdfDocument1.DrawString(TextBox7.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox16 sets both Y and X, starting a new line.
            RectF1.Y = pHeight + (TextBox16.Location.Y * h)
            RectF1.X = pWidth + (TextBox16.Location.X * w)
            C1PdfDocument1.DrawString(TextBox16.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox35.Location.X * w)
            RectF1.Y = pHeight + (TextBox35.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox35.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox36.Location.X * w)
            RectF1.Y = pHeight + (TextBox36.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox36.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox47.Location.X * w)
            RectF1.Y = pHeight + (TextBox47.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox47.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox49 reuses TextBox48's Y, so the two share a printed line.
            RectF1.Y = pHeight + (TextBox48.Location.Y * h)
            RectF1.X = pWidth + (TextBox48.Location.X * w)
            C1PdfDocument1.DrawString(TextBox48.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox49.Location.X * w)
            C1PdfDocument1.DrawString(TextBox49.Text, fnt, Brushes.Black, RectF1, sf)

            '--2

            'heading
            RectF1 = New RectangleF(pWidth, pHeight, 100, 25)
            ' From here the band is only 100 wide and right-aligned, so text ends at the scaled X
            ' plus 100. A box at X = 400 has its text ending at 288 + 100 = 388.
            sf.Alignment = StringAlignment.Far
            RectF1.Y = pHeight + (TextBox13.Location.Y * h)
            RectF1.X = pWidth + (TextBox13.Location.X * w)
            C1PdfDocument1.DrawString(TextBox13.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox55 reuses TextBox13's Y, pairing the two on one row. The same pairing follows
            ' for 14 with 56, 15 with 57, 17 with 61, 18 with 62, 19 with 63, and 20 with 64.
            RectF1.X = pWidth + (TextBox55.Location.X * w)
            C1PdfDocument1.DrawString(TextBox55.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox14.Location.Y * h)
            RectF1.X = pWidth + (TextBox14.Location.X * w)
            C1PdfDocument1.DrawString(TextBox14.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox56.Location.X * w)
            C1PdfDocument1.DrawString(TextBox56.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox15.Location.Y * h)
            RectF1.X = pWidth + (TextBox15.Location.X * w)
            C1PdfDocument1.DrawString(TextBox15.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox57.Location.X * w)
            C1PdfDocument1.DrawString(TextBox57.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox58, 59 and 60 each set their own Y and X, so each prints on its own row.
            RectF1.Y = pHeight + (TextBox58.Location.Y * h)
            RectF1.X = pWidth + (TextBox58.Location.X * w)
            C1PdfDocument1.DrawString(TextBox58.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox59.Location.Y * h)
            RectF1.X = pWidth + (TextBox59.Location.X * w)
            C1PdfDocument1.DrawString(TextBox59.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox60.Location.Y * h)
            RectF1.X = pWidth + (TextBox60.Location.X * w)
            C1PdfDocument1.DrawString(TextBox60.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox17.Location.Y * h)
            RectF1.X = pWidth + (TextBox17.Location.X * w)
            C1PdfDocument1.DrawString(TextBox17.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox61.Location.X * w)
            C1PdfDocument1.DrawString(TextBox61.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox18.Location.Y * h)
            RectF1.X = pWidth + (TextBox18.Location.X * w)
            C1PdfDocument1.DrawString(TextBox18.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox62.Location.X * w)
            C1PdfDocument1.DrawString(TextBox62.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox19.Location.Y * h)
            RectF1.X = pWidth + (TextBox19.Location.X * w)
            C1PdfDocument1.DrawString(TextBox19.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox63.Location.X * w)
            C1PdfDocument1.DrawString(TextBox63.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox20.Location.Y * h)
            RectF1.X = pWidth + (TextBox20.Location.X * w)
            C1PdfDocument1.DrawString(TextBox20.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox64.Location.X * w)
            C1PdfDocument1.DrawString(TextBox64.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox66 reuses TextBox65's X, stacking the two in one column at different heights.
            RectF1.X = pWidth + (TextBox65.Location.X * w)
            RectF1.Y = pHeight + (TextBox65.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox65.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox66.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox66.Text, fnt, Brushes.Black, RectF1, sf)

            '---3

            RectF1.X = pWidth + (TextBox41.Location.X * w)
            ' TextBox42 keeps the X set from TextBox41, and TextBox38 and 39 keep TextBox37's X.
            ' These boxes print as right-aligned columns using the same 100-wide band.
            RectF1.Y = pHeight + (TextBox41.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox41.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox42.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox42.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.X = pWidth + (TextBox37.Location.X * w)
            RectF1.Y = pHeight + (TextBox37.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox37.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox38.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox38.Text, fnt, Brushes.Black, RectF1, sf)

            RectF1.Y = pHeight + (TextBox39.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox39.Text, fnt, Brushes.Black, RectF1, sf)

            ' TextBox50 sets both coordinates and is the last string drawn on this page.
            RectF1.X = pWidth + (TextBox50.Location.X * w)
            RectF1.Y = pHeight + (TextBox50.Location.Y * h)
            C1PdfDocument1.DrawString(TextBox50.Text, fnt, Brushes.Black, RectF1, sf)

        Catch ex As Exception
            ' Any failure shows the error text, prefixed with CR_SETUP.msgErrormsg and titled with
            ' g_MSGText. The method then returns normally, so the page may be left partly drawn
            ' and the caller is not told.
            MsgBox(CR_SETUP.msgErrormsg & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub
End Class
