' Builds a PDF of this form from the values typed into the window's controls, hands it to
' StartAndWaitProcess, and then deletes it. ActPrint_Click clears the shared C1PdfDocument1, calls
' the page-drawing methods in a fixed order, adding two more pages when ComboBox1's second item is
' selected, and saves to a per-company folder. Each page method draws a background image and
' places each control's text at a point scaled from that control's form location. Fonts, formats
' and images are collected in m_PrintResources and disposed only after the save and the final
' Clear.
#Region "Imports"
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.IO
Imports System.Data.OleDb
#End Region

Partial Friend Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Controls PrintPage_1 reads. It uses their Location to place text on the page and their Text
    ''' or Checked state for the content.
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
    ''' Handles both success and failure in one place. The page methods throw to here, and the
    ''' Finally block always deletes the output file, clears the document and disposes the drawing
    ''' resources.
    ''' </summary>
    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click

        'reset
        C1PdfDocument1.Clear()

        ' Both the company folder and the fixed file name come from globals, so every print for a
        ' company writes to the same path. Save needs the folder to already exist.
        Dim strFolder As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strFileName As String = strFolder & "f943_22.pdf"

        Try
            Call PrintPage_1()
            Call PrintPage_2()
            Call PrintPage_3()
            Call PrintPage_4()
            ' Only index 1 adds the two extra pages. Index 0, any other index, and -1 (nothing
            ' selected) all stop after PrintPage_4.
            If ComboBox1.SelectedIndex = 1 Then
                Call PrintPage_5()
                Call PrintPage_6()
            End If
            C1PdfDocument1.Save(strFileName)
            ' Runs after Save, so the file exists when it is handed over. The Finally block
            ' deletes it only once this call returns.
            Call StartAndWaitProcess(strFileName)
        Catch ex As Exception
            ' The file name is prefixed to the message so the user can tell which form failed.
            MsgBox("f943_22.pdf," & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The document is cleared before the resources are disposed, so no page still holds
            ' fonts or images that are about to be released.
            If System.IO.File.Exists(strFileName) = True Then My.Computer.FileSystem.DeleteFile(strFileName)
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
    ''' <summary>
    ''' Draws page 1 by mapping each control's position on the form to a point on the PDF page. If
    ''' anything here throws, the error is passed on to ActPrint_Click, which reports it and saves
    ''' no partly drawn form.
    ''' </summary>
    Private Sub PrintPage_1()
        ' MyFONT7, at 11 points, draws every string on this page.
        Dim MyFONT7 As New Font("Arial", 11)
        Dim MyFONT6 As New Font("Arial", 8)

        Dim myRect As RectangleF
        Dim intX, intY As Integer
        Dim oPoint1 As Decimal
        Dim oPoint2 As Decimal
        intX = 0
        intY = 0
        myRect = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat
        ' These decimals are 0.725 and 0.713, which scale form pixel coordinates to page
        ' coordinates horizontally and vertically. For example, a control at X=400, Y=200 is drawn
        ' at X=290, Y=142.6.
        oPoint1 = New Decimal(725, 0, 0, False, 3)
        oPoint2 = New Decimal(713, 0, 0, False, 3)

        ' MyImage stays Nothing for any g_Year other than 2022.
        Dim MyImage As Image = Nothing
        Try

            ' When the panel has been scrolled down, the picture box's top is negative and every
            ' child Location is shifted up. Resetting the scroll to the origin makes the Locations
            ' read below measure from the unscrolled layout, which the scale factors assume. Only
            ' vertical scrolling is checked.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If

            'Page1 image
            ' The background scan is chosen by g_Year. Only 2022 has a case here.
            Select Case g_Year
                Case 2022
                    MyImage = My.Resources._22_f943_1
            End Select
            ' The scan is stretched over the whole page rectangle, so scaled control positions
            ' line up with the printed boxes.
            C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
            'Page1
            fmt.LineAlignment = StringAlignment.Center
            ' Text fields are left-aligned and vertically centred in a 250 by 25 box whose corner
            ' is the scaled control position.
            fmt.Alignment = StringAlignment.Near


            'TextBox2
            myRect = New RectangleF(intX, intY, 250, 25)
            ' myRect is reused between fields. When only Y is updated, X is carried over from the
            ' previous field, and the reverse is also true.
            myRect.Y = intY + TextBox2.Location.Y * oPoint2
            myRect.X = intX + TextBox2.Location.X * oPoint1
            C1PdfDocument1.DrawString(TextBox2.Text, MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox1
            myRect.X = intX + TextBox1.Location.X * oPoint1
            ' Keeps TextBox2's Y, so TextBox1 is drawn on the same row at its own column.
            C1PdfDocument1.DrawString(TextBox1.Text, MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox3
            myRect.Y = intY + TextBox3.Location.Y * oPoint2
            myRect.X = intX + TextBox3.Location.X * oPoint1
            C1PdfDocument1.DrawString(TextBox3.Text, MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox4
            myRect.Y = intY + TextBox4.Location.Y * oPoint2
            ' X is still TextBox3's, so TextBox4 is printed in TextBox3's column whatever its own
            ' X is.
            C1PdfDocument1.DrawString(TextBox4.Text, MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox5
            myRect.Y = intY + TextBox5.Location.Y * oPoint2

            ' The three parts are joined with the year and month characters into one string and
            ' drawn at TextBox5's row in TextBox3's column. TextBox6 and TextBox7 are not placed
            ' separately.
            C1PdfDocument1.DrawString(TextBox5.Text & "年" & TextBox6.Text & "月" & TextBox7.Text, MyFONT7, Brushes.Black, myRect, fmt)
            If CheckBox1.Checked = True Then
                'CheckBox1
                myRect.Y = intY + CheckBox1.Location.Y * oPoint2
                myRect.X = intX + CheckBox1.Location.X * oPoint1
                ' A mark character is drawn at the checkbox position only when the box is checked.
                ' An unchecked box leaves the scan untouched.
                C1PdfDocument1.DrawString("ˇ", MyFONT7, Brushes.Black, myRect, fmt)

            End If
            If CheckBox9.Checked = True Then
                'CheckBox9
                myRect.Y = intY + CheckBox9.Location.Y * oPoint2
                myRect.X = intX + CheckBox9.Location.X * oPoint1
                C1PdfDocument1.DrawString("ˇ", MyFONT7, Brushes.Black, myRect, fmt)

            End If

            'TextBox8
            myRect.Y = intY + TextBox8.Location.Y * oPoint2
            myRect.X = intX + TextBox8.Location.X * oPoint1
            C1PdfDocument1.DrawString(TextBox8.Text, MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox19
            myRect.Y = intY + TextBox19.Location.Y * oPoint2
            myRect.X = intX + TextBox19.Location.X * oPoint1
            C1PdfDocument1.DrawString(TextBox19.Text, MyFONT7, Brushes.Black, myRect, fmt)

            ' Amounts use a narrower 80-wide box with Far alignment, so their digits end at the
            ' box's right edge. A new rectangle resets X to intX until the next field sets it.
            myRect = New RectangleF(intX, intY, 80, 25)
            fmt.Alignment = StringAlignment.Far

            'TextBox9
            myRect.Y = intY + TextBox9.Location.Y * oPoint2
            myRect.X = intX + TextBox9.Location.X * oPoint1
            ' Every amount goes through ConvertPrintingAmount with the same arguments before it is
            ' drawn.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox458
            myRect.Y = intY + TextBox458.Location.Y * oPoint2
            ' From here until TextBox10, only Y changes, so TextBox458 through TextBox13 stack in
            ' TextBox9's column.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox458.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox459
            myRect.Y = intY + TextBox459.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox459.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox11
            myRect.Y = intY + TextBox11.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox13
            myRect.Y = intY + TextBox13.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox10
            myRect.Y = intY + TextBox10.Location.Y * oPoint2
            myRect.X = intX + TextBox10.Location.X * oPoint1
            ' TextBox10 starts the second amount column. Every field after it, through TextBox455,
            ' keeps TextBox10's X and changes only Y.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox456
            myRect.Y = intY + TextBox456.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox456.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox457
            myRect.Y = intY + TextBox457.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox457.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox12
            myRect.Y = intY + TextBox12.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox14
            myRect.Y = intY + TextBox14.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox15
            myRect.Y = intY + TextBox15.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox16
            myRect.Y = intY + TextBox16.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox17
            myRect.Y = intY + TextBox17.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox18
            myRect.Y = intY + TextBox18.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox444
            myRect.Y = intY + TextBox444.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox444.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox451
            myRect.Y = intY + TextBox451.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox451.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)
            'TextBox452
            myRect.Y = intY + TextBox452.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox452.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)
            'TextBox453
            myRect.Y = intY + TextBox453.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox453.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox454
            myRect.Y = intY + TextBox454.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox454.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)


            'TextBox445
            myRect.Y = intY + TextBox445.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox445.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)

            'TextBox455
            myRect.Y = intY + TextBox455.Location.Y * oPoint2
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox455.Text, 2, False), MyFONT7, Brushes.Black, myRect, fmt)


        Finally
            ' Registration happens in Finally, so resources made before a failure are still
            ' disposed by ActPrint_Click. They are not disposed here because the document reads
            ' them until it is saved.
            m_PrintResources.AddRange(New IDisposable() {MyFONT7, MyFONT6, fmt, MyImage})
        End Try

    End Sub

End Class
