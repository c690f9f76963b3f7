' Draws two more pages of a PDF form with the C1Pdf library into C1PdfDocument1. PrintPage_3 and
' PrintPage_V each start a new page, lay a background image chosen by g_Year over the whole page,
' and copy the form's control values onto it. A value's position on the page is the control's
' on-screen Location scaled by the factors Column (vertical) and Line (horizontal), so the printed
' layout follows the form's layout. Text is left-aligned in 250-wide boxes, amounts are
' right-aligned in 110-wide boxes, and a checked check box prints an "X". Each method gives its
' fonts, image and StringFormat to the shared m_PrintResources list.
Imports C1.C1Pdf
Imports System.Data.OleDb
Partial Class PR_944_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_3 prints the first five elements of this array on one row, so it must hold at
    ''' least five text boxes by the time that method runs.
    ''' </summary>
    Dim myTextBoxArray4() As TextBox
    ''' <summary>
    ''' PrintPage_V reads this group of text boxes, with TextBox153 through TextBox160, to fill the
    ''' second page.
    ''' </summary>
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox155 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox156 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox157 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox158 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox159 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' In PrintPage_3, the scroll position of Panel3 is reset whenever C1PictureBox3 has been
    ''' scrolled above the panel's top, so the child controls' Location values are measured from the
    ''' unscrolled origin.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents C1PictureBox3 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' PrintPage_3 reads these controls. Their Location, not only their Text or Checked state,
    ''' decides where each value lands on the PDF page.
    ''' </summary>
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
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox107 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox106 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox105 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox104 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adds page 3 to C1PdfDocument1 and fills it from the form's controls. Most rows set rectF1.Y
    ''' once from the first control on the row, then move only rectF1.X for the other controls on
    ''' that row. A control drawn without its own Y therefore prints on the previous control's line.
    ''' </summary>
    Private Sub PrintPage_3()


        Dim TextFont As Font = New Font(My.Resources.Arial_10, 11)
        Dim TextFont2 As Font = New Font(My.Resources.Arial_8, 8)

        Dim LeftMargin As Integer = 0
        Dim TopMargin As Integer = 0
        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle

        Dim format1 As New StringFormat()
        ' Column scales vertical positions and Line scales horizontal positions. For a control at
        ' Location (100, 200), the text box starts at X = 0.74 * 100 = 74 and Y = 0.712 * 200 =
        ' 142.4.
        Dim Column As Decimal = 0.712D
        Dim Line As Decimal = 0.74D

        Dim imageToPrint As Image = Nothing
        'scroll to upper left
        Try
            ' Inside an auto-scrolling panel, child Locations shift by the scroll offset.
            ' Resetting the scroll to (0, 0) before any Location is read keeps the computed
            ' positions independent of how far the user has scrolled.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                Panel3.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If

            C1PdfDocument1.NewPage()

            ' Only 2023 selects a background image. For any other year, imageToPrint stays Nothing
            ' when it reaches DrawImage.
            Select Case g_Year
                Case 2023
                    imageToPrint = My.Resources._23_f944_3
                Case Else
            End Select
            C1PdfDocument1.DrawImage(imageToPrint, C1PdfDocument1.PageRectangle)

            ' LineAlignment Center centres each string vertically inside the 25-high box, so the
            ' scaled control top plus half the box height is where the text baseline region sits.
            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            rectF1 = New RectangleF(LeftMargin, TopMargin, 250, 25)
            rectF1.Y = TopMargin + Column * TextBox76.Location.Y
            rectF1.X = LeftMargin + Line * TextBox76.Location.X

            ' TextBox75 keeps TextBox76's Y, so both print on the same line.
            C1PdfDocument1.DrawString(TextBox76.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox75.Location.X
            C1PdfDocument1.DrawString(TextBox75.Text, TextFont, Brushes.Black, rectF1, format1)


            ' An "X" is drawn only for a checked box. The next field sets both X and Y again, so
            ' an unchecked box does not move any later text.
            If CheckBox8.Checked Then
                rectF1.Y = TopMargin + Column * CheckBox8.Location.Y
                rectF1.X = LeftMargin + Line * CheckBox8.Location.X
                C1PdfDocument1.DrawString("X", TextFont, Brushes.Black, rectF1, format1)
            End If

            rectF1.Y = TopMargin + Column * TextBox35.Location.Y
            rectF1.X = LeftMargin + Line * TextBox35.Location.X
            C1PdfDocument1.DrawString(TextBox35.Text, TextFont, Brushes.Black, rectF1, format1)

            If CheckBox6.Checked Then
                rectF1.Y = TopMargin + Column * CheckBox6.Location.Y
                rectF1.X = LeftMargin + Line * CheckBox6.Location.X
                C1PdfDocument1.DrawString("X", TextFont, Brushes.Black, rectF1, format1)
            End If

            If CheckBox7.Checked Then
                rectF1.Y = TopMargin + Column * CheckBox7.Location.Y
                rectF1.X = LeftMargin + Line * CheckBox7.Location.X
                C1PdfDocument1.DrawString("X", TextFont, Brushes.Black, rectF1, format1)
            End If

            rectF1.Y = TopMargin + Column * TextBox36.Location.Y
            rectF1.X = LeftMargin + Line * TextBox36.Location.X
            C1PdfDocument1.DrawString(TextBox36.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox37.Location.X
            C1PdfDocument1.DrawString(TextBox37.Text, TextFont, Brushes.Black, rectF1, format1)

            ' All five elements of myTextBoxArray4 print on element 0's row. Each element uses its
            ' own X.
            rectF1.Y = TopMargin + Column * myTextBoxArray4(0).Location.Y
            rectF1.X = LeftMargin + Line * myTextBoxArray4(0).Location.X
            C1PdfDocument1.DrawString(myTextBoxArray4(0).Text, TextFont, Brushes.Black, rectF1, format1)

            rectF1.X = LeftMargin + Line * myTextBoxArray4(1).Location.X
            C1PdfDocument1.DrawString(myTextBoxArray4(1).Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * myTextBoxArray4(2).Location.X
            C1PdfDocument1.DrawString(myTextBoxArray4(2).Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * myTextBoxArray4(3).Location.X
            C1PdfDocument1.DrawString(myTextBoxArray4(3).Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * myTextBoxArray4(4).Location.X
            C1PdfDocument1.DrawString(myTextBoxArray4(4).Text, TextFont, Brushes.Black, rectF1, format1)


            rectF1.Y = TopMargin + Column * TextBox39.Location.Y
            rectF1.X = LeftMargin + Line * TextBox39.Location.X
            C1PdfDocument1.DrawString(TextBox39.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox40.Location.Y
            rectF1.X = LeftMargin + Line * TextBox40.Location.X
            C1PdfDocument1.DrawString(TextBox40.Text, TextFont, Brushes.Black, rectF1, format1)

            ' TextBox41 shares TextBox42's row, and its X is taken from its own Location.
            rectF1.Y = TopMargin + Column * TextBox42.Location.Y
            rectF1.X = LeftMargin + Line * TextBox42.Location.X
            C1PdfDocument1.DrawString(TextBox42.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox41.Location.X
            C1PdfDocument1.DrawString(TextBox41.Text, TextFont, Brushes.Black, rectF1, format1)

            If CheckBox11.Checked Then
                rectF1.Y = TopMargin + Column * CheckBox11.Location.Y
                rectF1.X = LeftMargin + Line * CheckBox11.Location.X
                C1PdfDocument1.DrawString("X", TextFont, Brushes.Black, rectF1, format1)
            End If

            rectF1.Y = TopMargin + Column * TextBox43.Location.Y
            rectF1.X = LeftMargin + Line * TextBox43.Location.X
            C1PdfDocument1.DrawString(TextBox43.Text, TextFont, Brushes.Black, rectF1, format1)
            ' TextBox52 reuses TextBox43's Y, while TextBox51 on the next line gets its own row.
            rectF1.X = LeftMargin + Line * TextBox52.Location.X
            C1PdfDocument1.DrawString(TextBox52.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox51.Location.Y
            rectF1.X = LeftMargin + Line * TextBox51.Location.X
            C1PdfDocument1.DrawString(TextBox51.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox44.Location.Y
            rectF1.X = LeftMargin + Line * TextBox44.Location.X
            C1PdfDocument1.DrawString(TextBox44.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox50.Location.X
            C1PdfDocument1.DrawString(TextBox50.Text, TextFont, Brushes.Black, rectF1, format1)

            rectF1.Y = TopMargin + Column * TextBox45.Location.Y
            rectF1.X = LeftMargin + Line * TextBox45.Location.X
            C1PdfDocument1.DrawString(TextBox45.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox49.Location.X
            C1PdfDocument1.DrawString(TextBox49.Text, TextFont, Brushes.Black, rectF1, format1)

            ' TextBox46, TextBox47 and TextBox48 print on one row at TextBox46's Y, with X taken
            ' from each box in turn.
            rectF1.Y = TopMargin + Column * TextBox46.Location.Y
            rectF1.X = LeftMargin + Line * TextBox46.Location.X
            C1PdfDocument1.DrawString(TextBox46.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox47.Location.X
            C1PdfDocument1.DrawString(TextBox47.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.X = LeftMargin + Line * TextBox48.Location.X
            C1PdfDocument1.DrawString(TextBox48.Text, TextFont, Brushes.Black, rectF1, format1)

            ' Amounts switch to a narrower 110-wide box with Far alignment. Every amount is then
            ' right-aligned against the same right edge.
            rectF1 = New RectangleF(LeftMargin, TopMargin, 110, 25)
            format1.Alignment = StringAlignment.Far

            rectF1.Y = TopMargin + Column * TextBox91.Location.Y
            ' The X is set once from TextBox91 and then reused for every amount below, including
            ' TextBox101 through TextBox107. Only Y follows each box, so all twelve amounts line
            ' up in one column whatever their own X positions are.
            rectF1.X = LeftMargin + Line * TextBox91.Location.X
            ' Each amount box's text goes through ConvertPrintingAmount with the arguments 2 and
            ' False, and the returned string is what gets drawn.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox91.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox92.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox92.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox93.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox93.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox94.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox94.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox95.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox95.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox101.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox101.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox102.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox102.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox103.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox103.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox104.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox104.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox105.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox105.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox106.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox106.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox107.Location.Y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox107.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)

        Finally
            ' This runs in Finally, so the objects are added to m_PrintResources even when a draw
            ' call throws. They are not disposed in this method.
            m_PrintResources.AddRange(New IDisposable() {imageToPrint, TextFont, TextFont2, format1})
        End Try

    End Sub
    ''' <summary>
    ''' Adds the second PDF page, the one backed by the _23_f944_v image. It draws the contents of
    ''' TextBox153 through TextBox160 using the same scaling and alignment scheme as PrintPage_3.
    ''' </summary>
    Private Sub PrintPage_V()

        Dim TextFont As Font = New Font(My.Resources.Arial_18, 11)
        Dim TextFont2 As Font = New Font(My.Resources.Arial_19, 8)

        Dim LeftMargin As Integer = 0
        Dim TopMargin As Integer = 0
        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle

        Dim format1 As New StringFormat()
        Dim Column As Decimal = 0.712D
        Dim Line As Decimal = 0.74D

        Dim imageToPrint As Image = Nothing
        'scroll to upper left
        Try
            ' This does the same scroll reset as PrintPage_3, but for Panel4 and C1PictureBox4,
            ' because this page's controls live in that panel.
            If C1PictureBox4.Bounds.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If

            C1PdfDocument1.NewPage()

            ' As on page 3, the image is only assigned for 2023, and any other year leaves
            ' imageToPrint as Nothing.
            Select Case g_Year
                Case 2023
                    imageToPrint = My.Resources._23_f944_v
                Case Else
            End Select
            C1PdfDocument1.DrawImage(imageToPrint, C1PdfDocument1.PageRectangle)

            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            rectF1 = New RectangleF(LeftMargin, TopMargin, 250, 25)
            rectF1.Y = TopMargin + Column * TextBox160.Location.Y
            rectF1.X = LeftMargin + Line * TextBox160.Location.X
            C1PdfDocument1.DrawString(TextBox160.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox159.Location.Y
            rectF1.X = LeftMargin + Line * TextBox159.Location.X
            C1PdfDocument1.DrawString(TextBox159.Text, TextFont, Brushes.Black, rectF1, format1)
            ' TextBox158 and TextBox157 move only Y and keep TextBox159's X, so the three lines
            ' print left-aligned under one another at that X.
            rectF1.Y = TopMargin + Column * TextBox158.Location.Y
            C1PdfDocument1.DrawString(TextBox158.Text, TextFont, Brushes.Black, rectF1, format1)
            rectF1.Y = TopMargin + Column * TextBox157.Location.Y
            C1PdfDocument1.DrawString(TextBox157.Text, TextFont, Brushes.Black, rectF1, format1)
            ' The extra 5 units push this combined line slightly below TextBox156's scaled
            ' position.
            rectF1.Y = TopMargin + Column * TextBox156.Location.Y + 5
            ' The three values are joined as "TextBox156, TextBox155 TextBox154", using a comma
            ' and space after the first and a single space before the last. They are drawn as one
            ' string in the 250-wide box.
            C1PdfDocument1.DrawString(TextBox156.Text & Chr(44) & Chr(32) & TextBox155.Text & Chr(32) & TextBox154.Text, TextFont, Brushes.Black, rectF1, format1)

            ' A new 110-wide box with Far alignment right-aligns the single amount, with X and Y
            ' both taken from TextBox153.
            rectF1 = New RectangleF(LeftMargin, TopMargin, 110, 25)
            format1.Alignment = StringAlignment.Far

            rectF1.Y = TopMargin + Column * TextBox153.Location.Y
            rectF1.X = LeftMargin + Line * TextBox153.Location.X
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), TextFont, Brushes.Black, rectF1, format1)
        Finally
            ' The fonts, image and format are added to m_PrintResources in Finally, exactly as
            ' page 3 does, so they are collected even if drawing fails partway.
            m_PrintResources.AddRange(New IDisposable() {imageToPrint, TextFont, TextFont2, format1})
        End Try

    End Sub

End Class
