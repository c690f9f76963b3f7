' Renders the first two pages of a form into the shared C1PdfDocument1, drawing a full-page
' background image on each and then writing each on-screen control's text at a position scaled
' from that control's location on the form. PrintPage_1 draws on whatever page is current, while
' PrintPage_2 calls NewPage first, so PrintPage_1 has to run before PrintPage_2 for the pages to
' come out in order. Plain text such as names is left-aligned in 250-wide boxes. Amounts pass
' through ConvertPrintingAmount and are right-aligned in narrower fixed-width boxes. Fonts, the
' string format and the image are not disposed here but handed to m_PrintResources.
Imports System.Drawing.Printing
Imports C1.C1Pdf
Imports C1.Win.C1List
Imports System.Data.SqlClient

Partial Friend Class PR_944_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Builds page one: background image, a row of nine array fields, single text boxes, one
    ''' optional check mark, then two right-aligned columns of amounts.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Factors that scale form coordinates to PDF page units. For example, a control at X=400,
        ' Y=500 lands at 400*0.74=296 and 500*0.712=356. The Decimal product is narrowed into the
        ' Single fields of RectangleF.
        Dim intHorizontalSpace As Decimal = 0.74D
        Dim intVerticalSpace As Decimal = 0.712D

        ' The family name comes from StringTable and the size is 11. Every DrawString call on this
        ' page uses this font.
        Dim e_Font As New Font(StringTable.GetText(812468), 11)
        Dim e_Font_Topic As New Font(StringTable.GetText(812494), 8)

        Dim e_StartX As Integer = 0
        Dim e_StartY As Integer = 0

        Dim e_RectF As RectangleF = C1PdfDocument1.PageRectangle
        Dim e_StringFormat As New StringFormat
        Dim e_Image As Image


        Try
            'Get Page Left Top
            Dim screenRect As Rectangle = C1PictureBox1.Bounds
            ' A negative top means Panel1 is scrolled down. Scrolling back to the origin before
            ' any Location is read keeps positions taken from the panel's layout free of the
            ' scroll offset.
            Dim topPoint As Point = screenRect.Location
            If topPoint.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)

            End If

            ' Only the year 2023 loads a background. For any other g_Year, e_Image is still
            ' Nothing when it reaches DrawImage. If the file is missing, Image.FromFile throws,
            ' and the Finally block still queues the resources.
            e_Image = Nothing
            Select Case g_Year
                Case 2023
                    e_Image = Image.FromFile(g_strPayrollImagePath & StringTable.GetText(812520))
            End Select

            ' The background is stretched over the whole page rectangle and drawn before any text,
            ' so the field values appear on top of it.
            C1PdfDocument1.DrawImage(e_Image, C1PdfDocument1.PageRectangle)

            'Draw Text
            e_StringFormat.LineAlignment = System.Drawing.StringAlignment.Center
            ' Text is left-aligned horizontally and centred vertically inside each 25-unit-high
            ' box, so a value sits on the middle of the form line rather than at its top.
            e_StringFormat.Alignment = System.Drawing.StringAlignment.Near


            'Print 1

            e_RectF = New RectangleF(e_StartX, e_StartY, 250, 25)

            ' Y is taken from element 0 only. All nine array fields (0 to 8) are drawn on that
            ' same row, and only X changes between them.
            e_RectF.Y = e_StartY + (myTextBoxArray1(0).Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (myTextBoxArray1(0).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(1).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(2).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(3).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(4).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(5).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(6).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(7).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (myTextBoxArray1(8).Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)


            ' TextBox2 to TextBox5 each set their own row. TextBox6 and TextBox7 below keep
            ' TextBox5's Y and share its row.
            e_RectF.Y = e_StartY + (TextBox2.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox2.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox2.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox3.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox3.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox3.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox4.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox4.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox4.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox5.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox5.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox5.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)


            e_RectF.X = e_StartX + (TextBox6.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox6.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (TextBox7.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox7.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            ' When the box is checked, a fixed string from StringTable is drawn at the check box's
            ' own position. When it is unchecked, nothing is drawn there.
            If CheckBox1.Checked = True Then
                e_RectF.Y = e_StartY + (CheckBox1.Location.Y * intVerticalSpace)
                e_RectF.X = e_StartX + (CheckBox1.Location.X * intHorizontalSpace)
                C1PdfDocument1.DrawString(StringTable.GetText(812550), e_Font, Brushes.Black, e_RectF, e_StringFormat)
            End If
            'Print R1
            e_RectF = New RectangleF(e_StartX, e_StartY, 110, 25)
            ' Amounts switch to right alignment in a 110-wide box, so each value ends at X+110.
            ' For example, TextBox9 at X=600 maps to 444, and its text ends at 554.
            e_StringFormat.Alignment = System.Drawing.StringAlignment.Far

            e_RectF.Y = e_StartY + (TextBox9.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox9.Location.X * intHorizontalSpace)
            ' Each amount is formatted by ConvertPrintingAmount, always with the arguments 2 and
            ' False, before it is drawn.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            ' TextBox10 keeps TextBox9's X, so it prints in the same column. Only the row changes.
            e_RectF.Y = e_StartY + (TextBox10.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox19.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox19.Location.X * intHorizontalSpace)
            ' TextBox19 sets a new column. TextBox21, 22, 25, 70, 81, 82 and 83 below reuse this X
            ' and change only Y.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox21.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox22.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox25.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox70.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox81.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox81.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox82.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox82.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox83.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox83.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            'Print R1
            e_RectF = New RectangleF(e_StartX, e_StartY, 85, 25)
            ' A narrower 85-wide right-aligned box is used for the second group of amount columns.
            e_StringFormat.Alignment = System.Drawing.StringAlignment.Far

            e_RectF.Y = e_StartY + (TextBox11.Location.Y * intVerticalSpace)
            ' TextBox11's X is the column for TextBox77, 80, 13, 15 and 17 below.
            e_RectF.X = e_StartX + (TextBox11.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox77.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox77.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox80.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox80.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox13.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox15.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox17.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox12.Location.Y * intVerticalSpace)
            ' The column moves to TextBox12's X, which TextBox78, 79, 14, 16 and 18 share.
            e_RectF.X = e_StartX + (TextBox12.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox78.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox78.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox79.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox79.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox14.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox16.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox18.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

        Finally
            ' This runs even if loading or drawing throws. e_Image may be Nothing here, either
            ' because the year did not match or because FromFile failed before assigning it.
            m_PrintResources.AddRange(New IDisposable() {e_Image, e_Font, e_Font_Topic, e_StringFormat})
        End Try

    End Sub

    ''' <summary>
    ''' Builds page two on a fresh PDF page. The text fields, the check marks and several amount
    ''' groups are drawn, and CheckBox5 controls the extra amount lines.
    ''' </summary>
    Private Sub PrintPage_2()

        Dim intHorizontalSpace As Decimal = 0.74D
        Dim intVerticalSpace As Decimal = 0.712D
        ' The page-two font family comes from a separate StringTable entry, but the size is 11 as
        ' on page one.
        Dim e_Font As New Font(StringTable.GetText(812556), 11)
        Dim e_Font_Topic As New Font(StringTable.GetText(812582), 8)

        Dim e_StartX As Integer = 0
        Dim e_StartY As Integer = 0


        Dim e_RectF As RectangleF = C1PdfDocument1.PageRectangle
        Dim e_StringFormat As New StringFormat
        Dim e_Image As Image


        Try
            'Get Page Left Top
            Dim screenRect As Rectangle = C1PictureBox2.Bounds

            Dim topPoint As Point = screenRect.Location

            ' Same scroll reset as page one, applied to Panel2 based on C1PictureBox2's top.
            If topPoint.Y < 0 Then

                Panel2.AutoScrollPosition = New Point(0, 0)

            End If

            'Add New Page
            e_Image = Nothing
            ' Starts a new page before the background is drawn. Without this, page two would be
            ' painted over page one.
            C1PdfDocument1.NewPage()
            Select Case g_Year
                Case 2023
                    ' As on page one, only 2023 loads a background, and other years leave e_Image
                    ' as Nothing.
                    e_Image = Image.FromFile(g_strPayrollImagePath & StringTable.GetText(812608))
            End Select

            C1PdfDocument1.DrawImage(e_Image, C1PdfDocument1.PageRectangle)

            'Draw Text
            e_StringFormat.LineAlignment = System.Drawing.StringAlignment.Center
            e_StringFormat.Alignment = System.Drawing.StringAlignment.Near

            e_RectF = New RectangleF(e_StartX, e_StartY, 250, 25)

            ' TextBox30 below shares TextBox29's row and moves only horizontally.
            e_RectF.Y = e_StartY + (TextBox29.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox29.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox29.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.X = e_StartX + (TextBox30.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(TextBox30.Text, e_Font, Brushes.Black, e_RectF, e_StringFormat)

            If CheckBox4.Checked = True Then
                e_RectF.Y = e_StartY + (CheckBox4.Location.Y * intVerticalSpace)
                e_RectF.X = e_StartX + (CheckBox4.Location.X * intHorizontalSpace)
                C1PdfDocument1.DrawString(StringTable.GetText(812638), e_Font, Brushes.Black, e_RectF, e_StringFormat)
            End If

            ' CheckBox5 also decides, further down, whether TextBox69 and the twelve monthly
            ' amounts are printed.
            If CheckBox5.Checked Then
                e_RectF.Y = e_StartY + (CheckBox5.Location.Y * intVerticalSpace)
                e_RectF.X = e_StartX + (CheckBox5.Location.X * intHorizontalSpace)
                C1PdfDocument1.DrawString(StringTable.GetText(812644), e_Font, Brushes.Black, e_RectF, e_StringFormat)
            End If

            e_RectF = New RectangleF(e_StartX, e_StartY, 110, 25)
            e_StringFormat.Alignment = System.Drawing.StringAlignment.Far

            ' X is set before Y here, unlike the other fields. The order does not matter because
            ' each is assigned independently.
            e_RectF.X = e_StartX + (TextBox98.Location.X * intHorizontalSpace)
            e_RectF.Y = e_StartY + (TextBox98.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox98.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox71.Location.Y * intVerticalSpace)
            ' TextBox71's X becomes the column for TextBox84, 87, 99, 89 and 27, which change only
            ' Y.
            e_RectF.X = e_StartX + (TextBox71.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox84.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox84.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox87.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox87.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox99.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox99.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox89.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            e_RectF.Y = e_StartY + (TextBox27.Location.Y * intVerticalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            ' TextBox69 is printed only when CheckBox5 is checked, and at its own row and column.
            If CheckBox5.Checked = True Then
                e_RectF.Y = e_StartY + (TextBox69.Location.Y * intVerticalSpace)
                e_RectF.X = e_StartX + (TextBox69.Location.X * intHorizontalSpace)
                C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)
            End If

            ' The box shrinks to 80 wide for TextBox28 and the monthly amounts. Each is
            ' right-aligned so that its text ends at X+80.
            e_RectF = New RectangleF(e_StartX, e_StartY, 80, 25)

            e_StringFormat.Alignment = System.Drawing.StringAlignment.Far
            e_RectF.Y = e_StartY + (TextBox28.Location.Y * intVerticalSpace)
            e_RectF.X = e_StartX + (TextBox28.Location.X * intHorizontalSpace)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)

            If CheckBox5.Checked = True Then
                ' Months is indexed from 1 to 12, so it needs at least 13 slots. Each month is
                ' placed at its own location.
                For i = 1 To 12
                    ' Blank months are skipped, so empty text never reaches ConvertPrintingAmount
                    ' and nothing is drawn in those places.
                    If Months(i).Text <> "" Then
                        e_RectF.Y = e_StartY + (Months(i).Location.Y * intVerticalSpace)
                        e_RectF.X = e_StartX + (Months(i).Location.X * intHorizontalSpace)
                        C1PdfDocument1.DrawString(ConvertPrintingAmount(Months(i).Text, 2, False), e_Font, Brushes.Black, e_RectF, e_StringFormat)
                    End If
                Next
            End If

        Finally
            ' As on page one, disposal is deferred by queuing these objects in m_PrintResources
            ' instead of disposing them here.
            m_PrintResources.AddRange(New IDisposable() {e_Image, e_Font, e_Font_Topic, e_StringFormat})
        End Try

    End Sub

End Class
