' Renders one page of the form into the C1 PDF document. It starts a new page, lays a background
' image over the whole page rectangle, and then writes the form's current text box values and
' check box marks on top. Each value is placed at its control's on-screen location, scaled by two
' fixed factors, so moving a control on the form moves its printed value too. Amounts pass through
' ConvertPrintingAmount before drawing. The fonts, string format and image are handed to
' m_PrintResources instead of being disposed here.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports C1.Win.C1List

Partial Friend Class PR_944_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Text boxes whose Text values PrintPage_2 prints; each one's Location on the form also
    ''' decides where its value lands on the PDF page.
    ''' </summary>
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox

#Region "Print Test"
    ''' <summary>
    ''' Items that PrintPage_2 reads through late-bound CallByName property lookups with indices 1
    ''' to 12. Collection indices start at 1, so when CheckBox5 is checked the collection needs at
    ''' least twelve items or the loop throws.
    ''' </summary>
    Dim Months As New Collection
    ''' <summary>
    ''' Draws every field of this page in a fixed order, reusing one RectangleF and one StringFormat
    ''' and changing only the coordinates, size or alignment that differ from the previous field.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim drawFont As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(803982), 11)
        Dim drawFont1 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804008), 8)
        Dim CurrentX As Integer = 0
        Dim CurrentY As Integer = 0

        Dim bounds As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat

        ' Form-to-PDF scale factors: the first scales X and the second scales Y, despite the
        ' names. A control at (200, 100) prints at X = 200 × 0.74 = 148 and Y = 100 × 0.712 =
        ' 71.2.
        Dim DistanceBetweenTwoLines As Decimal = 0.74D
        Dim DistanceBetweenTwo_Lines As Decimal = 0.712D

        Dim objImage As Image = Nothing
        Try


            ' Control locations inside a scrolled panel shift by the scroll offset. A negative Y
            ' means the panel is scrolled, so it is reset to the origin before any location is
            ' read.
            Dim point As Point = Me.C1PictureBox2.Bounds.Location
            If point.Y < 0 Then
                Me.Panel2.AutoScrollPosition = New Point(0, 0)
            End If


            ' The page is added and its background image is drawn before any text, so the values
            ' are painted over the image and not hidden by it.
            Me.C1PdfDocument1.NewPage()
            If Utility.g_Year = 2023 Then
                objImage = My.Resources._23_f944_2
            End If

            Me.C1PdfDocument1.DrawImage(objImage, Me.C1PdfDocument1.PageRectangle)


            ' Text is centred vertically within each 25-unit-high box and, for now, left-aligned
            ' horizontally.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' A 250-wide box for the left-aligned fields; only X and Y are changed below, so the
            ' width carries over.
            bounds = New RectangleF(CurrentX, CurrentY, 250, 25)

            ' Y is set once for TextBox29 and reused for TextBox30, so both print on the same line
            ' and differ only in X.
            bounds.Y = CurrentY + (Me.TextBox29.Location.Y * DistanceBetweenTwo_Lines)
            bounds.X = CurrentX + (Me.TextBox29.Location.X * DistanceBetweenTwoLines)
            Me.C1PdfDocument1.DrawString(Me.TextBox29.Text, drawFont, Brushes.Black, bounds, sf)

            bounds.X = CurrentX + (Me.TextBox30.Location.X * DistanceBetweenTwoLines)
            Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, drawFont, Brushes.Black, bounds, sf)

            ' Each check box prints a mark at its own location, and only when it is checked.
            If Me.CheckBox4.Checked = True Then
                bounds.Y = CurrentY + (Me.CheckBox4.Location.Y * DistanceBetweenTwo_Lines)
                bounds.X = CurrentX + (Me.CheckBox4.Location.X * DistanceBetweenTwoLines)
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804034), drawFont, Brushes.Black, bounds, sf)
            End If
            If Me.CheckBox5.Checked = True Then
                bounds.Y = CurrentY + (Me.CheckBox5.Location.Y * DistanceBetweenTwo_Lines)
                bounds.X = CurrentX + (Me.CheckBox5.Location.X * DistanceBetweenTwoLines)
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804040), drawFont, Brushes.Black, bounds, sf)
            End If

            bounds.Y = CurrentY + (Me.TextBox97.Location.Y * DistanceBetweenTwo_Lines)
            bounds.X = CurrentX + (Me.TextBox97.Location.X * DistanceBetweenTwoLines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox97.Text, 2, False), drawFont, Brushes.Black, bounds, sf)


            ' Amounts use a narrower box with far alignment, so each value ends at the box's right
            ' edge. For example, TextBox96 at X 500 gives a box from 370 to 480, with the text
            ' ending at 480.
            bounds = New RectangleF(CurrentX, CurrentY, 110, 25)
            sf.Alignment = StringAlignment.Far
            bounds.Y = CurrentY + (Me.TextBox96.Location.Y * DistanceBetweenTwo_Lines)
            bounds.X = CurrentX + (Me.TextBox96.Location.X * DistanceBetweenTwoLines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox96.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            ' X is kept from TextBox96, so TextBox98 prints right-aligned in the same column.
            bounds.Y = CurrentY + (Me.TextBox98.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox98.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            ' A new column starts at TextBox71's X. The boxes after it change only Y, so they all
            ' line up on this column's right edge.
            bounds.Y = CurrentY + (Me.TextBox71.Location.Y * DistanceBetweenTwo_Lines)
            bounds.X = CurrentX + (Me.TextBox71.Location.X * DistanceBetweenTwoLines)

            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox84.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox84.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox85.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox85.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox86.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox86.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox87.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox87.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox88.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox88.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox99.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox99.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox100.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox100.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox89.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox26.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox90.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox90.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            bounds.Y = CurrentY + (Me.TextBox27.Location.Y * DistanceBetweenTwo_Lines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), drawFont, Brushes.Black, bounds, sf)



            ' TextBox69 is printed only when CheckBox5 is checked, and it uses the 110-wide,
            ' far-aligned box still in effect.
            If Me.CheckBox5.Checked = True Then
                bounds.Y = CurrentY + (Me.TextBox69.Location.Y * DistanceBetweenTwo_Lines)
                bounds.X = CurrentX + (Me.TextBox69.Location.X * DistanceBetweenTwoLines)
                Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), drawFont, Brushes.Black, bounds, sf)
            End If


            ' TextBox28 gets a narrower 70-wide box and stays right-aligned.
            bounds = New RectangleF(CurrentX, CurrentY, 70, 25)
            sf.Alignment = StringAlignment.Far
            bounds.Y = CurrentY + (Me.TextBox28.Location.Y * DistanceBetweenTwo_Lines)
            bounds.X = CurrentX + (Me.TextBox28.Location.X * DistanceBetweenTwoLines)
            Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), drawFont, Brushes.Black, bounds, sf)

            If Me.CheckBox5.Checked = True Then
                ' Only runs when CheckBox5 is checked. Each item whose first looked-up property
                ' differs from the compared string is printed at a position taken from two nested
                ' property lookups, scaled like the controls, and the amount comes from a third
                ' lookup.
                For index = 1 To 12
                    If CallByName(Months(index), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804046), CallType.Get) <> eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804058) Then
                        bounds.Y = CurrentY + (CallByName(CallByName(Months(index), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804070), CallType.Get), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804090), CallType.Get) * DistanceBetweenTwo_Lines)
                        bounds.X = CurrentX + (CallByName(CallByName(Months(index), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804096), CallType.Get), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804116), CallType.Get) * DistanceBetweenTwoLines)

                        Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(CallByName(Months(index), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(804122), CallType.Get), 2, False), drawFont, Brushes.Black, bounds, sf)
                    End If
                Next
            End If


        Finally
            ' Runs even if drawing throws, so the image, both fonts and the format always reach
            ' m_PrintResources; this method never disposes them itself.
            m_PrintResources.AddRange(New IDisposable() {objImage, drawFont, drawFont1, sf})
        End Try

    End Sub

#End Region
End Class
