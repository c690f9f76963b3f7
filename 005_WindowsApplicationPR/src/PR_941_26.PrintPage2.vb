' Draws the second page of the printed form into C1PdfDocument1. A background image chosen by year
' covers the page, then the text of the on-screen text boxes and an X for each checked box are
' drawn over it. Most positions come from each control's Location multiplied by fixed horizontal
' and vertical factors, so moving a control in the designer also moves its printed text. A few
' check marks use fixed page coordinates instead. PrintPage_2 calls NewPage itself, so the order
' in which the caller runs the page methods sets the page order in the PDF.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Partial Friend Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Scrollable container for the form fields. Its scroll position is reset before drawing
    ''' because scrolling shifts child Locations, and those Locations become PDF coordinates.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' PrintPage_2 reads these controls only for their Text, Checked and Location. Their designer
    ''' Location decides where each value lands on the page.
    ''' </summary>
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
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PrintPage_2 treats a negative Y for this control as the sign that Panel2 is scrolled away
    ''' from the top.
    ''' </summary>
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox

    ''' <summary>
    ''' Adds one PDF page and fills it from the form. The form image goes first, then each field is
    ''' placed at its on-screen position scaled to the page. Any exception ends the drawing early
    ''' and is passed on to ActPrint_Click, which reports it and saves no partly drawn form.
    ''' </summary>
    Private Sub PrintPage_2()
        '20140121 
        Dim fntDynamic_Small_Ver1 As Font = New Font(Utility.C1Font_StringFormat_Get(10), 11)   '20140131     

        Dim fntDynamic_Small As Font = New Font(Utility.C1Font_StringFormat_Get(10), 8)
        ' Both offsets are added to every coordinate, so changing them shifts the whole printed
        ' layout at once.
        Dim intAdd_X1 As Integer = 0
        Dim intAdd_Y1 As Integer = 0
        ' The Decimal constructor with scale 3 gives 0.725 here and 0.713 on the next line. These
        ' convert form pixels to page units. For example, a control at (120, 40) prints at X = 87
        ' and Y = 28.52.
        Dim decFontWidth As Decimal = New Decimal(725, 0, 0, False, 3)
        Dim decFontHeight As Decimal = New Decimal(713, 0, 0, False, 3)

        Dim rectF1 As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim objStringFormat As StringFormat = New StringFormat()
        Dim imageSignature3 As Image = Nothing

        Try
            ' Resetting to (0, 0) restores design-time Locations before any of them are scaled.
            ' Otherwise text from a scrolled panel would print too high on the page.
            If Me.C1PictureBox2.Bounds.Location.Y < 0 Then
                Me.Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            ' The page exists from here on.
            Me.C1PdfDocument1.NewPage()


            ' Only 2026 and 2027 choose an image. Any other year leaves imageSignature3 as
            ' Nothing. Image.FromFile throws if the file is missing, which ends the page there.
            Select Case Utility.g_Year
                Case 2026   '20140128
                    ' The file name is appended directly to the path, so g_strPayrollImagePath
                    ' must already end with a directory separator.
                    imageSignature3 = Image.FromFile(Utility.g_strPayrollImagePath & "PR_D_2013_922_p2.png")
                Case 2027
                    imageSignature3 = Image.FromFile(Utility.g_strPayrollImagePath & "PR_D_2013_922_p2_Ver3.png")

            End Select


            '20140121
            objStringFormat.LineAlignment = StringAlignment.Center
            ' Centred vertically within the 25-unit box height and left-aligned, so each value
            ' starts at its control's scaled X.
            objStringFormat.Alignment = StringAlignment.Near


            ' Only X and Y are changed after this, so every text field below keeps this 250 by 25
            ' box until the amounts section replaces it.
            rectF1 = New RectangleF(intAdd_X1, intAdd_Y1, 250, 25)

            ' The image is stretched over the whole page rectangle and drawn first, so all later
            ' text lands on top of it.
            Me.C1PdfDocument1.DrawImage(imageSignature3, Me.C1PdfDocument1.PageRectangle)


            ' Decimal times Integer is a Decimal, which is narrowed to Single when stored in the
            ' RectangleF.
            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox29.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox29.Location.X)

            Me.C1PdfDocument1.DrawString(Me.TextBox29.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' Only X changes, so this value shares the row (Y) computed for TextBox29.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox30.Location.X)

            Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' A check mark moves 5 units up and 2 right of the checkbox's scaled Location. When
            ' the box is unchecked, rectF1 is left untouched, and the next field sets its own X
            ' and Y.
            If Me.CheckBox4.Checked = True Then
                rectF1.Y = intAdd_Y1 + (decFontHeight * Me.CheckBox4.Location.Y) - 5
                rectF1.X = intAdd_X1 + (decFontWidth * Me.CheckBox4.Location.X) + 2
                Me.C1PdfDocument1.DrawString("x", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If


            If Me.CheckBox5.Checked = True Then
                rectF1.Y = intAdd_Y1 + (decFontHeight * Me.CheckBox5.Location.Y) - 5
                rectF1.X = intAdd_X1 + (decFontWidth * Me.CheckBox5.Location.X) + 2
                Me.C1PdfDocument1.DrawString("x", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If

            If Me.CheckBox6.Checked = True Then
                rectF1.Y = intAdd_Y1 + (decFontHeight * Me.CheckBox6.Location.Y) - 5
                rectF1.X = intAdd_X1 + (decFontWidth * Me.CheckBox6.Location.X) + 2
                Me.C1PdfDocument1.DrawString("x", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If
            ' Unlike CheckBox4 to CheckBox6, this mark gets no +2 horizontal nudge.
            If Me.CheckBox7.Checked = True Then
                rectF1.Y = intAdd_Y1 + (decFontHeight * Me.CheckBox7.Location.Y) - 5
                rectF1.X = intAdd_X1 + (decFontWidth * Me.CheckBox7.Location.X)
                Me.C1PdfDocument1.DrawString("x", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If


            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox35.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox35.Location.X) + 4
            ' Every occurrence of "X-" is removed from the text before printing, not just a
            ' leading one.
            Me.C1PdfDocument1.DrawString(Me.TextBox35.Text.Replace("X-", ""), fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            If Me.CheckBox8.Checked = True Then
                ' CheckBox8 to CheckBox11 are placed at fixed page coordinates that skip the scale
                ' factors. Moving these checkboxes on the form does not move their printed X.
                rectF1.Y = intAdd_Y1 + 124
                rectF1.X = intAdd_X1 + 484
                Me.C1PdfDocument1.DrawString("X", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If

            If Me.CheckBox9.Checked = True Then
                rectF1.Y = intAdd_Y1 + 402
                rectF1.X = intAdd_X1 + 67
                Me.C1PdfDocument1.DrawString("X", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            End If

            If Me.CheckBox10.Checked = True Then
                rectF1.Y = intAdd_Y1 + 443
                rectF1.X = intAdd_X1 + 67
                Me.C1PdfDocument1.DrawString("X", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox36.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox36.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' Shares the row of TextBox36, because Y is not recomputed.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox37.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox38.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox38.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox38.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' TextBox180 to TextBox183 all reuse TextBox38's Y, so they print on one line, and
            ' only their X values differ.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox180.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox180.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox181.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox181.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)


            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox182.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox182.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox183.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox183.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox39.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox39.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox39.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox40.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox40.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox40.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox42.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox42.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox42.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' Printed on TextBox42's row even though TextBox41's own Y is never read.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox41.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox41.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            If Me.CheckBox11.Checked = True Then
                rectF1.Y = intAdd_Y1 + 587
                rectF1.X = intAdd_X1 + 552
                Me.C1PdfDocument1.DrawString("X", fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)
            End If


            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox43.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox43.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox43.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' Uses TextBox43's Y, so TextBox52's own vertical position has no effect.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox52.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox52.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox51.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox51.Location.X)

            Me.C1PdfDocument1.DrawString(Me.TextBox51.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox44.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox44.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox44.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            ' Shares TextBox44's row. The same pattern pairs TextBox49 with TextBox45 and
            ' TextBox47 and TextBox48 with TextBox46 below.
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox50.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox50.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            '20141023
            '==========================
            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox45.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox45.Location.X)

            Me.C1PdfDocument1.DrawString(Me.TextBox45.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox49.Location.X)

            Me.C1PdfDocument1.DrawString(Me.TextBox49.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)


            '=======================


            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox46.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox46.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox46.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox47.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox47.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox48.Location.X)
            Me.C1PdfDocument1.DrawString(Me.TextBox48.Text, fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)


            ' Amounts use a narrower 125-unit box with far alignment, so each number ends at the
            ' box's right edge and the digits line up.
            rectF1 = New RectangleF(intAdd_X1, intAdd_Y1, 125, 25)
            objStringFormat.Alignment = StringAlignment.Far

            ' X is set only once, from TextBox31. TextBox32 to TextBox34 print in the same column,
            ' and only their Y comes from their own Location.
            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox31.Location.Y)
            rectF1.X = intAdd_X1 + (decFontWidth * Me.TextBox31.Location.X)
            ' The raw text passes through ConvertPrintingAmount with 2 and False before drawing,
            ' so the printed value can differ from the on-screen text.
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox31.Text, 2, False), fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox32.Location.Y)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox32.Text, 2, False), fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox33.Location.Y)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox33.Text, 2, False), fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)

            rectF1.Y = intAdd_Y1 + (decFontHeight * Me.TextBox34.Location.Y)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox34.Text, 2, False), fntDynamic_Small_Ver1, Brushes.Black, rectF1, objStringFormat)


        Finally
            ' Runs on success and on exception alike. The image, format and fonts are handed to
            ' m_PrintResources instead of being disposed here, so their lifetime is left to the
            ' owner of that list.
            m_PrintResources.AddRange(New IDisposable() {imageSignature3, objStringFormat, fntDynamic_Small, fntDynamic_Small_Ver1})
        End Try
    End Sub

End Class
