' Shows an IRS 1096 summary form and prints it to PDF. On load, the form picks a year-specific
' background image, copies company registration values from a hashtable into its text boxes,
' selects the first form type and fills the count and amount boxes from this year's payroll 1099
' records. The two print actions draw those same text boxes onto a C1 PDF document at fixed
' coordinates. One draws text only, shifted by x and y values fetched for "1096"; the other draws
' over a full-page year-specific image. Both save to one fixed file name, open it through
' StartAndWaitProcess, and delete it afterwards.
Partial Class PR_1096_20
    ''' <summary>
    ''' Totals are cleared first, so a failed query leaves the three total boxes empty rather than
    ''' showing the previous values, when an exception is caught and shown below.
    ''' </summary>
    Const m_dblLimit As Double = 600
    ''' <summary>
    ''' Counts the Main_1099 rows whose Payroll flag is set for g_Year and sums their FederalAmount
    ''' and TotalAmount into Decimal accumulators, despite the dbl prefixes.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim dblFederalAmount As Decimal = 0
            Dim dblTotalAmount As Decimal = 0

            'initialize total
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            'retriecve
            Dim db = New MyDatabaseContext(g_strConnectionString)
            ' The query only reads rows, so change tracking is switched off.
            db.ObjectTrackingEnabled = False
            Dim alist1099 As List(Of Main_1099) = (From p In db.Main_1099
                                Where p.Payroll And p.Year = g_Year
                                ).ToList

            ' When no rows match, the count box shows 0 and both totals are formatted as 0.00.
            If (alist1099 IsNot Nothing) Then
                Me.TextBox5.Text = alist1099.Count
                For i = 0 To alist1099.Count - 1
                    dblFederalAmount += alist1099(i).FederalAmount
                    dblTotalAmount += alist1099(i).TotalAmount
                Next
            End If

            ' Decimal Math.Round rounds halves to even, so a sum of 1234.565 becomes 1234.56 and
            ' is shown as "1,234.56" with a group separator.
            Me.TextBox6.Text = Math.Round(dblFederalAmount, 2).ToString("#,##0.00")

            Me.TextBox7.Text = Math.Round(dblTotalAmount, 2).ToString("#,##0.00")
        Catch ex As Exception
            ' The total boxes were cleared before the query, so after an error they stay empty.
            MsgBox("Error ! " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1096_20_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        '----- Form overlay image is changing every year---------------------------
        Select Case g_Year
            ' Only 2021 and 2022 have an overlay here; for any other year the picture box keeps
            ' whatever background it already had.
            Case 2022
                Me.C1PictureBox1.BackgroundImage = My.Resources.f1096_22
            Case 2021
                Me.C1PictureBox1.BackgroundImage = My.Resources.f1096_21
        End Select

        ' The hashtable is filled by RetrieveCompanyInfomation and read with integer keys 0 to 11.
        Dim MyRegInformation As New Hashtable
        RetrieveCompanyInfomation(MyRegInformation)

        txtFederalID.Text = MyRegInformation(0)
        Me.txtName.Text = MyRegInformation(1)
        Me.TextBox9.Text = MyRegInformation(2)
        Me.txtAddress1.Text = MyRegInformation(3)
        Me.txtAddress2.Text = MyRegInformation(4)
        ' Keys 5, 6 and 7 are joined as "a, b c" on one line, for example "Springfield, IL 62701".
        Me.txtAddress3.Text = MyRegInformation(5) & ", " & MyRegInformation(6) & " " & MyRegInformation(7)
        Me.txtPhone.Text = MyRegInformation(8)
        Me.TextBox1.Text = MyRegInformation(9)
        Me.TextBox2.Text = MyRegInformation(11)
        ' Key 11 goes to TextBox2 and key 10 to TextBox3, the reverse of the key order.
        Me.TextBox3.Text = MyRegInformation(10)

        Get1099FormList(Me.cmb1099Form)
        ' Setting index 0 needs the list to hold at least one entry; on an empty list this
        ' assignment throws.
        Me.cmb1099Form.SelectedIndex = 0
        ' The totals are loaded last, after the header fields have been filled.
        RetrieveInfomation()

    End Sub

    Private Sub Form_1096_20_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' An Enter keystroke is replaced by a Tab keystroke, so focus moves on instead of the key
        ' being typed.
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox7.KeyPress
        ' Digits, control keys such as Backspace, and "." are let through. Repeated dots are not
        ' blocked here; the Leave handler clears text that will not convert.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse CStr(e.KeyChar) = "." Then
            Exit Sub
        End If
        ' Setting Handled drops every other character before it reaches the box.
        e.Handled = True
    End Sub
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave, TextBox6.Leave
        Try
            ' sender is an Object, so .Text is bound late at run time. "1,234.56" from
            ' RetrieveInfomation converts and becomes "1234.56"; "12.345" becomes "12.34".
            Dim doubleAmount As Decimal = CDec(sender.Text)
            sender.Text = Math.Round(doubleAmount, 2).ToString("0.00")
        Catch ex As Exception
            ' Empty or unparsable text, such as "1.2.3", makes CDec throw, and the box is blanked.
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Draws only the field values, with no background image, so they can be printed onto a
    ''' preprinted form.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click

        'define font

        Dim sfont As New Font("Arial", 11)
        Dim strSampleOutput As String
        Dim x As Integer = 0
        Dim y As Integer = 0

        Dim drect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        ' Clearing first stops a second click from adding to the content drawn by the first.
        C1PdfDocument1.Clear()
        Dim m_PdfPathName As String = g_strDatabasePath + g_strMyCompanyID + "\OverlayTestPdf\"
        If Not IO.Directory.Exists(m_PdfPathName) Then IO.Directory.CreateDirectory(m_PdfPathName)
        strSampleOutput = String.Empty
        ' The same file name is reused on every run and is removed in Finally.
        strSampleOutput = m_PdfPathName + "ISR_Overlay.pdf"

        Try

            ' x and y start at 0 and are passed with "1096"; every position below is an offset
            ' from them.
            GetAdjustFormInformation("1096", x, y)

            ' using string format class, you can set a lot of formatting options
            ' for the text to be displayed.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Each field box is 250 wide and 25 high. With LineAlignment Center, the text is
            ' centred vertically on the box, which starts at drect.Y.
            drect = New RectangleF(x, y, 250, 25)

            ' With x = 5 and y = -3, the name box starts at (75, 77) and the next line at (75,
            ' 87).
            drect.X = x + 70
            drect.Y = y + 80
            C1PdfDocument1.DrawString(Me.txtName.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 90
            C1PdfDocument1.DrawString(Me.TextBox9.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 115
            C1PdfDocument1.DrawString(Me.txtAddress1.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 125
            C1PdfDocument1.DrawString(Me.txtAddress2.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 145
            C1PdfDocument1.DrawString(Me.txtAddress3.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 170
            drect.X = x + 50
            C1PdfDocument1.DrawString(Me.TextBox1.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 250
            C1PdfDocument1.DrawString(Me.txtPhone.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 195
            drect.X = x + 50
            C1PdfDocument1.DrawString(Me.TextBox2.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 250
            C1PdfDocument1.DrawString(Me.TextBox3.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 220
            drect.X = x + 50
            C1PdfDocument1.DrawString(Me.txtFederalID.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 140
            C1PdfDocument1.DrawString(Me.TextBox4.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 250
            C1PdfDocument1.DrawString(Me.TextBox5.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 350
            C1PdfDocument1.DrawString(Me.TextBox6.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 450
            C1PdfDocument1.DrawString(Me.TextBox7.Text, sfont, Brushes.Black, drect, sf)
            ' The mark for a final return is drawn only when the box is checked, near the right
            ' edge at x + 553.
            If Me.chkFinalReturn.Checked Then
                drect.Y = y + 240
                drect.X = x + 553
                C1PdfDocument1.DrawString("X", sfont, Brushes.Black, drect, sf)
            End If


            drect.X = x + 85
            drect.Y = y + 320
            C1PdfDocument1.DrawString("IRS Center Ogden, UT", sfont, Brushes.Black, drect, sf)

            drect.Y = y + 410
            drect.X = x + 370
            C1PdfDocument1.DrawString(Me.TextBox8.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 500
            ' The date is drawn only when the editor's value has a non-empty string form, and it
            ' uses the short date pattern.
            If Len(Me.c1DateEdit1.Value.ToString) > 0 Then C1PdfDocument1.DrawString(CDate(Me.c1DateEdit1.Value).ToShortDateString, sfont, Brushes.Black, drect, sf)
            ' Save the PDF...
            C1PdfDocument1.Save(strSampleOutput)

            ' The Finally block deletes the PDF once this call returns.
            StartAndWaitProcess(strSampleOutput)

        Catch ex As Exception
            MsgBox("Error ! " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            ' Finally runs after a failed draw or save too, so a half-written file does not
            ' remain.
            If IO.File.Exists(strSampleOutput) Then
                My.Computer.FileSystem.DeleteFile(strSampleOutput)
            End If
            sf.Dispose()
            sfont.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Draws the full form image for g_Year, then the same fields at their own offsets from x = 0
    ''' and y = 10.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        'define font

        Dim sfont As New Font("Arial", 11)
        Dim font14 As New Font("Arial", 14)
        Dim bmp As System.Drawing.Image = Nothing

        Dim x As Integer = 0
        Dim y As Integer = 10
        Dim drect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        C1PdfDocument1.Clear()

        Dim m_PdfPathName As String = g_strDatabasePath + g_strMyCompanyID + "\OverlayTestPdf\"
        If Not IO.Directory.Exists(m_PdfPathName) Then IO.Directory.CreateDirectory(m_PdfPathName)
        Dim strSampleOutput = String.Empty

        strSampleOutput = m_PdfPathName + "ISR_Overlay.pdf"

        ' Only 2020 to 2022 have an image here; for any other year bmp stays Nothing.
        Select Case g_Year
            Case 2022
                bmp = My.Resources.f1096_r_22
            Case 2021
                bmp = My.Resources.f1096_r_21
            Case 2020
                bmp = My.Resources.f1096_r_20
        End Select


        Try
            ' The image is stretched to the whole page and drawn first, so the text drawn later
            ' lies on top of it.
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)
            ' using string format class, you can set a lot of formatting options
            ' for the text to be displayed.

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            drect = New RectangleF(x, y, 250, 25)

            ' These offsets differ from the overlay version; with y = 10 the name lands at (75,
            ' 100) instead of (70, 80).
            drect.Y = y + 90
            drect.X = x + 75
            C1PdfDocument1.DrawString(Me.txtName.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 100
            C1PdfDocument1.DrawString(Me.TextBox9.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 125
            C1PdfDocument1.DrawString(Me.txtAddress1.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 135
            C1PdfDocument1.DrawString(Me.txtAddress2.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 158
            C1PdfDocument1.DrawString(Me.txtAddress3.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 185
            drect.X = x + 60
            C1PdfDocument1.DrawString(Me.TextBox1.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 260
            C1PdfDocument1.DrawString(Me.txtPhone.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 210
            drect.X = x + 60
            C1PdfDocument1.DrawString(Me.TextBox2.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 260
            C1PdfDocument1.DrawString(Me.TextBox3.Text, sfont, Brushes.Black, drect, sf)
            drect.Y = y + 235
            drect.X = x + 60
            C1PdfDocument1.DrawString(Me.txtFederalID.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 140
            C1PdfDocument1.DrawString(Me.TextBox4.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 270
            C1PdfDocument1.DrawString(Me.TextBox5.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 350
            C1PdfDocument1.DrawString(Me.TextBox6.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 450
            C1PdfDocument1.DrawString(Me.TextBox7.Text, sfont, Brushes.Black, drect, sf)
            If Me.chkFinalReturn.Checked Then
                drect.Y = y + 245
                drect.X = x + 555
                ' A lowercase "x" is drawn here, and the overlay version uses an uppercase "X".
                C1PdfDocument1.DrawString("x", sfont, Brushes.Black, drect, sf)
            End If


            drect.X = x + 122
            drect.Y = y + 337
            ' Fixed filing-location text is drawn starting at x + 122, y + 337 inside the 250-wide
            ' box.
            C1PdfDocument1.DrawString("Department of the Treasury-Internal Revenue Service Center, Ogden, UT", sfont, Brushes.Black, drect, sf)

            drect.Y = y + 420
            drect.X = x + 360
            C1PdfDocument1.DrawString(Me.TextBox8.Text, sfont, Brushes.Black, drect, sf)
            drect.X = x + 510
            If Len(Me.c1DateEdit1.Value.ToString) > 0 Then C1PdfDocument1.DrawString(CDate(Me.c1DateEdit1.Value).ToShortDateString, sfont, Brushes.Black, drect, sf)

            ' A 1000-wide box is needed for the long line in the 14-point font; its 150 and 600
            ' are replaced at once, giving (100, 430).
            drect = New RectangleF(150, 600, 1000, 25)
            drect.Y = y + 420
            drect.X = x + 100
            C1PdfDocument1.DrawString("Do NOT Cut or Separate Forms on This Page-Do NOT Print", font14, Brushes.Black, drect, sf)


            ' Save the PDF...
            C1PdfDocument1.Save(strSampleOutput)

            StartAndWaitProcess(strSampleOutput)

        Catch ex As Exception
            MsgBox("Error ! " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            If IO.File.Exists(strSampleOutput) Then
                My.Computer.FileSystem.DeleteFile(strSampleOutput)
            End If
            sf.Dispose()
            font14.Dispose()
            sfont.Dispose()
            ' Each My.Resources property read creates a new image, so disposing this one leaves
            ' the form's background untouched.
            If bmp IsNot Nothing Then bmp.Dispose()
        End Try

    End Sub
End Class
