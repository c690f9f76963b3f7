' Renders the form's on-screen layout into a PDF and hands the file to a process step before
' deleting it. PrintReport draws a full-page background image, then draws the text of each text
' box at a position scaled from that box's on-form location. After that it saves the PDF to a path
' built from global settings, calls StartAndWaitProcess, and deletes the file in all cases once
' that call returns or fails. DateRange is a small value holder nested in the form, with a copy
' constructor.
Imports C1.C1Pdf
Imports System.Drawing.Drawing2D
Imports System.IO


Partial Friend Class OR_OQ
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Designer-style WithEvents fields; the PDF document, split container and picture box here are
    ''' the objects PrintReport draws with or adjusts before drawing.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox

#Region "PrintReport"
    ''' <summary>
    ''' Builds the whole report in one pass, so the PDF only shows what the text boxes hold at the
    ''' moment this runs. Any new field needs its own DrawString step here.
    ''' </summary>
    Private Sub PrintReport()

        ' The title font (11pt) is used for every box except TextBox1, which gets the 9pt text
        ' font. Both are disposed in Finally.
        Dim fntTitle As New Font(VBEF.C1EncDec.Dec(g_Report_Font_Arial), 11)
        Dim fntText As New Font(VBEF.C1EncDec.Dec(g_Report_Font_Arial), 9)

        ' Clearing first drops content from any earlier run, so repeated prints do not stack
        ' drawings onto the same document.
        C1PdfDocument1.Clear()

        ' The pieces are joined with no separator inserted, so any path separators must already be
        ' part of the global values or the decoded template.
        Dim _filePath As String = g_strDatabasePath & g_strMyCompanyID & VBEF.C1EncDec.Dec(g_TemplateRep)

        Dim strPrintFile As String = _filePath & VBEF.C1EncDec.Dec(g_TemplatePDF)

        Dim x As Integer = 0
        Dim y As Integer = 0

        ' Form-pixel to PDF-coordinate scale factors: a box at form location (100, 200) lands at X
        ' = 100 * 0.72 = 72 and Y = 200 * 0.712 = 142.4.
        Dim RowWidth As Decimal = 0.72D
        Dim RowHeight As Decimal = 0.712D

        'Rectangle area
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        ' One StringFormat is shared by every draw call, so its alignment settings carry forward
        ' until changed.
        Dim sf As New StringFormat

        ' load logo image
        Dim Logo As System.Drawing.Image = _
            My.Resources.OR_Form_OQ1
        Try
            ' A negative Y on the picture box means the panel is scrolled down. Scrolling back to
            ' the origin keeps the control locations read below from being shifted by the scroll
            ' offset.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' The image is stretched over the whole page rectangle and drawn first, so all text is
            ' painted on top of it.
            C1PdfDocument1.DrawImage(Logo, C1PdfDocument1.PageRectangle)

            ' Text is centred vertically in each 25-high rectangle and left-aligned horizontally
            ' for this first group.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' The 1000-wide rectangle lets left-aligned text run far to the right without
            ' wrapping. Since x and y are 0, every position below is just the scaled control
            ' location.
            rect = New RectangleF(x, y, 1000, 25)
            rect.X = Convert.ToSingle(x + (TextBox1.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox1.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox1.Text, fntText, Brushes.Black, rect, sf)

            ' Only X is updated here, so TextBox2 reuses TextBox1's Y and is drawn on the same
            ' row. Throughout this method, steps that set only X or only Y inherit the other
            ' coordinate from the previous box, so reordering them moves text.
            rect.X = Convert.ToSingle(x + (TextBox2.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox2.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox4.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox4.Location.Y * RowHeight))

            C1PdfDocument1.DrawString(TextBox4.Text, fntTitle, Brushes.Black, rect, sf)

            ' From here each box keeps TextBox4's X and changes only Y, which stacks the boxes in
            ' one column.
            rect.Y = Convert.ToSingle(y + (TextBox5.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox5.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox6.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox6.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox7.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox7.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox8.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox8.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox8.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox9.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox9.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox9.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox10.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox10.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox11.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox11.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox12.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox12.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox35.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox35.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox35.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox36.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox36.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox41.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox41.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox41.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox47.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox47.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox47.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox48.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox48.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox49.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox49.Text, fntTitle, Brushes.Black, rect, sf)

            ' The second group switches to a 100-wide rectangle with Far alignment, so each text
            ' ends at X + 100. For example, a box at form X 500 has its text's right edge at 500 *
            ' 0.72 + 100 = 460.
            rect = New RectangleF(x, y, 100, 25)
            sf.Alignment = StringAlignment.Far
            rect.X = Convert.ToSingle(x + (TextBox13.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox13.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox13.Text, fntTitle, Brushes.Black, rect, sf)

            ' TextBox21 to TextBox23 share TextBox13's Y, forming one right-aligned row.
            rect.X = Convert.ToSingle(x + (TextBox21.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox21.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox22.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox22.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox23.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox23.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox14.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox14.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox14.Text, fntTitle, Brushes.Black, rect, sf)

            ' Only Y changes here, so TextBox15 and TextBox16 sit in TextBox14's column.
            rect.Y = Convert.ToSingle(y + (TextBox15.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox15.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox16.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox16.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox24.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox24.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox25.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox25.Text, fntTitle, Brushes.Black, rect, sf)

            ' The following rows repeat the same pattern: the first box sets both X and Y, and the
            ' boxes after it change only X along that row.
            rect.X = Convert.ToSingle(x + (TextBox17.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox17.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox17.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox26.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox26.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox27.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox27.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox28.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox28.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox18.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox18.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox18.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox29.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox29.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox30.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox30.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox31.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox31.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox19.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox19.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox19.Text, fntTitle, Brushes.Black, rect, sf)

            ' TextBox20 sets both coordinates itself and does not continue TextBox19's row.
            rect.X = Convert.ToSingle(x + (TextBox20.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox20.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox20.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox32.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox32.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox33.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox33.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox34.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox34.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox40.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox40.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox40.Text, fntTitle, Brushes.Black, rect, sf)

            ' TextBox37 to TextBox39 form a vertical column sharing TextBox37's X.
            rect.X = Convert.ToSingle(x + (TextBox37.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox37.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox37.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox38.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox38.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = Convert.ToSingle(y + (TextBox39.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox39.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox42.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox42.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox42.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox43.Location.X * RowWidth))
            rect.Y = Convert.ToSingle(y + (TextBox43.Location.Y * RowHeight))
            C1PdfDocument1.DrawString(TextBox43.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox44.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox44.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox45.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox45.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = Convert.ToSingle(x + (TextBox46.Location.X * RowWidth))
            C1PdfDocument1.DrawString(TextBox46.Text, fntTitle, Brushes.Black, rect, sf)

            'Saving pdf file...
            C1PdfDocument1.Save(strPrintFile)

            ' This call must finish before the Finally block runs, because Finally deletes the
            ' saved file.
            StartAndWaitProcess(strPrintFile)

        Catch ex As Exception
            ' Any failure from drawing, saving or the process step lands here. The decoded prefix
            ' is shown with the exception message, and the method then continues to the cleanup.
            MsgBox(VBEF.C1EncDec.Dec(g_pdf_ErrorMsg) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The existence check covers the case where Save never ran or failed, so cleanup does
            ' not throw on a missing file.
            If File.Exists(strPrintFile) Then
                My.Computer.FileSystem.DeleteFile(strPrintFile)
            End If
            sf.Dispose()
            fntText.Dispose()
            fntTitle.Dispose()
            ' The logo is obtained before the Try, so it always exists here and is released on
            ' both the success and error paths.
            Logo.Dispose()
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Holds a start and end date as public fields, with no check that StartDate precedes EndDate.
    ''' </summary>
    Friend Class DateRange
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copy constructor. When other is Nothing, both fields keep the Date default instead of
        ''' throwing. Date is a value type, so the copy does not change when the source changes
        ''' later.
        ''' </summary>
        Public Sub New(ByVal other As DateRange)
            If Not other Is Nothing Then
                Me.StartDate = other.StartDate
                Me.EndDate = other.EndDate
            End If

        End Sub

        Public StartDate As Date
        Public EndDate As Date

    End Class

End Class
