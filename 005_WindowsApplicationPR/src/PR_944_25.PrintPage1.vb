' Draws the values of this form's fields onto the current page of C1PdfDocument1, so the PDF
' reproduces the layout of the form on screen. For 2025 it first draws a full-page background
' image. Each value is then placed at the control's form location scaled by X_Twips and Y_Twips.
' Plain text is left-aligned, amounts go through ConvertPrintingAmount and are right-aligned, and
' a checked box prints a marker string. The fonts, format and image go into m_PrintResources
' instead of being disposed here, so they stay alive until that list is released.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports C1.Win.C1Input
Imports C1.Win.C1BarCode
Imports System.Drawing
Imports C1.C1Pdf

Partial Class PR_944_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The PDF target that PrintPage_1 draws into; the page must already exist before the method
    ''' runs, because it draws onto PageRectangle directly.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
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
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Only its Bounds are read here, to find out whether Panel1 is scrolled before the other
    ''' controls' locations are used as print coordinates.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' PrintPage_1 reads indexes 0 through 8, so the array must hold at least nine text boxes
    ''' before printing, or an IndexOutOfRangeException is thrown.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox

    ''' <summary>
    ''' Works out every position as offset + control location * scale; MyRec and MyGridLine are
    ''' never assigned, so both offsets are 0. Example: a box at form location (100, 200) prints at
    ''' X = 100 * 0.74 = 74 and Y = 200 * 0.712 = 142.4.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim PrintFont As Font
        Dim rect As RectangleF


        Dim X_Twips As Decimal
        Dim Y_Twips As Decimal

        Dim MyRec As Integer

        rect = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()
        ' PrintFont (size 11) is used for every string drawn below; both fonts take their family
        ' names from the lookup call.
        PrintFont = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826680), 11)
        Dim PrintFont1 As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826706), 8)
        Dim MyGridLine As Integer = 0

        ' The horizontal and vertical scales differ, so form pixels map to page units with a
        ' different ratio on each axis.
        X_Twips = 0.74D
        Y_Twips = 0.712D


        Dim bmp As Image = Nothing
        Try

            Dim t1 As Rectangle = C1PictureBox1.Bounds

            ' set new position
            Dim myLocation As Point = t1.Location
            ' A negative Y means Panel1 has been scrolled. Resetting the scroll to the origin
            ' makes the Location values read afterwards relative to the unscrolled panel, so the
            ' printed positions do not shift with the user's scrolling.
            If (myLocation.Y < 0) Then
                Panel1.AutoScrollPosition = New Point(0, 0)

            End If

            Dim intYear As Integer
            intYear = g_Year
            ' The background image is loaded only for 2025. For any other year bmp stays Nothing
            ' and no background is drawn.
            If intYear = 2025 Then

                ' If the file is missing, Image.FromFile throws; the Finally block still runs and
                ' the exception leaves the method.
                bmp = Image.FromFile(g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826732))
            End If


            If bmp IsNot Nothing Then
                ' Stretched over the whole page and drawn before any text, so every string sits on
                ' top of the image.
                C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            End If



            ' Vertical centring means each 25-unit-high rectangle is a band, and its top edge is
            ' the scaled control Y.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near

            rect = New RectangleF(MyRec, MyGridLine, 250, 25)
            ' Y is set once from element 0; elements 1 through 8 only change X, so all nine print
            ' on the same line as element 0, whatever their own Y is on the form.
            rect.Y = Convert.ToSingle(MyGridLine + myTextBoxArray1(0).Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(0).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, PrintFont, Brushes.Black, rect, stringFormat)

            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(1).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(2).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(3).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(4).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(5).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(6).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(7).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + myTextBoxArray1(8).Location.X * X_Twips)
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox2.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox2.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox2.Text, PrintFont, Brushes.Black, rect, stringFormat)


            rect.Y = Convert.ToSingle(MyGridLine + TextBox3.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox3.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox3.Text, PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox4.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox4.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox4.Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.Y = Convert.ToSingle(MyGridLine + TextBox5.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox5.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox5.Text, PrintFont, Brushes.Black, rect, stringFormat)

            ' TextBox6 and TextBox7 keep TextBox5's Y, so they print on its line.
            rect.X = Convert.ToSingle(MyRec + TextBox6.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox6.Text, PrintFont, Brushes.Black, rect, stringFormat)
            rect.X = Convert.ToSingle(MyRec + TextBox7.Location.X * X_Twips)
            C1PdfDocument1.DrawString(TextBox7.Text, PrintFont, Brushes.Black, rect, stringFormat)
            ' A checked box prints a marker string at the box's own scaled position; an unchecked
            ' box prints nothing.
            If CheckBox1.Checked Then

                rect.Y = Convert.ToSingle(MyGridLine + CheckBox1.Location.Y * Y_Twips)
                rect.X = Convert.ToSingle(MyRec + CheckBox1.Location.X * X_Twips)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826762), PrintFont, Brushes.Black, rect, stringFormat)

            End If


            ' The two boxes are handled as a pair. If both are checked, only CheckBox2's marker is
            ' printed.
            If CheckBox2.Checked Then

                rect.Y = Convert.ToSingle(MyGridLine + CheckBox2.Location.Y * Y_Twips)
                rect.X = Convert.ToSingle(MyRec + CheckBox2.Location.X * X_Twips)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826768), PrintFont, Brushes.Black, rect, stringFormat)
            ElseIf CheckBox3.Checked Then
                rect.Y = Convert.ToSingle(MyGridLine + CheckBox3.Location.Y * Y_Twips)
                rect.X = Convert.ToSingle(MyRec + CheckBox3.Location.X * X_Twips)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(826774), PrintFont, Brushes.Black, rect, stringFormat)
            End If



            ' Amount columns use a 110-wide box with right alignment, so numbers line up on their
            ' right edge. Example: TextBox9 at X = 300 gives rect.X = 222, and the text ends at
            ' 332.
            rect = New RectangleF(MyRec, MyGridLine, 110, 25)
            stringFormat.Alignment = StringAlignment.Far

            rect.Y = Convert.ToSingle(MyGridLine + TextBox9.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox9.Location.X * X_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            ' X is left over from TextBox9, so TextBox10 prints in TextBox9's column.
            rect.Y = Convert.ToSingle(MyGridLine + TextBox10.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox19.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox19.Location.X * X_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            ' TextBox21 to TextBox27 keep TextBox19's X, so they all share its column and differ
            ' only in Y.
            rect.Y = Convert.ToSingle(MyGridLine + TextBox21.Location.Y * Y_Twips)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox22.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox25.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox70.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)
            rect.Y = Convert.ToSingle(MyGridLine + TextBox71.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)
            rect.Y = Convert.ToSingle(MyGridLine + TextBox89.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)
            rect.Y = Convert.ToSingle(MyGridLine + TextBox27.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)
            rect.Y = Convert.ToSingle(MyGridLine + TextBox28.Location.Y * Y_Twips)
            ' TextBox28 is the only box in this group that sets its own X after TextBox19.
            rect.X = Convert.ToSingle(MyRec + TextBox28.Location.X * X_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


            ' A narrower 85-wide right-aligned box is used for the second amount area, which has
            ' two columns taken from TextBox11 and TextBox12.
            rect = New RectangleF(MyRec, MyGridLine, 85, 25)
            stringFormat.Alignment = StringAlignment.Far
            rect.Y = Convert.ToSingle(MyGridLine + TextBox11.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox11.Location.X * X_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


            ' TextBox13, TextBox15 and TextBox17 reuse TextBox11's X, so they form one column.
            rect.Y = Convert.ToSingle(MyGridLine + TextBox13.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


            rect.Y = Convert.ToSingle(MyGridLine + TextBox15.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


            rect.Y = Convert.ToSingle(MyGridLine + TextBox17.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox12.Location.Y * Y_Twips)
            rect.X = Convert.ToSingle(MyRec + TextBox12.Location.X * X_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


            ' TextBox14, TextBox16 and TextBox18 reuse TextBox12's X, forming the second column.
            rect.Y = Convert.ToSingle(MyGridLine + TextBox14.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox16.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)

            rect.Y = Convert.ToSingle(MyGridLine + TextBox18.Location.Y * Y_Twips)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), PrintFont, Brushes.Black, rect, stringFormat)


        Finally
            ' Runs on success and on failure alike. The objects are not disposed here, presumably
            ' because the PDF may still use them, so they are handed to m_PrintResources instead.
            ' When no image was loaded, bmp is Nothing and that entry is Nothing.
            m_PrintResources.AddRange(New IDisposable() {bmp, PrintFont, PrintFont1, stringFormat})
        End Try
    End Sub


End Class
