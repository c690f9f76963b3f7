
''' <summary>
''' Totals 1099 records and company details onto a summary form and renders it as PDF, either as
''' text only or over a form image. On load, the form chooses a background picture by g_Year, copies
''' company fields from a Hashtable into text boxes, fills the 1099 type list and calls
''' RetrieveInfomation to fill the count and amount boxes; toggling CheckBox1 recounts.
''' ActPrintOverlay draws the text alone, shifted by stored offsets, then saves and opens the file.
''' ActPrint draws over a year-specific image, adds a preview notice, and deletes the file once the
''' viewer call returns. Both print paths read the text boxes, so hand edits are printed as typed.
''' </summary>
Friend Class PR_1096_23
    Private Const m_dblLimit As Double = 600

    Private Sub RetrieveInfomation()
        Try
            Dim TotalFederalAmount As Decimal = 0.0
            Dim TotalAmount As Decimal = 0.0
            Dim count As Integer = 0

            Dim DBContext As MyDatabaseContext
            Dim MyList As List(Of Main_1099)

            ' Clearing first means an exception in the query leaves the boxes blank instead of
            ' showing the totals of the previously selected type.
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            DBContext = New MyDatabaseContext(g_strConnectionString)
            ' Rows are only read and summed, so change tracking is turned off for this context.
            DBContext.ObjectTrackingEnabled = False
            ' Filters on g_Year and the combo's selected text; with no selected item, ToString
            ' throws and the catch below reports it.
            MyList = (From info In DBContext.Main_1099 _
                      Where info.Year = g_Year And info.Type1099 = cmb1099Form.SelectedItem.ToString Select info).ToList
            If MyList IsNot Nothing Then
                For i As Integer = 0 To MyList.Count - 1
                    ' Unchecked, a row counts only if its federal or total amount reaches 600;
                    ' e.g. federal 0 and total 599.99 is skipped, while federal 0 and total 600 is
                    ' counted. Checked, every row counts.
                    If CheckBox1.Checked = False Then
                        If MyList(i).FederalAmount >= 600 Or MyList(i).TotalAmount >= 600 Then
                            TotalFederalAmount = TotalFederalAmount + MyList(i).FederalAmount
                            TotalAmount = TotalAmount + MyList(i).TotalAmount
                            count = count + 1
                        End If
                    Else
                        TotalFederalAmount = TotalFederalAmount + MyList(i).FederalAmount
                        TotalAmount = TotalAmount + MyList(i).TotalAmount
                        count = count + 1
                    End If

                Next
            End If
            TextBox5.Text = CStr(count)
            ' Rounding to two places does not show, because "#,#" has no decimal digits: 1234.567
            ' rounds to 1234.57 and displays as "1,235". A zero total displays as an empty string.
            TextBox6.Text = Decimal.Round(TotalFederalAmount, 2).ToString("#,#")
            TextBox7.Text = Decimal.Round(TotalAmount, 2).ToString("#,#")
        Catch ex As Exception
            ' The boxes cleared above stay empty when this message is shown.
            MsgBox("There is an error while retrieving the 1099 totals." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1096_23_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only years 2023 to 2025 have a matching picture; any other year leaves the background
        ' image unchanged.
        Select Case g_Year - 2023
            Case 2
                C1PictureBox1.BackgroundImage = My.Resources.f1096_25
            Case 1
                C1PictureBox1.BackgroundImage = My.Resources.f1096_24
            Case 0
                C1PictureBox1.BackgroundImage = My.Resources.f1096_23
        End Select

        ' Company information
        Dim Company As New Hashtable
        ' The table is read by integer keys 0 to 11. Key 11 goes to TextBox2 and key 10 to
        ' TextBox3, in that crossed order.
        Call RetrieveCompanyInfomation(Company)
        txtFederalID.Text = Company(0)
        txtName.Text = Company(1)
        TextBox9.Text = Company(2)
        txtAddress1.Text = Company(3)
        txtAddress2.Text = Company(4)
        ' Keys 5, 6 and 7 are joined with ", " into one line, so empty parts still leave their
        ' commas.
        txtAddress3.Text = Company(5) & ", " & Company(6) & ", " & Company(7)

        txtPhone.Text = Company(8)
        TextBox1.Text = Company(9)
        TextBox2.Text = Company(11)
        TextBox3.Text = Company(10)

        ' 1099 form list 
        Get1099FormList(cmb1099Form)
        ' The list must hold at least one entry, or this assignment throws before the totals are
        ' loaded.
        cmb1099Form.SelectedIndex = 0

        ' Retrieve Form information
        RetrieveInfomation()
    End Sub

    Private Sub Form_1096_23_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control, the same way Tab does.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, control keys such as Backspace, and the dot; commas are refused here, but
    ''' the Leave handler inserts grouping commas when focus leaves the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox6.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
            ' Nothing
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave, TextBox6.Leave
        Try
            Dim m_dblValue As Decimal

            ' Late-bound conversion of the typed text to Decimal. Text that cannot convert, such
            ' as an empty box, throws, and the catch blanks the box. For example, "1234.5" becomes
            ' "1,235".
            m_dblValue = sender.text
            sender.Text = Decimal.Round(m_dblValue, 2).ToString("#,#")

        Catch ex As Exception
            sender.Text = ""
        End Try

    End Sub
  
    ''' <summary>
    ''' Draws the text onto a blank page with no form image, so only the field values appear in the
    ''' saved PDF.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click
        Dim aFont As New System.Drawing.Font("Courier", 11)
        Dim aRect As RectangleF

        Dim OffSetXPosn As Integer = 0
        Dim OffSetYPosn As Integer = 0

        aRect = C1PdfDocument1.PageRectangle

        Dim aSF As New StringFormat

        C1PdfDocument1.Clear()

        Try
            ' Every position below is added to OffSetXPosn and OffSetYPosn, so the values left by
            ' this call move the whole layout together; if they stay zero, the base coordinates
            ' apply.
            Call GetAdjustFormInformation("1096_2023", OffSetXPosn, OffSetYPosn)

            aSF.LineAlignment = StringAlignment.Center
            aSF.Alignment = StringAlignment.Near

            ' Company 
            aRect = New System.Drawing.RectangleF(OffSetXPosn, OffSetYPosn, 250, 25)
            ' The rectangle stays 250 by 25 throughout; only X and Y change. With centered line
            ' alignment, each string sits vertically centered in a 25-unit band starting at Y.
            aRect.Y = OffSetYPosn + 90
            aRect.X = OffSetXPosn + 75
            C1PdfDocument1.DrawString(txtName.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 100
            C1PdfDocument1.DrawString(TextBox9.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 125
            C1PdfDocument1.DrawString(txtAddress1.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 135
            C1PdfDocument1.DrawString(txtAddress2.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 158
            C1PdfDocument1.DrawString(txtAddress3.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 178
            aRect.X = OffSetXPosn + 50
            C1PdfDocument1.DrawString(TextBox1.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 250
            C1PdfDocument1.DrawString(txtPhone.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 205
            aRect.X = OffSetXPosn + 50
            C1PdfDocument1.DrawString(TextBox2.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 250
            C1PdfDocument1.DrawString(TextBox3.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 228
            aRect.X = OffSetXPosn + 50
            C1PdfDocument1.DrawString(txtFederalID.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 140
            ' TextBox4 is drawn beside the federal ID on the same row, while TextBox5, TextBox6
            ' and TextBox7 carry the count and amount totals filled by RetrieveInfomation.
            C1PdfDocument1.DrawString(TextBox4.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 250
            C1PdfDocument1.DrawString(TextBox5.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 350
            C1PdfDocument1.DrawString(TextBox6.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 450
            C1PdfDocument1.DrawString(TextBox7.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 144
            aRect.Y = OffSetYPosn + 313
            ' A fixed "X" mark, placed with the same offsets as the text.
            C1PdfDocument1.DrawString("X", aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 420
            aRect.X = OffSetXPosn + 360
            C1PdfDocument1.DrawString(TextBox8.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 510
            ' The date is drawn only when the editor's value converts to non-empty text.
            If Len(c1DateEdit1.Value.ToString) > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString(), aFont, System.Drawing.Brushes.Black, aRect, aSF)
            End If

            ' The file is written under the company's folder inside g_strDatabasePath, with the
            ' same name on every run.
            Dim strDBPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
            Dim strFileName As String = strDBPath & "1096_Int.PDF"
            C1PdfDocument1.Save(strFileName)
            ' Opens the saved file with its associated program without waiting, and this path
            ' never deletes the file.
            System.Diagnostics.Process.Start(strFileName)
        Catch ex As Exception
            MsgBox("There is an error while creating PDF Form." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the overlay path, the offsets stay zero, the coordinates are shifted slightly down
    ''' and right, and a form image is drawn first.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim aFont As New System.Drawing.Font("Courier", 11)
        Dim aFontBold As New System.Drawing.Font("Courier", 16)
        Dim aRect As RectangleF
        Dim imgFirstPage As Image = Nothing

        ' Years other than 2023 to 2025 leave imgFirstPage as Nothing.
        Select Case g_Year - 2023
            Case 2
                imgFirstPage = My.Resources.f1096_r_25
            Case 1
                imgFirstPage = My.Resources.f1096_r_24
            Case 0
                imgFirstPage = My.Resources.f1096_r_23
        End Select

        Dim OffSetXPosn As Integer = 0
        Dim OffSetYPosn As Integer = 0
        aRect = C1PdfDocument1.PageRectangle

        Dim aSF As New StringFormat
        C1PdfDocument1.Clear()

        ' The path is built before the Try so that the Finally block can reach it to delete the
        ' file.
        Dim strDBPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strStatementFileName As String = strDBPath & "1096_Preview.PDF"

        Try
            ' The image is stretched across the whole page rectangle, and the text is drawn on top
            ' of it afterward.
            C1PdfDocument1.DrawImage(imgFirstPage, C1PdfDocument1.PageRectangle)

            aSF.LineAlignment = System.Drawing.StringAlignment.Center
            aSF.Alignment = System.Drawing.StringAlignment.Near

            ' Company 
            aRect = New System.Drawing.RectangleF(OffSetXPosn, OffSetYPosn, 250, 25)
            aRect.Y = OffSetYPosn + 100
            aRect.X = OffSetXPosn + 75
            C1PdfDocument1.DrawString(txtName.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 110
            C1PdfDocument1.DrawString(TextBox9.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 135
            C1PdfDocument1.DrawString(txtAddress1.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 145
            C1PdfDocument1.DrawString(txtAddress2.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 170
            C1PdfDocument1.DrawString(txtAddress3.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 195
            aRect.X = OffSetXPosn + 60
            C1PdfDocument1.DrawString(TextBox1.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 260
            C1PdfDocument1.DrawString(txtPhone.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 220
            aRect.X = OffSetXPosn + 60
            C1PdfDocument1.DrawString(TextBox2.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 260
            C1PdfDocument1.DrawString(TextBox3.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 245
            aRect.X = OffSetXPosn + 60
            C1PdfDocument1.DrawString(txtFederalID.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 150
            C1PdfDocument1.DrawString(TextBox4.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 275
            C1PdfDocument1.DrawString(TextBox5.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 350
            C1PdfDocument1.DrawString(TextBox6.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 450
            C1PdfDocument1.DrawString(TextBox7.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 154
            aRect.Y = OffSetYPosn + 335
            C1PdfDocument1.DrawString("X", aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.Y = OffSetYPosn + 420
            aRect.X = OffSetXPosn + 360
            C1PdfDocument1.DrawString(TextBox8.Text, aFont, System.Drawing.Brushes.Black, aRect, aSF)

            aRect.X = OffSetXPosn + 510
            If Len(c1DateEdit1.Value.ToString) > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString(), aFont, System.Drawing.Brushes.Black, aRect, aSF)
            End If

            ' Preview Draft Form
            aRect = New System.Drawing.RectangleF(50, 600, 1000, 25)
            ' Drawn in the 16-point font at fixed coordinates that ignore the offsets.
            C1PdfDocument1.DrawString("This form was created for Preview purposes only and it should not be submitted to the IRS.", aFontBold, System.Drawing.Brushes.Black, aRect, aSF)

            C1PdfDocument1.Save(strStatementFileName)
            ' The Finally block deletes this file, so the preview relies on this call returning
            ' only after the viewer is done with it.
            StartAndWaitProcess(strStatementFileName)
            ' Exit Sub inside Try still runs the Finally block.
            Exit Sub
        Catch ex As Exception
            MsgBox("There is an error while creating PDF Form." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        Finally
            ' Runs on both success and failure: it removes the preview file, clears the document
            ' for the next print, and disposes the fonts and image created above.
            If System.IO.File.Exists(strStatementFileName) Then
                My.Computer.FileSystem.DeleteFile(strStatementFileName)
            End If
            C1PdfDocument1.Clear()
            aFontBold.Dispose()
            aFont.Dispose()
            If imgFirstPage IsNot Nothing Then imgFirstPage.Dispose()
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Recounts with the new filter, since the checkbox decides whether rows under 600 are
        ' included.
        RetrieveInfomation()
    End Sub
End Class
