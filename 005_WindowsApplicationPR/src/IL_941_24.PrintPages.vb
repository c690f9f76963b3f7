' Renders a two-page PDF version of the on-screen form by drawing the form's background image for
' the selected year onto each PDF page and then writing each field's text at a position scaled
' from that control's on-screen location. PrintPage_1 draws on the document's current page, and
' PrintPage_2 starts a new page first, so page 1 must be drawn before page 2. Both methods read
' the same control arrays and add every font and StringFormat they create to printResources rather
' than disposing them. Amount fields are right-aligned in fixed-width boxes, while names and other
' text are left-aligned.
Imports C1.C1Pdf
Partial Class IL_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Index 0 is printed on page 1 and indexes 1 to 6 on page 2, so this array needs at least
    ''' seven filled entries before printing.
    ''' </summary>
    Dim myTaxInfoTextBoxArray() As TextBox
    ''' <summary>
    ''' Each of these arrays is read at indexes 0 to 31, so each needs 32 entries; the first is
    ''' printed on page 1 and the other two on page 2.
    ''' </summary>
    Dim myTextBoxArray1(), myTextBoxArray2(), myTextBoxArray3() As TextBox
    ''' <summary>The fonts and formats the pages draw with. The PDF reads them until its Save, so
    ''' ActPrint_Click disposes them after it.</summary>
    Private ReadOnly printResources As New List(Of IDisposable)

    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' The PDF that both page methods draw into; PrintPage_1 writes to whatever page is current,
    ''' and only PrintPage_2 adds a page.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox


#Region "Print"

    ''' <summary>
    ''' Positions come from each control's Location, so scrolling and layout on the form directly
    ''' move where text lands on the page.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim scallIng As Single
        Dim scallIng2 As Single

        ' The size 11 font is used for almost every field, and the size 12 font only for
        ' TextBox19.
        Dim oFondRobotoOblique9 As New Font("Arial Narow Bold", 11)
        Dim oFondRobotoBold12 As New Font("Arial Narow Bold", 8)

        Dim oFondRobotoRegular10 As New Font("Arial Narow Bold", 12)
        Dim dblAmount As Double
        ' The fonts are kept in printResources rather than disposed here, because the PDF still
        ' uses them after this method returns.
        printResources.AddRange(New IDisposable() {oFondRobotoOblique9, oFondRobotoBold12, oFondRobotoRegular10})

        Dim rectBounds As RectangleF

        ' Origin offsets added to every scaled position; at 0, a position is just the control's
        ' location times the scale.
        Dim dblStartYDefault As Integer = 0
        Dim dblStartXDefault As Integer = 0


        ' Horizontal and vertical scales from form pixels to PDF points, so a box at (400, 200) is
        ' drawn at (290, 142.4).
        scallIng = 0.725
        scallIng2 = 0.712


        rectBounds = C1PdfDocument1.PageRectangle    '''''''''A4 Page         


        '''''''''''''Page 1
        Try
            '''''''''INTITIALIZE VALUES

            Dim strFormat As New StringFormat
            printResources.Add(strFormat)

            ' A negative picture box Y means the panel is scrolled, which shifts the Location of
            ' the controls inside it; returning the panel to the top makes the scaled positions
            ' match the unscrolled layout.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            Dim myImage As Image = Nothing

            ' An offset of 0 uses the built-in 2024 image, 1 uses the built-in 2025 image, and 2
            ' loads the 2026 JPG from the payroll image folder, read into memory so the file is not
            ' kept locked. Any other year leaves myImage as Nothing.
            Select Case Utility.g_Year - 2024
                Case 2
                    myImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Utility.g_strPayrollImagePath & "IL_941_26.JPG")))
                Case 1
                    myImage = My.Resources.IL_941_25_1
                Case 0
                    myImage = My.Resources.IL_941_24_1
            End Select

            ' The chosen image is stretched over the whole page rectangle, so the field positions
            ' only line up if the image fills the page the way the picture box does on screen.
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)


            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            ' Text fields use a 250 by 25 box, left-aligned and centered vertically, so a value
            ' starts at the control's scaled left edge.
            rectBounds = New RectangleF(dblStartXDefault, dblStartYDefault, 250, 25)

            rectBounds.Y = dblStartYDefault + (TextBox1.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox1.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox1.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox2.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox2.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox2.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox3.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox3.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox3.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox4.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox4.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox4.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox5.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox5.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox5.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox6.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox6.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox6.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox7.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox7.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox7.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox20.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox20.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox20.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            ' A checked box prints an "X" instead of its state. Subtracting 7 moves the vertically
            ' centered mark so its middle sits 5.5 points below the scaled top instead of 12.5.
            If CheckBox1.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox1.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox1.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            If CheckBox2.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox2.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox2.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            If CheckBox3.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox3.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox3.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If


            If CheckBox4.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox4.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox4.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            If CheckBox5.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox5.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox5.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            If CheckBox7.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox7.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox7.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If


            If CheckBox8.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox8.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox8.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If


            If CheckBox9.Checked = True Then
                rectBounds.Y = (dblStartYDefault) + (CheckBox9.Location.Y * scallIng2) - 7
                rectBounds.X = dblStartXDefault + (CheckBox9.Location.X * scallIng)
                C1PdfDocument1.DrawString("X", oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            ' An empty text box still reaches DrawString here and simply draws nothing.
            rectBounds.Y = dblStartYDefault + (TextBox8.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox8.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox8.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.X = dblStartXDefault + (TextBox9.Location.X * scallIng)
            rectBounds.Y = dblStartYDefault + (TextBox9.Location.Y * scallIng2)
            C1PdfDocument1.DrawString(TextBox9.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            ' Only X is recomputed, so TextBox10 is drawn at TextBox9's scaled Y, on the same row.
            rectBounds.X = dblStartXDefault + (TextBox10.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox10.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox18.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox18.Location.X * scallIng)
            C1PdfDocument1.DrawString(TextBox18.Text, oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

            rectBounds.Y = dblStartYDefault + (TextBox19.Location.Y * scallIng2)
            rectBounds.X = dblStartXDefault + (TextBox19.Location.X * scallIng)
            ' TextBox19 is the one field drawn in the size 12 font.
            C1PdfDocument1.DrawString(TextBox19.Text, oFondRobotoRegular10, Brushes.Black, rectBounds, strFormat)

            '''''''''RESET XYHEIGHTWIDTH To text box size(HARDCODED)
            rectBounds = New RectangleF(dblStartXDefault, dblStartYDefault, 80, 25)
            ' From here the box is 80 wide and right-aligned, so the last digit of every amount
            ' sits at the scaled X plus 80, whatever the text's length.
            strFormat.Alignment = StringAlignment.Far

            If myTaxInfoTextBoxArray(0).TextLength > 0 Then
                rectBounds.Y = dblStartYDefault + (myTaxInfoTextBoxArray(0).Location.Y * scallIng2)
                rectBounds.X = dblStartXDefault + (myTaxInfoTextBoxArray(0).Location.X * scallIng)
                ' An empty box is skipped, and text that is not a number is printed as it is.
                ' With US settings, 1234 prints as "1,234", while 1234.5 stays "1,234.50".
                C1PdfDocument1.DrawString(If(Double.TryParse(myTaxInfoTextBoxArray(0).Text, dblAmount), FormatNumber(dblAmount, 2).ToString().Replace(".00", ""), myTaxInfoTextBoxArray(0).Text), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
            End If

            ' Each of the 32 entries is printed only when it has text, formatted by
            ' ConvertPrintingAmount with arguments 1 and False; empty entries leave their spot on
            ' the form blank.
            For i = 0 To 31

                If myTextBoxArray1(i).TextLength > 0 Then
                    rectBounds.Y = dblStartYDefault + (myTextBoxArray1(i).Location.Y * scallIng2)
                    rectBounds.X = dblStartXDefault + (myTextBoxArray1(i).Location.X * scallIng)
                    C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray1(i).Text, 1, False), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)

                End If

            Next

        Finally
        End Try


    End Sub
    ''' <summary>
    ''' Draws the second page with its own image and its own scale, using the same origin and
    ''' skip-empty rules as page 1.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim scallIng As Single
        Dim scallIng2 As Single

        Dim oFondRobotoOblique9 As New Font("Arial Narow Bold", 11)
        Dim oFondRobotoBold12 As New Font("Arial Narow Bold", 8)
        Dim dblAmount As Double
        printResources.AddRange(New IDisposable() {oFondRobotoOblique9, oFondRobotoBold12})


        Dim rectBounds As RectangleF

        Dim dblStartYDefault As Integer = 0
        Dim dblStartXDefault As Integer = 0


        ' Page 2 uses slightly larger scales than page 1, so a box at (400, 200) lands at (292,
        ' 144).
        scallIng = 0.73
        scallIng2 = 0.72

        rectBounds = C1PdfDocument1.PageRectangle    '''''''''A4 Page         

        '''''''''''''Page 2
        Try
            '''''''''INTITIALIZE VALUES


            Dim strFormat As New StringFormat
            printResources.Add(strFormat)

            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            Dim myImage As Image = Nothing

            ' The new page must come before the background image and values are drawn, otherwise
            ' they would be drawn over page 1.
            C1PdfDocument1.NewPage()
            ' Uses the same year offset as page 1, with the second-page images; offsets other than
            ' 0 to 2 leave myImage as Nothing.
            Select Case Utility.g_Year - 2024
                Case 2
                    myImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Utility.g_strPayrollImagePath & "IL_941_26_2.JPG")))
                Case 1
                    myImage = My.Resources.IL_941_25_2
                Case 0
                    myImage = My.Resources.IL_941_24_2
            End Select
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)

            ' Amounts on this page use a 75-wide right-aligned box, 5 points narrower than on page
            ' 1.
            rectBounds = New RectangleF(dblStartXDefault, dblStartYDefault, 75, 25)
            strFormat.Alignment = StringAlignment.Far

            ' Index 0 is printed on page 1. Index 1 is formatted like the per-period amounts, and
            ' 2 to 6 by FormatNumber with a trailing ".00" dropped; text that is not a number,
            ' such as the row of dots in index 6, is printed as it is.
            For i = 1 To 6
                If myTaxInfoTextBoxArray(i).TextLength > 0 Then
                    rectBounds.Y = dblStartYDefault + (myTaxInfoTextBoxArray(i).Location.Y * scallIng2)
                    rectBounds.X = dblStartXDefault + (myTaxInfoTextBoxArray(i).Location.X * scallIng)

                    If i = 1 Then
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTaxInfoTextBoxArray(i).Text, 1, False), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
                    Else
                        C1PdfDocument1.DrawString(If(Double.TryParse(myTaxInfoTextBoxArray(i).Text, dblAmount), FormatNumber(dblAmount, 2).ToString().Replace(".00", ""), myTaxInfoTextBoxArray(i).Text), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
                    End If
                End If
            Next

            ' Both arrays share the index, but each entry is checked and skipped on its own, so an
            ' empty entry in one array does not suppress the other.
            For i = 0 To 31
                If myTextBoxArray2(i).TextLength > 0 Then
                    rectBounds.Y = dblStartYDefault + (myTextBoxArray2(i).Location.Y * scallIng2)
                    rectBounds.X = dblStartXDefault + (myTextBoxArray2(i).Location.X * scallIng)
                    C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray2(i).Text, 1, False), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
                End If

                If myTextBoxArray3(i).TextLength > 0 Then
                    rectBounds.Y = dblStartYDefault + (myTextBoxArray3(i).Location.Y * scallIng2)
                    rectBounds.X = dblStartXDefault + (myTextBoxArray3(i).Location.X * scallIng)
                    C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), oFondRobotoOblique9, Brushes.Black, rectBounds, strFormat)
                End If
            Next

        Finally
        End Try


    End Sub
#End Region


#Region "Events"

    ''' <summary>
    ''' Every edit to TextBox1, including each typed character, runs IL_CheckDigit again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        IL_CheckDigit()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke through SendKeys, so focus moves to the next control in
    ''' tab order instead of the key acting on the current one.
    ''' </summary>
    Private Sub IL_941_19_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub


#End Region

End Class
