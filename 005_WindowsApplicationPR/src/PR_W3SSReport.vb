' Fills in a fixed-layout transmittal form and prints it as a PDF, choosing the background image
' for the tax year in g_Year. On load, the company and preparer details are copied into text
' boxes, and RadioButton1 is checked; that check pulls the employee count and amount boxes from
' W-2 data for the selected employee type. The user can edit the fields, switch type with the
' radio buttons, and tick the check boxes. Print_W_3SS then draws each value at a fixed coordinate
' into a cleared PDF document, saves it, hands it to StartAndWaitProcess and deletes the file
' afterwards.
Option Infer On

Imports System.Data.SqlServerCe
Imports C1.C1Pdf
Imports System.IO

Public Class PR_W3SSReport

#Region "Local variables and constants..."

    ''' <summary>
    ''' Amount boxes in the fixed order built on load; RetrieveInformationFrom_W2 receives them in
    ''' this order, so reordering the list changes which box gets which figure.
    ''' </summary>
    Private myTextBoxArray() As TextBox
    ''' <summary>
    ''' Employee count passed to RetrieveInformationFrom_W2 on each type change and then copied into
    ''' TextBox2 by the radio button handlers.
    ''' </summary>
    Private m_strEmployeeCount As String = String.Empty

#End Region

#Region "Form load and close..."

    ''' <summary>
    ''' Turns Enter into Tab so the user can move from field to field with the Enter key.
    ''' </summary>
    Private Sub PR_W3Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(String_TAB)
        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: the array must exist before RadioButton1 is checked, because that check
    ''' fires the handler that fills the array's boxes.
    ''' </summary>
    Private Sub PR_W3SSReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Me.VisualStyle = g_ProgramVisualStyle
        ' Only 2025 and 2026 have a background image; only 2026 shows the Copy 1 button, matching
        ' the single year Print_W_3SS has a copy image for.
        Select Case g_Year
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.fw3ss_26
                ActPrintCopy1.Visible = True
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.fw3ss_25
            Case Else
                Me.Close()
        End Select

        ''Put all textboxes into one array
        myTextBoxArray = New TextBox() _
            {TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32}


        ''Initialize the textbox
        TextBox21.Text = String.Empty
        ' TextBox21, 22 and 29 to 32 are in the array but get no highlight handlers and are never
        ' drawn on the PDF, so they start blank here.
        TextBox22.Text = String.Empty
        TextBox29.Text = String.Empty
        TextBox30.Text = String.Empty
        TextBox31.Text = String.Empty
        TextBox32.Text = String.Empty


        ''Initialization--General information section
        Call RetrieveGeneralInfomation()

        ' Checking the button raises CheckedChanged when its state changes, which loads the
        ' 941-type W-2 totals and the employee count.
        RadioButton1.Checked = True

    End Sub

    ''' <summary>
    ''' Copies company fields, looked up by integer keys in a Hashtable, into the header boxes; key
    ''' 4 is not used. Any exception is reported with _MSG138 and leaves the remaining boxes
    ''' unfilled.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()

        Try

            Dim info As New Hashtable
            RetrieveCompanyInfomation(info)
            TextBox1.Text = info(0)
            TextBox10.Text = info(1)
            TextBox11.Text = info(2)
            TextBox12.Text = info(3)
            ' Three entries are joined as "a, b c"; for example, entries "X", "Y" and "Z" give "X,
            ' Y Z".
            TextBox13.Text = info(5) + ", " + info(6) + " " + info(7)
            TextBox5.Text = info(9)
            TextBox6.Text = info(10)
            TextBox7.Text = info(8)
            TextBox8.Text = info(11)
            ' TextBox9 shows the company ID from the global, not from the Hashtable.
            TextBox9.Text = g_strMyCompanyID.ToString

            Dim HTable_Preparer As New Hashtable
            RetrievePreparerInformation(HTable_Preparer)
            ' Only entry 2 of the preparer table is used; it is printed in field 25.
            TextBox33.Text = HTable_Preparer(2)

        Catch ex As Exception
            MsgBox(_MSG138 + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Selecting another radio button fires two handlers: the one turning off skips the retrieval
    ''' and only rewrites TextBox2, and the one turning on reloads the amounts for its employee
    ''' type.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub
    ''' <summary>
    ''' Same pattern as RadioButton1, for the _942 employee type.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._942, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same pattern, for the _943 employee type.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._943, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Loads with PR_EmployeeType._941, the same type that RadioButton1 passes.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

#End Region

#Region "Textbox enter, leave..."

    ''' <summary>
    ''' Gives the focused editable box a yellow background; the Leave handler below resets it to
    ''' white.
    ''' </summary>
    Private Sub TextBoxEx_Enter(ByVal sender As Object, ByVal e As EventArgs) _
        Handles _
            TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, TextBox4.Enter, TextBox5.Enter, TextBox6.Enter, TextBox7.Enter, TextBox8.Enter, TextBox9.Enter, TextBox10.Enter, TextBox11.Enter, TextBox12.Enter, TextBox13.Enter, TextBox14.Enter, TextBox15.Enter, TextBox16.Enter, TextBox17.Enter, TextBox18.Enter, TextBox19.Enter, TextBox20.Enter, TextBox23.Enter, TextBox24.Enter, TextBox25.Enter, TextBox26.Enter, TextBox27.Enter, TextBox28.Enter, TextBox33.Enter, c1DateEdit1.Enter
        sender.BackColor = Color.LightYellow
    End Sub

    Private Sub TextBoxEx_Leave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles _
            TextBox1.Leave, TextBox2.Leave, TextBox3.Leave, TextBox4.Leave, TextBox5.Leave, TextBox6.Leave, TextBox7.Leave, TextBox8.Leave, TextBox9.Leave, TextBox10.Leave, TextBox11.Leave, TextBox12.Leave, TextBox13.Leave, TextBox14.Leave, TextBox15.Leave, TextBox16.Leave, TextBox17.Leave, TextBox18.Leave, TextBox19.Leave, TextBox20.Leave, TextBox23.Leave, TextBox24.Leave, TextBox25.Leave, TextBox26.Leave, TextBox27.Leave, TextBox28.Leave, TextBox33.Leave, c1DateEdit1.Leave
        ' For amount boxes, this runs alongside TextaAmountBox_Leave, which reformats the text.
        sender.BackColor = Color.White
    End Sub

#End Region

#Region "Report Print..."

    ''' <summary>
    ''' Prints the plain form without the copy background and without the 14-unit downward shift.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Print_W_3SS(False)
    End Sub

    ''' <summary>
    ''' Every position is an offset from I (always 0) and PageHeight (0, or 14 when blnPrintCopy1 is
    ''' set). TxRec is one reusable rectangle, moved before each DrawString. Values are vertically
    ''' centred in a 25-high box, so for example TxRec.Y = 14 + 40 = 54 puts the company ID's centre
    ''' line at 66.5 on a copy print.
    ''' </summary>
    Private Sub Print_W_3SS(Optional ByVal blnPrintCopy1 As Boolean = False)

        ' The PDF goes into a per-company folder under the database path, so each company writes
        ' its own temporary file.
        Dim strZipFilePathName As String = g_strDatabasePath + g_strMyCompanyID + ReportPDFFolder
        Dim strPDFFilePathName As String = strZipFilePathName + ReportPDFFilename3

        Dim normalFont As New Font(Font_Courier_New.Name, 11)
        Dim font_7 As New Font(Font_Courier_New.Name, 8)
        Dim font_8 As New Font(Font_Courier_New.Name, 8)
        Dim font_8_Bold As New Font(Font_Courier_New.Name, 8, FontStyle.Bold)
        Dim Font_10 As New Font(Font_Courier_New.Name, 12)
        Dim bigFont As New Font(Font_Arial.Name, 20, FontStyle.Bold)

        Dim I As Integer = 0
        Dim PageHeight As Integer = 0

        Dim TxRec As RectangleF = C1PdfDocument1.PageRectangle
        Dim TxFor As New StringFormat

        Dim img As Image = Nothing

        Try

            ''Clear the PDF contents
            C1PdfDocument1.Clear()

            ''header

            If blnPrintCopy1 Then
                ' A copy background exists only for 2026, which matches the only year the Copy 1
                ' button is visible.
                Select Case g_Year
                    Case 2026
                        img = Image.FromFile(g_strPayrollImagePath + "fw3ss_26_copy.bmp")
                End Select
                C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

                ' The copy image is offset from the plain form, so every later Y is shifted down
                ' by 14.
                PageHeight = 14
            End If

            TxFor.LineAlignment = StringAlignment.Center
            TxFor.Alignment = StringAlignment.Near


            ' 250-wide, left-aligned text boxes are used for codes, names, addresses and check
            ' marks; amounts later switch to narrower, right-aligned boxes.
            TxRec = New RectangleF(I, PageHeight, 250, 25)


            TxRec.Y = PageHeight + 40
            TxRec.X = I + 110
            C1PdfDocument1.DrawString(TextBox9.Text, normalFont, Brushes.Black, TxRec, TxFor)


            TxRec.Y = PageHeight + 62

            ' Each radio button selection prints its form code at its own X on the same row; the
            ' check boxes print String_X at their own positions.
            If RadioButton1.Checked Then
                TxRec.X = I + 125
                C1PdfDocument1.DrawString(String_941, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox2.Checked Then
                '' 941X
                TxRec.X = I + 160
                C1PdfDocument1.DrawString(String_941X, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If RadioButton3.Checked Then
                ''941PR
                TxRec.X = I + 197
                C1PdfDocument1.DrawString(String_941R, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If RadioButton4.Checked Then
                'CT-1
                TxRec.X = I + 231
                C1PdfDocument1.DrawString(String_CT1, normalFont, Brushes.Black, TxRec, TxFor)


            End If

            If CheckBox8.Checked Then
                'Form W-3
                TxRec.X = I + 368
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox9.Checked Then
                'SS-4
                TxRec.X = I + 422
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If

            TxRec.Y = PageHeight + 87
            If RadioButton2.Checked Then
                '941SS
                TxRec.X = I + 160
                C1PdfDocument1.DrawString(String_941SS, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox7.Checked Then
                '941M
                TxRec.X = I + 196
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox10.Checked Then
                'SS-5
                TxRec.X = I + 369
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox11.Checked Then
                'CT-2
                TxRec.X = I + 422
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)

            End If
            If CheckBox12.Checked Then
                ''SS-8    
                TxRec.X = I + 475
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If
            If CheckBox13.Checked Then
                '805
                TxRec.X = I + 542
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If

            ''12 
            TxRec.Y = PageHeight + 110
            ' The employee count and TextBox3 share the row at Y + 110 with the first pair of
            ' amounts drawn further right.
            TxRec.X = I + 50
            C1PdfDocument1.DrawString(TextBox2.Text, normalFont, Brushes.Black, TxRec, TxFor)
            TxRec.X = I + 160
            C1PdfDocument1.DrawString(TextBox3.Text, normalFont, Brushes.Black, TxRec, TxFor)

            ''13
            TxRec.Y = PageHeight + 135
            TxRec.X = I + 50
            C1PdfDocument1.DrawString(TextBox1.Text, normalFont, Brushes.Black, TxRec, TxFor)

            ''14
            TxRec.Y = PageHeight + 160
            C1PdfDocument1.DrawString(TextBox10.Text, normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.Y = PageHeight + 180

            C1PdfDocument1.DrawString(TextBox11.Text, normalFont, Brushes.Black, TxRec, TxFor)
            ''16
            TxRec.Y = PageHeight + 190
            C1PdfDocument1.DrawString(TextBox12.Text, normalFont, Brushes.Black, TxRec, TxFor)
            ''17
            TxRec.Y = PageHeight + 200
            C1PdfDocument1.DrawString(TextBox13.Text, normalFont, Brushes.Black, TxRec, TxFor)
            ''18
            TxRec.Y = PageHeight + 250
            C1PdfDocument1.DrawString(TextBox4.Text, normalFont, Brushes.Black, TxRec, TxFor)
            ''20
            TxRec.Y = PageHeight + 275
            C1PdfDocument1.DrawString(TextBox26.Text, normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.X = I + 100
            C1PdfDocument1.DrawString(TextBox27.Text, normalFont, Brushes.Black, TxRec, TxFor)

            ''21
            TxRec.Y = PageHeight + 323
            TxRec.X = I + 50
            C1PdfDocument1.DrawString(TextBox5.Text, normalFont, Brushes.Black, TxRec, TxFor)


            ''22
            TxRec.X = I + 280
            C1PdfDocument1.DrawString(TextBox7.Text, normalFont, Brushes.Black, TxRec, TxFor)

            ''23
            TxRec.X = I + 50
            TxRec.Y = PageHeight + 347
            C1PdfDocument1.DrawString(TextBox6.Text, normalFont, Brushes.Black, TxRec, TxFor)


            ''24
            TxRec.X = I + 280
            C1PdfDocument1.DrawString(TextBox8.Text, normalFont, Brushes.Black, TxRec, TxFor)


            ''25
            TxRec.Y = PageHeight + 390
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(TextBox33.Text, normalFont, Brushes.Black, TxRec, TxFor)

            ''26
            TxRec.X = I + 500
            ' The date is drawn only when a value is set; an empty date field leaves field 26
            ' blank and does not throw.
            If Not c1DateEdit1.ValueIsDbNull Then
                C1PdfDocument1.DrawString(CType(c1DateEdit1.Value, Date).ToShortDateString, normalFont, Brushes.Black, TxRec, TxFor)
            End If

            ' This check mark is drawn with the left-aligned 250-wide box, so it must come before
            ' the rectangle and alignment are switched below.
            If CheckBox5.Checked Then
                ''27
                TxRec.Y = PageHeight + 295
                TxRec.X = I + 470
                C1PdfDocument1.DrawString(String_X, normalFont, Brushes.Black, TxRec, TxFor)
            End If

            ' From here on, text is right-aligned in a 110-wide box, so its right edge sits at X +
            ' 110; for example, X = 300 ends amounts at 410 and X = 450 ends them at 560, lining
            ' up the digits of each column.
            TxRec = New RectangleF(I, PageHeight, 110, 25)
            TxFor.Alignment = StringAlignment.Far

            ''28
            TxRec.Y = PageHeight + 110
            TxRec.X = I + 300
            ' Commas are stripped before drawing, so "1,234.50" prints as "1234.50".
            C1PdfDocument1.DrawString(Replace(TextBox14.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.X = I + 450
            C1PdfDocument1.DrawString(Replace(TextBox15.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)


            ''29

            TxRec.Y = PageHeight + 133
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(Replace(TextBox16.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.X = I + 450
            C1PdfDocument1.DrawString(Replace(TextBox17.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            ''30
            TxRec.Y = PageHeight + 156
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(Replace(TextBox18.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.X = I + 450
            C1PdfDocument1.DrawString(Replace(TextBox19.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)


            ''31
            TxRec.Y = PageHeight + 179
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(Replace(TextBox20.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            ''32
            TxRec.Y = PageHeight + 225
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(Replace(TextBox23.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            TxRec.X = I + 450
            C1PdfDocument1.DrawString(Replace(TextBox24.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)


            ''33 
            TxRec.Y = PageHeight + 248
            TxRec.X = I + 300
            C1PdfDocument1.DrawString(Replace(TextBox25.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            ''34
            TxRec.Y = PageHeight + 275
            TxRec.X = I + 450
            C1PdfDocument1.DrawString(Replace(TextBox28.Text, COMMA, String_EMPYT), normalFont, Brushes.Black, TxRec, TxFor)

            ''Print set up
            C1PdfDocument1.Save(strPDFFilePathName)

            ' The PDF is saved before it is handed to StartAndWaitProcess; the Finally block
            ' deletes it after that call returns or after any failure, so the file does not stay
            ' in the company folder.
            StartAndWaitProcess(strPDFFilePathName)

        Catch ex As Exception
            MsgBox(_MSG105 + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Cleanup also runs after an exception; img is Nothing when no copy image was loaded,
            ' hence the check.
            If File.Exists(strPDFFilePathName) Then My.Computer.FileSystem.DeleteFile(strPDFFilePathName)
            If img IsNot Nothing Then img.Dispose()
            normalFont.Dispose()
            font_7.Dispose()
            font_8.Dispose()
            font_8_Bold.Dispose()
            Font_10.Dispose()
            bigFont.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace, and g_string_dot. Repeated separators are not
    ''' blocked here; the Leave handler clears text it cannot convert.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles _
            TextBox14.KeyPress, TextBox15.KeyPress, TextBox16.KeyPress, TextBox17.KeyPress, TextBox18.KeyPress, TextBox19.KeyPress, TextBox20.KeyPress, TextBox23.KeyPress, TextBox24.KeyPress, TextBox25.KeyPress, TextBox28.KeyPress
        ' Char.IsNumber also accepts other Unicode numeric characters; if such text doesn't
        ' convert on Leave, the box is cleared.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            If Not e.KeyChar = g_string_dot Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises the amount to two decimals in String_format_amount. Empty or non-numeric text
    ''' makes the conversion throw, and the box is set to String_EMPYT instead.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles _
            TextBox14.Leave, TextBox15.Leave, TextBox16.Leave, TextBox17.Leave, TextBox18.Leave, TextBox19.Leave, TextBox20.Leave, TextBox23.Leave, TextBox24.Leave, TextBox25.Leave, TextBox28.Leave
        Try
            Dim temp As Decimal = CType(sender.Text, Decimal)
            ' Decimal.Round with no mode rounds midpoints to even, so 12.345 becomes 12.34 and
            ' 12.355 becomes 12.36.
            sender.Text = Decimal.Round(temp, 2).ToString(String_format_amount)
        Catch ex As Exception
            sender.Text = String_EMPYT
        End Try
    End Sub

#End Region

#Region "Print Copy 1 W-2 Section..."


    ''' <summary>
    ''' Prints with the copy background and the 14-unit shift; the button is visible only when
    ''' g_Year is 2026, the only year with a copy image.
    ''' </summary>
    Private Sub ActPrintCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintCopy1.Click
        Print_W_3SS(True)
    End Sub


#End Region

End Class
