' Draws pages two to four of the printed form into C1PdfDocument1, each as a full-page background
' image chosen by g_Year with text from the form's controls laid over it at fixed positions. Each
' PrintPage method calls NewPage before drawing anything, so the order in which they are called
' decides the page order in the document. All three follow one pattern: left-aligned boxes 250
' wide for plain text, then right-aligned boxes 110 wide for amounts passed through
' ConvertPrintingAmount. The fonts, string formats and images each page creates are handed to
' m_PrintResources in a Finally block instead of being disposed where they are made.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Partial Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Read by PrintPage_3, which draws indexes 0 through 8, so it must hold at least nine boxes.
    ''' </summary>
    Dim myTextBoxArray2() As TextBox
    ''' <summary>
    ''' Read by PrintPage_2, which draws indexes 0 through 4, so it must hold at least five boxes.
    ''' </summary>
    Dim myTextBoxArray4() As TextBox
    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Controls whose Text or Checked values the pages below draw, each at the position set just
    ''' before its DrawString call.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Appends the second page. NewPage runs first, so the page exists even if a later step throws.
    ''' Any exception ends this page's drawing and is passed on to ActPrint_Click, which reports it.
    ''' </summary>
    Private Sub PrintPage_2()

        ' Created before the Try, so the Finally always has them to hand over, even when NewPage
        ' throws.
        Dim myFont1 As New Font("Arial", 11)
        Dim myFont2 As New Font("Arial", 8)

        Dim myBounds As RectangleF
        Dim myStringFormat As StringFormat

        'Our starting point 
        Dim myLeftMargin As Integer = 0
        ' With both margins zero, every X and Y below is an absolute offset from the page's
        ' top-left corner, the same origin as the background image drawn over PageRectangle.
        Dim myTopMargin As Integer = 0

        'Set the size of the bounding rectangle
        myBounds = C1PdfDocument1.PageRectangle


        'Create a new string format. We'll use this to align the text
        myStringFormat = New StringFormat


        ' Starts as Nothing so the Finally can add it even when an exception comes before an image
        ' is chosen.
        Dim myImage As System.Drawing.Image = Nothing
        Try


            'Add a new page
            C1PdfDocument1.NewPage()

            ' Val reads the leading digits of g_Year, so "2022" gives 2022; only 2021 and 2022
            ' choose a background, and any other year leaves myImage Nothing.
            Select Case Val(g_Year)
                Case 2022
                    myImage = My.Resources._22_f940_2
                Case 2021
                    myImage = My.Resources._21_f940_2
            End Select

            ' A negative top on the picture box means its panel is scrolled down; this puts the
            ' scroll position back to the top. Only the on-screen panel changes, not what goes
            ' into the PDF.
            With C1PictureBox2.Bounds.Location
                If .Y < 0 Then
                    Panel2.AutoScrollPosition = New Point(0, 0)
                End If
            End With

            'Draw the image to fit the bounds of the printer
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)

            'Align the text vertically to the center of the rectangle
            myStringFormat.LineAlignment = StringAlignment.Center
            myStringFormat.Alignment = StringAlignment.Near
            ' Each box is 250 wide and 25 high with text centred vertically, so a string drawn at
            ' Y = 50 sits on the line Y = 62.5.
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 250, 25)

            myBounds.Y = myTopMargin + 50
            myBounds.X = myLeftMargin + 50
            ' Y is set once per row and kept; the next call only moves X, so TextBox30 shares the
            ' Y = 50 row. Reordering these assignments moves text onto other rows.
            C1PdfDocument1.DrawString(TextBox29.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 420
            C1PdfDocument1.DrawString(TextBox30.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            ' A checked box prints an X at a fixed spot and an unchecked one prints nothing there.
            ' CheckBox4's mark shares the Y = 280 row used below by TextBox36 and TextBox37.
            If CheckBox4.Checked = True Then
                myBounds.Y = myTopMargin + 280
                myBounds.X = myLeftMargin + 60
                C1PdfDocument1.DrawString("X", myFont1, Brushes.Black, myBounds, myStringFormat)
            End If

            If CheckBox5.Checked = True Then
                myBounds.Y = myTopMargin + 320
                myBounds.X = myLeftMargin + 60
                C1PdfDocument1.DrawString("X", myFont1, Brushes.Black, myBounds, myStringFormat)
            End If


            ' Y must be set again here because, depending on the two checkboxes, it may still be
            ' 50, 280 or 320 at this point.
            myBounds.Y = myTopMargin + 280
            myBounds.X = myLeftMargin + 262
            C1PdfDocument1.DrawString(TextBox36.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 430
            C1PdfDocument1.DrawString(TextBox37.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 305
            myBounds.X = myLeftMargin + 435
            ' The five boxes of myTextBoxArray4 fill one row at X 435, 462, 490, 520 and 548,
            ' about 28 apart, each holding its own piece of the field.
            C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 462
            C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 490
            C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 520
            C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 548
            C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 408
            myBounds.X = myLeftMargin + 385
            C1PdfDocument1.DrawString(TextBox39.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 433
            myBounds.X = myLeftMargin + 385
            C1PdfDocument1.DrawString(TextBox40.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 460
            myBounds.X = myLeftMargin + 430
            C1PdfDocument1.DrawString(TextBox41.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            ' Y = 463 is only three below the row before, so TextBox42 at X = 120 sits nearly
            ' level with TextBox41 at X = 430.
            myBounds.Y = myTopMargin + 463
            myBounds.X = myLeftMargin + 120
            C1PdfDocument1.DrawString(TextBox42.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            If CheckBox11.Checked = True Then
                myBounds.Y = myTopMargin + 505
                myBounds.X = myLeftMargin + 562
                C1PdfDocument1.DrawString("X", myFont1, Brushes.Black, myBounds, myStringFormat)
            End If

            ' Reset again because the CheckBox11 branch may or may not have moved Y to 505.
            myBounds.Y = myTopMargin + 543
            myBounds.X = myLeftMargin + 150
            C1PdfDocument1.DrawString(TextBox43.Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 455
            C1PdfDocument1.DrawString(TextBox52.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 572
            myBounds.X = myLeftMargin + 455
            C1PdfDocument1.DrawString(TextBox51.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 600
            myBounds.X = myLeftMargin + 150
            C1PdfDocument1.DrawString(TextBox44.Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 455
            C1PdfDocument1.DrawString(TextBox50.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 625
            myBounds.X = myLeftMargin + 150
            C1PdfDocument1.DrawString(TextBox45.Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 455
            C1PdfDocument1.DrawString(TextBox49.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 650
            myBounds.X = myLeftMargin + 150
            C1PdfDocument1.DrawString(TextBox46.Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 315
            C1PdfDocument1.DrawString(TextBox47.Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 455
            C1PdfDocument1.DrawString(TextBox48.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            '右對齊
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 110, 25)
            ' From here text is right-aligned in 110-wide boxes, so each string ends at X + 110;
            ' the boxes at X = 350 end at 460. LineAlignment stays Center from above.
            myStringFormat.Alignment = StringAlignment.Far

            myBounds.X = myLeftMargin + 350
            myBounds.Y = myTopMargin + 115
            ' Five amounts from TextBox31 to TextBox35 stack 25 apart, from Y = 115 to Y = 215, at
            ' one X. They are drawn last although they sit higher on the page. This page passes 2
            ' to ConvertPrintingAmount, while the table on page three passes 1.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 140
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 165
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 190
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 215
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox35.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)



        Finally
            ' Runs on success and on exception, so a partly drawn page still hands over its
            ' objects; myImage may be Nothing here if no year matched or NewPage threw.
            m_PrintResources.AddRange(New IDisposable() {myImage, myStringFormat, myFont1, myFont2})
        End Try

    End Sub


    ''' <summary>
    ''' Appends the third page: a row of nine single boxes, one line of text, a table of 27 rows in
    ''' two columns, and a total. It keeps PrintPage_2's pattern of calling NewPage first and
    ''' handing its objects to m_PrintResources in the Finally.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim myFont1 As New Font("Arial", 11)
        Dim myFont2 As New Font("Arial", 8)

        Dim myBounds As RectangleF
        Dim myStringFormat As StringFormat

        'Our starting point 
        Dim myLeftMargin As Integer = 0
        Dim myTopMargin As Integer = 0

        'Set the size of the bounding rectangle
        myBounds = C1PdfDocument1.PageRectangle


        'Create a new string format. We'll use this to align the text
        myStringFormat = New StringFormat


        Dim myImage As System.Drawing.Image = Nothing
        Try

            'Add a new page
            C1PdfDocument1.NewPage()

            Select Case Val(g_Year)
                Case 2022
                    myImage = My.Resources._22_f940_sa
                Case 2021
                    myImage = My.Resources._21_f940_sa
            End Select

            With C1PictureBox3.Bounds.Location
                If .Y < 0 Then
                    Panel3.AutoScrollPosition = New Point(0, 0)
                End If
            End With

            'Draw the image to fit the bounds of the printer
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)

            'Align the text vertically to the center of the rectangle
            myStringFormat.LineAlignment = StringAlignment.Center
            myStringFormat.Alignment = StringAlignment.Near
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 250, 25)

            myBounds.Y = myTopMargin + 92
            myBounds.X = myLeftMargin + 185
            ' Nine entries, indexes 0 to 8, run across the Y = 92 row at X 185, 210 and 245, then
            ' every 26 up to 401.
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.X = myLeftMargin + 210
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 245
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 271
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 297
            C1PdfDocument1.DrawString(myTextBoxArray2(4).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 323
            C1PdfDocument1.DrawString(myTextBoxArray2(5).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 349
            C1PdfDocument1.DrawString(myTextBoxArray2(6).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 375
            C1PdfDocument1.DrawString(myTextBoxArray2(7).Text, myFont1, Brushes.Black, myBounds, myStringFormat)
            myBounds.X = myLeftMargin + 401
            C1PdfDocument1.DrawString(myTextBoxArray2(8).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 115
            myBounds.X = myLeftMargin + 140
            C1PdfDocument1.DrawString(TextBox68.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            ' The table and total use right-aligned 110-wide boxes, so each value ends at its X +
            ' 110.
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 110, 25)
            myStringFormat.Alignment = StringAlignment.Far
            Dim jj As Integer = 0
            ' Draws 27 rows 18 apart, row aa at Y = 223 + 18 * aa, so row 0 sits at 223 and row 26
            ' at 691. Rows 0 to 25 each draw a left entry from index aa and a right entry from
            ' index aa + 27, so the three arrays are read at indexes 0 through 52 and must hold at
            ' least 53 elements; row 26 has only a left entry, at index 26.
            For aa = 0 To 26
                myBounds.Y = myTopMargin + 223 + jj
                If aa < 26 Then
                    ' An entry prints only when its myTextBoxArray6 text equals this exact marker
                    ' string; any other text skips the marker and both amounts of that entry.
                    If myTextBoxArray6(aa).Text = "․ ․" Then
                        ' With right alignment in a 110 box, X = -60 puts the marker's right edge
                        ' at 50; the two amounts then end at 170 and 300.
                        myBounds.X = myLeftMargin - 60
                        C1PdfDocument1.DrawString(myTextBoxArray6(aa).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

                        myBounds.X = myLeftMargin + 60
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(aa).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)

                        myBounds.X = myLeftMargin + 190
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(aa).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)
                    End If


                    If myTextBoxArray6(aa + 27).Text = "․ ․" Then
                        ' The right column repeats the left one shifted across: the marker ends at
                        ' 320 and the amounts end at 445 and 575.
                        myBounds.X = myLeftMargin + 210
                        C1PdfDocument1.DrawString(myTextBoxArray6(aa + 27).Text, myFont1, Brushes.Black, myBounds, myStringFormat)

                        myBounds.X = myLeftMargin + 335
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(aa + 27).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)

                        myBounds.X = myLeftMargin + 465
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(aa + 27).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)
                    End If
                Else
                    ' The last row checks for a different marker and prints only its two amounts,
                    ' ending at 170 and 300, with no marker text.
                    If myTextBoxArray6(aa).Text = "Ρ" Then
                        myBounds.X = myLeftMargin + 60
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(aa).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)

                        myBounds.X = myLeftMargin + 190
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray5(aa).Text, 1, False), myFont1, Brushes.Black, myBounds, myStringFormat)
                    End If

                End If

                ' jj grows after the row is drawn, so row 0 uses the base Y of 223.
                jj = jj + 18
            Next

            ' The Far alignment and 110 width still hold after the loop, so the TextBox236 total
            ' ends at X = 570.
            myBounds.Y = myTopMargin + 715
            myBounds.X = myLeftMargin + 460
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox236.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)

        Finally
            ' Same hand-over as on page two, run whether or not drawing succeeded.
            m_PrintResources.AddRange(New IDisposable() {myImage, myStringFormat, myFont1, myFont2})
        End Try
    End Sub

    ''' <summary>
    ''' Appends the fourth page: a background image with a block of text fields and one
    ''' right-aligned amount near the bottom, using the same NewPage-first and Finally hand-over
    ''' pattern as the other pages.
    ''' </summary>
    Private Sub PrintPage_4()

        Dim myFont1 As New Font("Arial", 11)
        Dim myFont2 As New Font("Arial", 8)

        Dim myBounds As RectangleF
        Dim myStringFormat As StringFormat

        'Our starting point 
        Dim myLeftMargin As Integer = 0
        Dim myTopMargin As Integer = 0

        'Set the size of the bounding rectangle
        myBounds = C1PdfDocument1.PageRectangle


        'Create a new string format. We'll use this to align the text
        myStringFormat = New StringFormat


        Dim myImage As System.Drawing.Image = Nothing
        Try

            'Add a new page
            C1PdfDocument1.NewPage()

            Select Case Val(g_Year)
                Case 2022
                    myImage = My.Resources._22_f940_v
                Case 2021
                    myImage = My.Resources._21_f940_v
            End Select

            With C1PictureBox4.Bounds.Location
                If .Y < 0 Then
                    Panel4.AutoScrollPosition = New Point(0, 0)
                End If
            End With

            'Draw the image to fit the bounds of the printer
            C1PdfDocument1.DrawImage(myImage, C1PdfDocument1.PageRectangle)

            'Align the text vertically to the center of the rectangle
            myStringFormat.LineAlignment = StringAlignment.Center
            myStringFormat.Alignment = StringAlignment.Near
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 250, 25)

            myBounds.Y = myTopMargin + 615
            myBounds.X = myLeftMargin + 80
            C1PdfDocument1.DrawString(TextBox69.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 645
            ' X = 230 set here carries over to the three rows after it, which change only Y.
            myBounds.X = myLeftMargin + 230
            C1PdfDocument1.DrawString(TextBox71.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 665
            C1PdfDocument1.DrawString(TextBox72.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 673
            ' Y = 673 is only 8 below the 665 row while each box is 25 high, so the two boxes
            ' overlap and their centred strings sit 8 apart.
            C1PdfDocument1.DrawString(TextBox73.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            myBounds.Y = myTopMargin + 690
            ' Joins three fields with the year character after the first and the month character
            ' after the second: fields A, B and C give "A年B月C". An empty field still leaves its
            ' character in place.
            C1PdfDocument1.DrawString(TextBox74.Text & "年" & TextBox75.Text & "月" & TextBox76.Text, myFont1, Brushes.Black, myBounds, myStringFormat)

            '右對齊
            myBounds = New RectangleF(myLeftMargin, myTopMargin, 110, 25)
            myStringFormat.Alignment = StringAlignment.Far

            ' The single right-aligned amount, TextBox70, ends at X = 560 on the same Y = 615 row
            ' as TextBox69 at X = 80.
            myBounds.Y = myTopMargin + 615
            myBounds.X = myLeftMargin + 450
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), myFont1, Brushes.Black, myBounds, myStringFormat)


        Finally
            ' Hands over this page's objects on both success and failure, like the pages before
            ' it.
            m_PrintResources.AddRange(New IDisposable() {myImage, myStringFormat, myFont1, myFont2})
        End Try
    End Sub


End Class
