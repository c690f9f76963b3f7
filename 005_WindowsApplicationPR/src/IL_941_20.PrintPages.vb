' Builds a two-page PDF of a filled-in form: each page draws a scanned form image for g_Year
' across the whole PDF page, then writes the on-screen entries on top of it. Each control is
' placed by multiplying its on-screen Location by per-page factors, so moving a control on the
' form moves its printed value. PrintPage_1 writes on the document's current page and PrintPage_2
' calls NewPage first, so the two must run in that order. Both add their fonts and formats to
' printResources rather than disposing them.
Imports C1.Win.C1Ribbon
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports System.Math
Partial Class IL_941_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

   ''' <summary>
   ''' myTaxInfoTextBoxArray index 0 prints on page 1 and indexes 1 to 6 on page 2; myTextBoxArray1
   ''' prints on page 1 and arrays 2 and 3 on page 2. Each computation array is read at indexes 0 to
   ''' 31, so it must be filled with at least 32 boxes before printing.
   ''' </summary>
   Dim myTaxInfoTextBoxArray(), myTextBoxArray1(), myTextBoxArray2(), myTextBoxArray3() As System.Windows.Forms.TextBox
   ''' <summary>The fonts and formats the pages draw with. The PDF reads them until its Save, so
   ''' ActPrint_Click disposes them after it.</summary>
   Private ReadOnly printResources As New List(Of IDisposable)

    ''' <summary>
    ''' The print routines read these controls for both the text to print and where to print it.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents C1PictureBox2 As C1.Win.C1Input.C1PictureBox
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

   ''' <summary>
   ''' Draws page 1 on the PDF's current page without adding a page, so it has to run before
   ''' PrintPage_2.
   ''' </summary>
   Private Sub PrintPage_1()
      ' Screen-to-page factors. For example, a text box at Location (200, 100) prints at X = 200 *
      ' 0.725 = 145 and Y = 100 * 0.712 = 71.2.
      Dim LeftMargin As Single = 0.725 'Increase to move right
      Dim TopMargin As Single = 0.712 'Increase to move down

      Dim ff As New Font("Arial", 11)
      Dim ff2 As New Font("Arial", 8)
      Dim ff3 As New Font("Arial", 12)
      Dim bounds As RectangleF
      Dim dblAmount As Double
      Dim fmt As New StringFormat
      Dim x As Integer = 0
      Dim y As Integer = 0
      printResources.AddRange(New IDisposable() {ff, ff2, ff3, fmt})

      bounds = C1PdfDocument1.PageRectangle
      Try

         ' A negative Y on C1PictureBox1 means Panel1 is scrolled down. The scroll is reset to the
         ' top before any control Location is read below.
         Dim CurrentScrollPosition As System.Drawing.Rectangle = C1PictureBox1.Bounds
         Dim CurrentLocation As System.Drawing.Point = CurrentScrollPosition.Location
         If CurrentLocation.Y < 0 Then
            Panel1.AutoScrollPosition = New Point(0, 0)
         End If

         Dim ImportedImage As Image = Nothing
         ' Only 2021, 2022 and 2023 have a form image; for any other year ImportedImage stays
         ' Nothing.
         Select Case g_Year
            Case Is = 2023
               ImportedImage = My.Resources.IL_941_23_1
            Case Is = 2022
               ImportedImage = My.Resources.IL_941_22_1
            Case Is = 2021
               ImportedImage = My.Resources.IL_941_21_1
         End Select
         ' The image fills PageRectangle, so the scaled control positions line up with the printed
         ' form.
         Me.C1PdfDocument1.DrawImage(ImportedImage, C1PdfDocument1.PageRectangle)

         ' Each text is centred vertically in a 250 by 25 box whose top-left corner is the scaled
         ' Location.
         fmt.LineAlignment = StringAlignment.Center
         fmt.Alignment = StringAlignment.Near

         bounds = New RectangleF(x, y, 250, 25)

         bounds.Y = y + TextBox1.Location.Y * TopMargin
         bounds.X = x + TextBox1.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox1.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox2.Location.Y * TopMargin
         bounds.X = x + TextBox2.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox2.Text, ff, Brushes.Black, bounds, fmt)

         ' TextBox3 to TextBox6 keep the X of TextBox2, so they print in one column at their own
         ' heights.
         bounds.Y = y + TextBox3.Location.Y * TopMargin
         Me.C1PdfDocument1.DrawString(TextBox3.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox4.Location.Y * TopMargin
         Me.C1PdfDocument1.DrawString(TextBox4.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox5.Location.Y * TopMargin
         Me.C1PdfDocument1.DrawString(TextBox5.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox6.Location.Y * TopMargin
         Me.C1PdfDocument1.DrawString(TextBox6.Text, ff, Brushes.Black, bounds, fmt)
         ' TextBox7 and TextBox20 keep the Y of TextBox6 and only move across.
         bounds.X = x + TextBox7.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox7.Text, ff, Brushes.Black, bounds, fmt)
         bounds.X = x + TextBox20.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox20.Text, ff, Brushes.Black, bounds, fmt)

         If CheckBox1.Checked Then
            ' The 7-point lift raises the X onto the box. For example, a check box at Y 300 prints
            ' at 300 * 0.712 - 7 = 206.6.
            bounds.Y = y + CheckBox1.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox1.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox2.Checked Then
            bounds.Y = y + CheckBox2.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox2.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox3.Checked Then
            bounds.Y = y + CheckBox3.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox3.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox4.Checked Then
            bounds.Y = y + CheckBox4.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox4.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox5.Checked Then
            bounds.Y = y + CheckBox5.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox5.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox7.Checked Then
            bounds.Y = y + CheckBox7.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox7.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox8.Checked Then
            bounds.Y = y + CheckBox8.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox8.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If
         If CheckBox9.Checked Then
            bounds.Y = y + CheckBox9.Location.Y * TopMargin - 7
            bounds.X = x + CheckBox9.Location.X * LeftMargin
            Me.C1PdfDocument1.DrawString("X", ff, Brushes.Black, bounds, fmt)
         End If

         bounds.Y = y + TextBox8.Location.Y * TopMargin
         bounds.X = x + TextBox8.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox8.Text, ff, Brushes.Black, bounds, fmt)
         bounds.X = x + TextBox9.Location.X * LeftMargin
         bounds.Y = y + TextBox9.Location.Y * TopMargin
         Me.C1PdfDocument1.DrawString(TextBox9.Text, ff, Brushes.Black, bounds, fmt)
         ' TextBox10 shares TextBox9's Y.
         bounds.X = x + TextBox10.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox10.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox18.Location.Y * TopMargin
         bounds.X = x + TextBox18.Location.X * LeftMargin
         Me.C1PdfDocument1.DrawString(TextBox18.Text, ff, Brushes.Black, bounds, fmt)
         bounds.Y = y + TextBox19.Location.Y * TopMargin
         bounds.X = x + TextBox19.Location.X * LeftMargin
         ' TextBox19 alone uses the 12-point font.
         Me.C1PdfDocument1.DrawString(TextBox19.Text, ff3, Brushes.Black, bounds, fmt)

         '''''''''''''''''''''''''Handle Tax info TEXTBOXES
         bounds = New RectangleF(x, y, 80, 25)
         ' From here on, every value is right-aligned in an 80-wide box, so numbers end at the
         ' same edge. For example, a box at X 520 spans 377 to 457.
         fmt.Alignment = StringAlignment.Far
         If myTaxInfoTextBoxArray(0).TextLength > 0 Then
            bounds.Y = y + myTaxInfoTextBoxArray(0).Location.Y * TopMargin
            bounds.X = x + myTaxInfoTextBoxArray(0).Location.X * LeftMargin
            ' For example, "1234.5" becomes "1,234.50" and then "1234.50". Text that is not a
            ' number is printed as it is.
            Me.C1PdfDocument1.DrawString(If(Double.TryParse(myTaxInfoTextBoxArray(0).Text, dblAmount), FormatNumber(dblAmount, 2).ToString.Replace(",", ""), myTaxInfoTextBoxArray(0).Text), ff, Brushes.Black, bounds, fmt)
         End If

         '''''''''''''''''''''''''Handle ALL COMPUTATION TEXTBOXES
         For i As Integer = 0 To 31
            ' Empty boxes are skipped, so blank lines on the form stay blank.
            If myTextBoxArray1(i).TextLength > 0 Then
               bounds.Y = y + myTextBoxArray1(i).Location.Y * TopMargin
               bounds.X = x + myTextBoxArray1(i).Location.X * LeftMargin
               Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray1(i).Text, 1, False), ff, Brushes.Black, bounds, fmt)
            End If
         Next i
      Finally
      End Try
   End Sub

   ''' <summary>
   ''' Draws page 2 on a new PDF page with its own scale factors and a 75-wide right-aligned box;
   ''' LineAlignment is left at its default, so text sits at the top of the box, not centred.
   ''' </summary>
   Private Sub PrintPage_2()
      ' For example, Location (300, 500) prints at X = 219 and Y = 360.
      Dim LeftMargin As Single = 0.73
      Dim TopMargin As Single = 0.72
      Dim ff As New Font("Arial", 11)
      Dim ff2 As New Font("Arial", 8)
      Dim bounds As RectangleF
      Dim fmt As StringFormat
      Dim dblAmount As Double
      Dim x As Integer = 0
      Dim y As Integer = 0

      bounds = C1PdfDocument1.PageRectangle
      fmt = New StringFormat()
      printResources.AddRange(New IDisposable() {ff, ff2, fmt})

      Try

         ' Same scroll reset as page 1, for Panel2 and C1PictureBox2.
         Dim CurrentScrollPosition As System.Drawing.Rectangle = C1PictureBox2.Bounds
         Dim CurrentLocation As System.Drawing.Point = CurrentScrollPosition.Location
         If CurrentLocation.Y < 0 Then
            Panel2.AutoScrollPosition = New Point(0, 0)
         End If

         Dim ImportedImage As Image = Nothing

         ' The page is added before the image is drawn, so the image and the values below go onto
         ' page 2.
         C1PdfDocument1.NewPage()
         Select Case g_Year
            Case Is = 2023
               ImportedImage = My.Resources.IL_941_23_2
            Case Is = 2022
               ImportedImage = My.Resources.IL_941_22_2
            Case Is = 2021
               ImportedImage = My.Resources.IL_941_21_2
         End Select
         Me.C1PdfDocument1.DrawImage(ImportedImage, C1PdfDocument1.PageRectangle)

         bounds = New RectangleF(x, y, 75, 25)
         fmt.Alignment = StringAlignment.Far

         '''''''''''''''''''''''''Handle MONTHLY MULTIPLE TAX LIABILITY DUE TEXTBOXES
         For i As Integer = 1 To 6
            If myTaxInfoTextBoxArray(i).TextLength > 0 Then
               bounds.Y = y + myTaxInfoTextBoxArray(i).Location.Y * TopMargin
               bounds.X = x + myTaxInfoTextBoxArray(i).Location.X * LeftMargin
               ' Only index 1 goes through ConvertPrintingAmount. Indexes 2 to 6 are printed with
               ' two decimals and no thousands separators; text that is not a number, such as
               ' "Overpayment Credit" in index 6, is printed as it is.
               If i = 1 Then
                  Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(myTaxInfoTextBoxArray(i).Text, 1, False), ff, Brushes.Black, bounds, fmt)
               Else
                  Me.C1PdfDocument1.DrawString(If(Double.TryParse(myTaxInfoTextBoxArray(i).Text, dblAmount), FormatNumber(dblAmount, 2).ToString.Replace(",", ""), myTaxInfoTextBoxArray(i).Text), ff, Brushes.Black, bounds, fmt)
               End If
            End If
         Next i

         '''''''''''''''''''''''''Handle ALL COMPUTATION TEXTBOXES
         For i As Integer = 0 To 31
            ' Arrays 2 and 3 are printed in the same pass, each box only when it has text, and
            ' both use ConvertPrintingAmount.
            If myTextBoxArray2(i).TextLength > 0 Then
               bounds.Y = y + myTextBoxArray2(i).Location.Y * TopMargin
               bounds.X = x + myTextBoxArray2(i).Location.X * LeftMargin
               Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray2(i).Text, 1, False), ff, Brushes.Black, bounds, fmt)
            End If
            If myTextBoxArray3(i).TextLength > 0 Then
               bounds.Y = y + myTextBoxArray3(i).Location.Y * TopMargin
               bounds.X = x + myTextBoxArray3(i).Location.X * LeftMargin
               Me.C1PdfDocument1.DrawString(ConvertPrintingAmount(myTextBoxArray3(i).Text, 1, False), ff, Brushes.Black, bounds, fmt)
            End If
         Next i

      Finally
      End Try
   End Sub

   ''' <summary>
   ''' IL_CheckDigit runs again after every edit of TextBox1.
   ''' </summary>
   Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
      IL_CheckDigit()
   End Sub

   Private Sub IL_941_19_KeyDown(sender As Object, e As KeyEventArgs)
      ' Turns Enter into a Tab keystroke, so Enter moves focus to the next control.
      If e.KeyCode = Keys.Enter Then
         SendKeys.Send("{TAB}")
      End If
   End Sub

End Class
