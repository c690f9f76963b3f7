' Builds a tax form PDF from the values on this form and opens it. ActPrint_Click clears the
' shared C1PdfDocument1, then calls the page methods in order. PrintPage_1 draws the year's form
' image and places each text box and checked box on the page by scaling the control's on-screen
' location. After saving, the PDF path goes to StartAndWaitProcess. The Finally block deletes the
' file, clears the document and disposes the fonts, formats and images collected in
' m_PrintResources, which are only safe to release once the document no longer needs them.
Imports System.Drawing.Text
Imports system.IO
Imports C1.C1Pdf

Partial Friend Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Text boxes PrintPage_1 reads; each one's Location, not just its Text, sets where its value
    ''' lands on the page.
    ''' </summary>
    Friend WithEvents TextBox459 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox458 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox457 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox456 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox455 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox454 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox453 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox452 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox451 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox445 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox444 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When checked, PrintPage_1 draws a "/" at this box's scaled position; when unchecked, nothing
    ''' is drawn for it.
    ''' </summary>
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Pages 1 to 4 are always drawn, and pages 5 and 6 only when ComboBox1 has its second entry
    ''' selected. The document is cleared first so pages from an earlier click are not carried over.
    ''' If any page throws, the error is shown and the cleanup still runs.
    ''' </summary>
    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        Call C1PdfDocument1.Clear()

        Dim FilePath As String = g_strDatabasePath & g_strMyCompanyID & "\report\"
        Dim FilePath_For_PDF As String = FilePath & "PR_943_21.pdf"
        ' The report folder is created on first use so that Save has a folder to write into.
        If Not IO.Directory.Exists(FilePath) Then IO.Directory.CreateDirectory(FilePath)
        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            PrintPage_4()

            ' With SelectedIndex 0 or -1 the PDF has four pages; with SelectedIndex 1 it has six.
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_5()
                PrintPage_6()
            End If

            C1PdfDocument1.Save(FilePath_For_PDF)

            StartAndWaitProcess(FilePath_For_PDF)
        Catch ex As Exception
            ' Save and StartAndWaitProcess are skipped on error, but the Finally block still
            ' removes any file and releases resources.
            MsgBox("Error!!" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is removed whether the run succeeded or failed, so the report folder keeps
            ' no copy. The check covers the case where a page threw before Save ran.
            If File.Exists(FilePath_For_PDF) Then
                My.Computer.FileSystem.DeleteFile(FilePath_For_PDF)
            End If
            ' Clearing after the save leaves the document empty for the next click and drops its
            ' references to the drawing objects before they are disposed.
            Call C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Draws page 1. It adds the year's background image, then draws each field's text at its
    ''' control's location multiplied by the X and Y factors. Free-text fields are drawn
    ''' left-aligned in 250-wide boxes, and amounts right-aligned in 80-wide boxes. Every box is 25
    ''' high with its text vertically centred.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Every field position is the control's location times these factors. For example, a box
        ' at (400, 200) is drawn at (290, 142.6).
        Dim DefinedMilimeter_X As Decimal = 0.725D
        Dim DefinedMilimeter_Y As Decimal = 0.713D
        Dim PreDefinedFont_11 As New Drawing.Font("Angsana New", 11)
        Dim PreDefinedFont_8 As New Drawing.Font("Angsana New", 8)
        Dim Output_X As Int32 = 0
        Dim Output_Y As Int32 = 0
        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim drawFormat As New StringFormat

        Dim MyImage As Image = Nothing
        Try
            Dim oControlBounds As System.Drawing.Rectangle = C1PictureBox1.Bounds

            Dim oControlLocation As System.Drawing.Point = oControlBounds.Location
            ' A negative Y means the panel is scrolled down. Resetting the scroll to the origin
            ' returns the controls to their unscrolled locations before those locations are read
            ' below.
            If oControlLocation.Y < 0 Then Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)
            ' Only 2021 has a background image. For any other year MyImage stays Nothing and the
            ' check below skips the image, so only the text is drawn.
            Select Case g_Year
                Case 2021
                    MyImage = My.Resources._21_f943_1
            End Select
            If MyImage IsNot Nothing Then C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
            drawFormat.LineAlignment = StringAlignment.Center
            drawFormat.Alignment = StringAlignment.Near

            rectF1 = New RectangleF(Output_X, Output_Y, 250, 25)
            rectF1.Y = Output_Y + TextBox2.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox2.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(TextBox2.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            ' Only X changes here, so TextBox1 is drawn on the same row as TextBox2.
            rectF1.X = Output_X + TextBox1.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(TextBox1.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox3.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox3.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(TextBox3.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            ' X is left at TextBox3's value, so TextBox4 and TextBox5 share that column and differ
            ' only in row.
            rectF1.Y = Output_Y + TextBox4.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(TextBox4.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox5.Location.Y * DefinedMilimeter_Y
            ' These three values go into one string separated by fixed runs of spaces. Their gaps
            ' therefore depend on the font's space width, not on where TextBox6 and TextBox7 sit
            ' on screen.
            C1PdfDocument1.DrawString(TextBox5.Text & "                       " & TextBox6.Text & "                         " & TextBox7.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            ' The tick is drawn with CheckBox1's own X and Y, so it does not depend on the
            ' previous field.
            If CheckBox1.Checked = True Then
                rectF1.Y = Output_Y + CheckBox1.Location.Y * DefinedMilimeter_Y
                rectF1.X = Output_X + CheckBox1.Location.X * DefinedMilimeter_X
                C1PdfDocument1.DrawString("/", PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)
            End If

            If CheckBox9.Checked = True Then
                rectF1.Y = Output_Y + CheckBox9.Location.Y * DefinedMilimeter_Y
                rectF1.X = Output_X + CheckBox9.Location.X * DefinedMilimeter_X
                C1PdfDocument1.DrawString("/", PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)
            End If

            rectF1.Y = Output_Y + TextBox8.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox8.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(TextBox8.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox19.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox19.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(TextBox19.Text, PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            ' From here on, amounts use an 80-wide box with far alignment, so each right edge sits
            ' 80 past the scaled X. For example, a location X of 500 gives a left edge of 362.5
            ' and a right edge of 442.5.
            rectF1 = New RectangleF(Output_X, Output_Y, 80, 25)
            drawFormat.Alignment = StringAlignment.Far

            rectF1.Y = Output_Y + TextBox9.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox9.Location.X * DefinedMilimeter_X
            ' Each amount passes through ConvertPrintingAmount with the same arguments before
            ' drawing. The result is placed by TextBox9's location and sets the column X used for
            ' the next four amounts.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox458.Location.Y * DefinedMilimeter_Y
            ' Only Y is updated for this and the next three amounts, so they line up under
            ' TextBox9's right edge.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox458.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox459.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox459.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox11.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox13.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            ' TextBox10 starts a second amount column. Every amount after it through TextBox455
            ' reuses this X and changes only Y.
            rectF1.Y = Output_Y + TextBox10.Location.Y * DefinedMilimeter_Y
            rectF1.X = Output_X + TextBox10.Location.X * DefinedMilimeter_X
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox456.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox456.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox457.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox457.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox12.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox14.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox15.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox16.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox17.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox18.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox444.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox444.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox451.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox451.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox452.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox452.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox453.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox453.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox454.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox454.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox445.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox445.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)

            rectF1.Y = Output_Y + TextBox455.Location.Y * DefinedMilimeter_Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox455.Text, 2, False), PreDefinedFont_11, Brushes.Black, rectF1, drawFormat)
        Finally
            ' This runs even when a DrawString throws, so every object created for this page is
            ' still queued for disposal after the document is cleared.
            m_PrintResources.AddRange(New IDisposable() {PreDefinedFont_11, PreDefinedFont_8, drawFormat, MyImage})
        End Try
    End Sub

End Class
