' Fills in one page of a form as a PDF. It first stretches a bitmap of the blank form across the
' whole page of C1PdfDocument1, then draws each on-screen field's text at a point found by scaling
' that control's Location on the panel. A single rectangle is reused for every field, and a field
' that sets only X or only Y keeps the other coordinate from the previous field, so the order of
' the drawing steps is part of the layout. The fonts, string format and image are handed to
' m_PrintResources at the end instead of being disposed here.
Imports C1.C1Pdf
Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Controls declared in this part of the class; PrintPage_1 reads their Text for the PDF
    ''' content and their Location for where each value lands on the page.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Used only for its Bounds, which tell PrintPage_1 whether Panel1 is scrolled before any
    ''' control locations are read.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox165 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox162 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox185 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox186 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox190 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox189 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws onto whatever page C1PdfDocument1 currently has, so the caller must have the document
    ''' ready first. Any exception leaves the page partly drawn, but the Finally block still
    ''' registers the resources it created.
    ''' </summary>
    Private Sub PrintPage_1()

        ' Both fonts are created outside the Try, so a failure here happens before anything is
        ' drawn and before anything is added to m_PrintResources.
        Dim font As New System.Drawing.Font(p_f_941_font_general, 11)
        Dim font_bold As New System.Drawing.Font(p_f_941_font_eye_general, 8)

        ' Rectangle that will be used to define where the text is located 
        ' Each time, the rectangle is changed
        Dim rc As System.Drawing.RectangleF

        ' Define variables to be used to change the coordinates
        Dim Last_X As Int32 = 0
        ' Last_X and Last_Y stay 0 throughout, so they add no offset; every position is just the
        ' scaled control location.
        Dim Last_Y As Int32 = 0

        ' Define a variable to hold the Page Rectangle
        rc = Me.C1PdfDocument1.PageRectangle


        ' Define the StringFormat class which will be used to define the alignment of the text
        Dim LeftTop As New System.Drawing.StringFormat()

        ' These factors convert form pixel coordinates into page coordinates. With Option Strict
        ' off, the Decimal products are narrowed to Single when they are assigned to rc.X and
        ' rc.Y.
        Dim BoxWidth, BoxHeight As Decimal

        ' Example: a control at Location (200, 100) is drawn at X = 200 * 0.725 = 145 and Y = 100
        ' * 0.713 = 71.3.
        BoxWidth = 0.725D
        BoxHeight = 0.713D

        ' Any exception stops drawing the remaining fields and is reported by ActPrint_Click,
        ' which then saves no PDF.
        Dim myImage As System.Drawing.Image = Nothing
        ' myImage starts as Nothing so the Finally block can always build its array, even when the
        ' failure comes before the resource is loaded.
        Try

            ' When the panel is scrolled down, child control Locations are shifted by the scroll
            ' offset, and the picture box's Y goes negative. Scrolling back to the origin makes
            ' every Location read below relative to the unscrolled form, so the scaled positions
            ' match the page.
            Dim InitialPosition As System.Drawing.Rectangle = Me.C1PictureBox1.Bounds
            Dim InitialLocation As System.Drawing.Point = InitialPosition.Location
            If InitialLocation.Y < 0 Then
                Me.Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' A scrolled-right panel with Y still at 0 is not reset, because the check above looks
            ' only at Y.
            myImage = My.Resources.f941_1_21_q2

            ' The form bitmap is drawn first and fills the full page rectangle, so every string
            ' drawn afterwards appears on top of it.
            C1PdfDocument1.DrawImage(myImage, Me.C1PdfDocument1.PageRectangle)

            '*****************Information on the Employee (Start)

            ' Define the string format to be centered in the page
            LeftTop.LineAlignment = System.Drawing.StringAlignment.Center

            ' Near alignment with a 250-wide box lets identifying text run left to right from the
            ' control's scaled X. Center line alignment centres it vertically in the 25-high box.
            LeftTop.Alignment = System.Drawing.StringAlignment.Near
            ' Define the location and width of the rectangle that contains this field
            rc = New System.Drawing.RectangleF(Last_X, Last_Y, 250, 25)

            ' TextBox1 sets the row. TextBox161 through TextBox168 change only X, so they all
            ' print on TextBox1's scaled Y.
            rc.Y = Last_Y + (Me.TextBox1.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox1.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            ' Each of these boxes keeps the Y set by TextBox1. Moving one of them to another row
            ' on the form will not move it on the page unless a rc.Y assignment is added for it.
            rc.X = Last_X + (Me.TextBox161.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox161.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox162.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox162.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox163.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox163.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox164.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox164.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox165.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox165.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox166.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox166.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox167.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox167.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox168.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox168.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            ' TextBox2 through TextBox5 each set both coordinates, so their rows follow their own
            ' control positions.
            rc.Y = Last_Y + (Me.TextBox2.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox2.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.Y = Last_Y + (Me.TextBox3.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox3.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.Y = Last_Y + (Me.TextBox4.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox4.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.Y = Last_Y + (Me.TextBox5.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox5.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            ' TextBox6 and TextBox7 inherit TextBox5's Y and are placed on the same line.
            rc.X = Last_X + (Me.TextBox6.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.X = Last_X + (Me.TextBox7.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            '*****************Information on the Employee (End )

            '*****************Check box variables (Start)
            rc.Y = Last_Y + (Me.TextBox186.Location.Y * BoxHeight)
            ' TextBox185 and TextBox184 reuse TextBox186's Y, so all three print on one line at
            ' their own scaled X positions.
            rc.X = Last_X + (Me.TextBox186.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox186.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)
            rc.X = Last_X + (Me.TextBox185.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox185.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)
            rc.X = Last_X + (Me.TextBox184.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox184.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)

            'X
            Select Case Utility.g_Quarter
                ' The quarter mark comes from Utility.g_Quarter, not from which radio button is
                ' checked. A value outside 1 to 4 matches no Case, and no quarter box is marked.
                Case 1
                    ' The extra -5 lifts the mark 5 units above the scaled radio button position.
                    ' Example: a button at Y = 300 gives 300 * 0.713 - 5 = 208.9.
                    rc.Y = Last_Y + (Me.RadioButton1.Location.Y * BoxHeight) - 5
                    rc.X = Last_X + (Me.RadioButton1.Location.X * BoxWidth)
                    Me.C1PdfDocument1.DrawString("x", font, System.Drawing.Brushes.Black, rc, LeftTop)
                Case 2
                    rc.Y = Last_Y + (Me.RadioButton2.Location.Y * BoxHeight) - 5
                    rc.X = Last_X + (Me.RadioButton2.Location.X * BoxWidth)
                    Me.C1PdfDocument1.DrawString("x", font, System.Drawing.Brushes.Black, rc, LeftTop)
                Case 3
                    rc.Y = Last_Y + (Me.RadioButton3.Location.Y * BoxHeight) - 5
                    rc.X = Last_X + (Me.RadioButton3.Location.X * BoxWidth)
                    Me.C1PdfDocument1.DrawString("x", font, System.Drawing.Brushes.Black, rc, LeftTop)
                Case 4
                    rc.Y = Last_Y + (Me.RadioButton4.Location.Y * BoxHeight) - 5
                    rc.X = Last_X + (Me.RadioButton4.Location.X * BoxWidth)
                    Me.C1PdfDocument1.DrawString("x", font, System.Drawing.Brushes.Black, rc, LeftTop)

            End Select

            ' The X mark is drawn only when CheckBox1 is checked; an unchecked box leaves that
            ' spot on the page blank.
            If Me.CheckBox1.Checked = True Then
                rc.Y = Last_Y + (Me.CheckBox1.Location.Y * BoxHeight)
                rc.X = Last_X + (Me.CheckBox1.Location.X * BoxWidth)
                Me.C1PdfDocument1.DrawString("X", font, System.Drawing.Brushes.Black, rc, LeftTop)
            End If
            ' TextBox8 sets both coordinates, so its position does not depend on whether the
            ' CheckBox1 branch ran.
            rc.Y = Last_Y + (Me.TextBox8.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox8.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, font, System.Drawing.Brushes.Black, rc, LeftTop)
            '*****************Check box variables (End)

            'show the total amount in the fields next to the lines(right) and the total amount under the lines (left ...)
            rc = New System.Drawing.RectangleF(Last_X, Last_Y, 85, 25)
            'Right alignment
            LeftTop.Alignment = System.Drawing.StringAlignment.Far

            '********sum value of top boxes and lower boxes ( beginning...end)
            '1st page
            'Line 5 (Column 1)
            rc.Y = Last_Y + (Me.TextBox11.Location.Y * BoxHeight)
            ' From here on, amounts go in 85-wide boxes with Far alignment, so the right edge of
            ' each value lines up. Example: TextBox11 at X = 400 starts the box at 290, and the
            ' text ends at 375.
            rc.X = Last_X + (Me.TextBox11.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox11.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            ' TextBox189 and TextBox190 set only Y and reuse TextBox11's X, so they print
            ' right-aligned in the same column.
            rc.Y = Last_Y + (Me.TextBox189.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox189.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.Y = Last_Y + (Me.TextBox190.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox190.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 5a (Column 1)
            rc.Y = Last_Y + (Me.TextBox13.Location.Y * BoxHeight)
            ' TextBox13, TextBox15 and TextBox17 also keep TextBox11's X. The third argument
            ' passed to ConvertPrintingAmount varies from field to field and is kept as given.
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox13.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 7 (Column 1)
            rc.Y = Last_Y + (Me.TextBox15.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox15.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 9 (Column 1)
            rc.Y = Last_Y + (Me.TextBox17.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox17.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'end column1
            '********first page *********************************



            '********sum value of top boxes and lower boxes ( beginning...end)
            '2nd page
            'Line 6 (Column 2)
            rc.Y = Last_Y + (Me.TextBox12.Location.Y * BoxHeight)
            ' TextBox12 sets the X for the second column. TextBox191, TextBox192, TextBox14,
            ' TextBox16 and TextBox18 change only Y and share that column.
            rc.X = Last_X + (Me.TextBox12.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox12.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            ' Same pattern as TextBox189 and TextBox190, but aligned under TextBox12's column
            ' instead of TextBox11's.
            rc.Y = Last_Y + (Me.TextBox191.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox191.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            rc.Y = Last_Y + (Me.TextBox192.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox192.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 5b (Column 2a)
            rc.Y = Last_Y + (Me.TextBox14.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox14.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 8 (Column 2a)
            rc.Y = Last_Y + (Me.TextBox16.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox16.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 10 (Column 2)
            rc.Y = Last_Y + (Me.TextBox18.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox18.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)
            'end column2
            '********second page *********************************
            'show the total amount in the fields next to the lines(right) and the total amount under the lines (left ...)
            rc = New System.Drawing.RectangleF(Last_X, Last_Y, 125, 25)
            'Right alignment
            LeftTop.Alignment = System.Drawing.StringAlignment.Far
            '********sum value of top boxes and lower boxes ( beginning...end)
            '1st page
            'Line 12
            rc.Y = Last_Y + (Me.TextBox9.Location.Y * BoxHeight)
            ' From here, the box widens to 125 while staying right-aligned. TextBox9, TextBox10
            ' and TextBox19 each set their own X, and every later field in this block reuses
            ' TextBox19's X.
            rc.X = Last_X + (Me.TextBox9.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox9.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 13
            rc.Y = Last_Y + (Me.TextBox10.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox10.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox10.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 14
            rc.Y = Last_Y + (Me.TextBox19.Location.Y * BoxHeight)
            rc.X = Last_X + (Me.TextBox19.Location.X * BoxWidth)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox19.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 15
            rc.Y = Last_Y + (Me.TextBox20.Location.Y * BoxHeight)
            ' TextBox20 through TextBox25 set only Y and print right-aligned in TextBox19's
            ' column.
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox20.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)


            'Line 16
            rc.Y = Last_Y + (Me.TextBox21.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox21.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 17
            rc.Y = Last_Y + (Me.TextBox22.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox22.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 18
            rc.Y = Last_Y + (Me.TextBox23.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox23.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 19
            rc.Y = Last_Y + (Me.TextBox24.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox24.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 20
            rc.Y = Last_Y + (Me.TextBox25.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox25.Text, 2, False), font, System.Drawing.Brushes.Black, rc, LeftTop)

            '2nd page
            'Line 11 (Column 2b)
            rc.Y = Last_Y + (Me.TextBox188.Location.Y * BoxHeight)
            ' TextBox188, TextBox193 and TextBox194 come after TextBox19 with no X assignment, so
            ' they also land in TextBox19's column. If a field that sets X is inserted above them,
            ' they move to that field's column instead.
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox188.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            'Line 13a '2nd page
            rc.Y = Last_Y + (Me.TextBox193.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox193.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)
            '2nd page

            'Line 14 '2nd page
            rc.Y = Last_Y + (Me.TextBox194.Location.Y * BoxHeight)
            Me.C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(Me.TextBox194.Text, 2, True), font, System.Drawing.Brushes.Black, rc, LeftTop)

            '********sum value of top boxes and lower boxes (beginning...end)
            'end column2
            '********second page *********************************

        Finally
            ' Registering these objects in m_PrintResources keeps them alive after this method
            ' returns, instead of disposing them here. myImage may still be Nothing if loading
            ' failed, and that Nothing is added to the array as well.
            m_PrintResources.AddRange(New IDisposable() {myImage, font, font_bold, LeftTop})
        End Try
    End Sub


End Class
