' Saves the quarter's form entries to an XML file and draws page one of the printed form into
' C1PdfDocument1. CreateOQInformationFile builds a per-company path from Utility's shared database
' path and company id, replaces any earlier file for that quarter, and writes every TextBox in
' Panel1 and Panel2 as an element named after the control, holding its text. PrintPage_1 stretches
' a background image over the PDF page, then places each text box's text at the box's form
' location scaled to page units. Both methods read the same text box fields declared below, so
' renaming or moving a box changes both outputs.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid

Partial Class OR_OQ_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 reads this picture box's vertical position to tell whether Panel1 has been
    ''' scrolled down.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' Each TextBox placed directly in this panel becomes a child element of Measuring_Results in
    ''' the XML file.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each TextBox placed directly in this panel becomes a child element of Operation_Quality; its
    ''' scroll position is reset before printing.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The file name is built from the arguments, so strYear "2023" and strQuarter "2" give
    ''' OQ_2023_QUARTER2.xml. The company id is appended straight after g_strDatabasePath, so that
    ''' path must end with a separator, and the company folder must already exist or
    ''' XmlWriter.Create throws.
    ''' </summary>
    Private Sub CreateOQInformationFile(ByVal strYear As String, ByVal strQuarter As String)

        Dim strFormName As String = "OQ_" & strYear & "_QUARTER" & strQuarter & ".xml"
        Dim strOQInformationFileName As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\" & strFormName

        'STEP 1.A: Check if the result XML file already exists, then delete it
        If File.Exists(strOQInformationFileName) Then
            ' Removes the earlier save for the same year and quarter so the new file holds only
            ' this write.
            My.Computer.FileSystem.DeleteFile(strOQInformationFileName)
        End If

        ' Indent only adds line breaks and indentation for readability; the content is unchanged.
        Dim Xmlsettings As New System.Xml.XmlWriterSettings()
        Xmlsettings.Indent = True

        'STEP 2: Create XML file
        Dim XmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(strOQInformationFileName, Xmlsettings)

        'STEP 3: Write informaiton
        With XmlWriter
            'Write top of XML file
            .WriteStartDocument()
            ' Product_Recovery is the root element; Operation_Quality and Measuring_Results are
            ' its two children.
            .WriteStartElement("Product_Recovery")
            .WriteStartElement("Operation_Quality")

            'Write normal TextBox information"
            For Each objControl In Panel1.Controls
                ' The exact-type comparison skips labels and other controls, and also skips any
                ' class derived from TextBox. Boxes inside nested containers are not visited,
                ' because only the panel's direct children are enumerated.
                If objControl.GetType().Equals(GetType(Windows.Forms.TextBox)) Then
                    Dim tempTextBox As TextBox = CType(objControl, TextBox)
                    ' The control's Name becomes the element name, so a box renamed to something
                    ' that is not a valid XML name makes WriteStartElement throw.
                    .WriteStartElement(tempTextBox.Name)
                    ' WriteString escapes characters such as < and &. An empty box still produces
                    ' an element, with no content.
                    .WriteString(tempTextBox.Text)
                    .WriteEndElement() 'Write End Tag for Column
                End If
            Next

            ' Closes Operation_Quality so that Measuring_Results is written as its sibling rather
            ' than nested inside it.
            .WriteEndElement() 'Write End Tag for Table

            .WriteStartElement("Measuring_Results")
            'Write normal TextBox information"
            For Each objControl In Panel2.Controls
                If objControl.GetType().Equals(GetType(Windows.Forms.TextBox)) Then
                    Dim tempTextBox As TextBox = CType(objControl, TextBox)
                    .WriteStartElement(tempTextBox.Name)
                    .WriteString(tempTextBox.Text)
                    .WriteEndElement() 'Write End Tag for Column
                End If
            Next

            ' Closes Measuring_Results.
            .WriteEndElement() 'Write End Tag for Table

            ' Closes Product_Recovery.
            .WriteEndElement()  'Write End Tag for Main Element
            .WriteEndDocument() 'Write End Tag for XML file

            ' Close flushes the buffered output and releases the file handle. Without it the file
            ' can be left incomplete and locked.
            .Close()
        End With

    End Sub

    ''' <summary>
    ''' Converts form coordinates to page coordinates by multiplying X by 0.72 and Y by 0.712. For
    ''' example, a box at (500, 300) prints at (360, 213.6). It only draws: it creates no page and
    ''' does not save the document.
    ''' </summary>
    Private Sub PrintPage_1()
        Try
            Dim font As New Font("Times New Roman", 11)
            ' nX and nY are zero offsets added to every coordinate; changing them shifts all the
            ' printed text together.
            Dim nX As Integer = 0
            Dim nY As Integer = 0

            Dim decRatio_X As Decimal = 72 / 100
            Dim decRatio_Y As Decimal = 712 / 1000
            ' This starting value is never used for text, because rectf is replaced before the
            ' first DrawString.
            Dim rectf As RectangleF = C1PdfDocument1.PageRectangle
            Dim sf As New StringFormat
            Dim img1 As System.Drawing.Image = Nothing

            ' A scrolled panel reports child Locations shifted by the scroll offset, which would
            ' misplace every value. A negative picture box top signals that Panel1 is scrolled, so
            ' the panel is returned to the origin before any Location is read.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 Then Me.Panel1.AutoScrollPosition = New Point(0, 0)
            img1 = My.Resources.OR_Form_p1_23

            ' Drawn first so all text lands on top of the blank form image, which is stretched to
            ' fill the page rectangle.
            C1PdfDocument1.DrawImage(img1, C1PdfDocument1.PageRectangle)
            '--------------------------------------------------------------------------------------------------
            ' 2. First Table Row
            '--------------------------------------------------------------------------------------------------
            sf.LineAlignment = StringAlignment.Center
            ' Left-aligns text within its rectangle. LineAlignment centers it vertically in the
            ' 25-unit-high box, so a value sits slightly below the box's scaled top.
            sf.Alignment = StringAlignment.Near
            ' The 1000-unit width leaves room for long free-text entries starting at the box's
            ' left edge.
            rectf = New RectangleF(nX, nY, 1000, 25)
            rectf.X = Convert.ToSingle(nX + TextBox4.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox4.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox8.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox8.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, rectf, sf)

            ' TextBox1, TextBox2 and TextBox3 reuse TextBox8's Y and update only X, so they print
            ' on that row even if moved vertically on the form.
            rectf.X = Convert.ToSingle(nX + TextBox1.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox2.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox3.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, rectf, sf)

            ' Starts a new row from TextBox9's Y; TextBox10, TextBox11 and TextBox12 share it.
            rectf.X = Convert.ToSingle(nX + TextBox9.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox9.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox9.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox10.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox11.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox11.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox12.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox12.Text, font, Brushes.Black, rectf, sf)

            ' Switches to 100-wide, right-aligned boxes so values line up on their right edge. For
            ' example, TextBox21 at X=400 spans 288 to 388, and its text ends at 388.
            rectf = New RectangleF(nX, nY, 100, 25)
            sf.Alignment = StringAlignment.Far
            rectf.X = Convert.ToSingle(nX + TextBox21.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox21.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox21.Text, font, Brushes.Black, rectf, sf)

            ' Shares TextBox21's row. In each pair below, the first box sets the row's Y and the
            ' second reuses it.
            rectf.X = Convert.ToSingle(nX + TextBox51.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox51.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox26.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox26.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox26.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox52.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox52.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox29.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox29.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox29.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox53.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox53.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox32.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox32.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox32.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox54.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox54.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox22.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox22.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox22.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox23.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox23.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox24.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox24.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox24.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox25.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox25.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox27.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox27.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox27.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox28.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox28.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox30.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox30.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox30.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox31.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox31.Text, font, Brushes.Black, rectf, sf)

            rectf.X = Convert.ToSingle(nX + TextBox33.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox33.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox33.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox34.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox34.Text, font, Brushes.Black, rectf, sf)

            ' TextBox40 gets its own row; TextBox43 then sets the row shared by TextBox44 to
            ' TextBox46.
            rectf.X = Convert.ToSingle(nX + TextBox40.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox40.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox40.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox43.Location.X * decRatio_X)
            rectf.Y = Convert.ToSingle(nY + TextBox43.Location.Y * decRatio_Y)
            C1PdfDocument1.DrawString(TextBox43.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox44.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox44.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox45.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox45.Text, font, Brushes.Black, rectf, sf)
            rectf.X = Convert.ToSingle(nX + TextBox46.Location.X * decRatio_X)
            C1PdfDocument1.DrawString(TextBox46.Text, font, Brushes.Black, rectf, sf)

        Catch ex As Exception

            ' Any failure stops drawing and shows the message with the g_MSGText caption. Text
            ' already drawn stays in the document.
            MsgBox("Error: Print_Result_Q!" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
