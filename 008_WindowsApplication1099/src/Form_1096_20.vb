' Fills in a 1096 summary form for one 1099 type and year. On load it copies the company details
' into the text boxes, builds a radio-button array that mirrors the combo's items, and checks the
' first button. Each radio or CheckBox1 change calls RetrieveInfomation, which sums that year's
' Main_1099 rows of the selected type into the count, federal and total boxes. Both print handlers
' read those boxes and draw them with the shared C1PdfDocument1: one onto a blank page shifted by
' per-form adjustments, the other over a form image. Each handler clears the document before
' drawing.
Option Explicit On

Imports C1.C1Pdf
Imports C1.Win.C1Input
Partial Friend Class Form_1096_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Radio buttons in combo order: entry i selects cmb1099Form item i. The array's order, with
    ''' RadioButton16 after RadioButton8 and RadioButton17 after RadioButton9, must match the
    ''' combo's item list. Its 17 entries must also match the 0 To 16 loop in
    ''' RadioButton_CheckedChanged.
    ''' </summary>
    Dim myRadioButton_Array() As RadioButton

#Region "Dim variable for private use"
    ''' <summary>
    ''' Threshold used only when CheckBox1 is checked: rows whose TotalAmount is at least this are
    ''' counted, and smaller ones are dropped.
    ''' </summary>
    Const m_dblLimit As Double = 600
#End Region

#Region "Create Group Radio Button"
    ''' <summary>
    ''' Recomputes the three summary boxes from scratch on every call, so calling it twice in a row
    ''' gives the same result as calling it once.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim iCount As Integer
            Dim sngFederalAmount As Decimal
            Dim sngTotalAmount As Decimal
            ' The checkbox state is read once up front, so a single rule applies to all rows in
            ' one pass.
            Dim bCheck As Boolean = CheckBox1.Checked
            Dim Main_1099Records As List(Of Main_1099)

            sngFederalAmount = 0
            sngTotalAmount = 0
            iCount = 0

            ' The boxes are cleared first and only refilled at the end. If the query or a
            ' conversion throws, they are left empty rather than showing the previous type's
            ' totals.
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            Dim MyDatabaseContext As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because the rows are only read, and ToList materialises them
            ' before the loop.
            MyDatabaseContext.ObjectTrackingEnabled = False

            ' Rows are matched on the global year and the combo's current text, so the combo must
            ' already have a selected item. RadioButton_CheckedChanged sets it before calling
            ' here.
            Main_1099Records = (From Main_1099s In MyDatabaseContext.Main_1099 _
            Where Main_1099s.Year = g_strYear _
            And Main_1099s.Type1099 = cmb1099Form.SelectedItem.ToString() _
            Select Main_1099s).ToList()

            If Not (Main_1099Records Is Nothing) Then
                For iLoop As Integer = 0 To Main_1099Records.Count - 1
                    ' Example: totals 250, 600 and 1200 with federal 0, 60 and 120. Unchecked
                    ' gives count 3, federal 180.00 and total 2050.00. Checked skips the 250 row
                    ' (600 passes because the test is >=) and gives count 2, federal 180.00 and
                    ' total 1800.00.
                    If bCheck = True Then ' If we want to exclude Federal Withholding Total
                        If Main_1099Records.Item(iLoop).TotalAmount >= m_dblLimit Then
                            sngFederalAmount = sngFederalAmount + Main_1099Records.Item(iLoop).FederalAmount
                            sngTotalAmount = sngTotalAmount + Main_1099Records.Item(iLoop).TotalAmount
                            iCount = iCount + 1
                        End If
                    Else
                        sngFederalAmount = sngFederalAmount + Main_1099Records.Item(iLoop).FederalAmount
                        sngTotalAmount = sngTotalAmount + Main_1099Records.Item(iLoop).TotalAmount
                        iCount = iCount + 1
                    End If
                Next
            End If

            TextBox5.Text = iCount.ToString
            ' Decimal.Round uses banker's rounding by default, so 2.345 becomes 2.34 and 2.355
            ' becomes 2.36. The format then pads to two places, so 5 becomes 5.00.
            TextBox6.Text = (Decimal.Round(sngFederalAmount, 2)).ToString("0.00")
            TextBox7.Text = (Decimal.Round(sngTotalAmount, 2)).ToString("0.00")

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Button"
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Form_Load"
    Private Sub Form_1096_20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: the company boxes, the radio array and the combo list are all set
        ' before RadioButton1 is checked. Checking it can raise RadioButton_CheckedChanged, which
        ' indexes the array and queries totals for the combo item it picks.
        Me.VisualStyle = g_ProgramVisualStyle

        'Set Up Background image
        Select Case g_strYear - 2020
            ' g_strYear minus 2020 picks the background: 0, 1 or 2 for 2020 to 2022. Any other
            ' year leaves C1PictureBox1's image as it was.
            Case 2
                C1PictureBox1.BackgroundImage = My.Resources.f1096_22
            Case 1
                C1PictureBox1.BackgroundImage = My.Resources.f1096_21
            Case 0
                C1PictureBox1.BackgroundImage = My.Resources.f1096_20
        End Select

        'Retrieve infor from company 
        Dim Table As Hashtable = New Hashtable()
        ' Table is read by integer keys 0 to 11 after the call. A Hashtable returns Nothing for a
        ' key that was never set, which leaves that box empty.
        Call RetrieveCompanyInfomation(Table)
        txtFederalID.Text = CType(Table(0), String)
        txtName.Text = CType(Table(1), String)
        TextBox9.Text = CType(Table(2), String)
        txtAddress1.Text = CType(Table(3), String)
        txtAddress2.Text = CType(Table(4), String)
        ' Keys 5, 6 and 7 are joined into one line; values A, B and C give "A, B  C", with two
        ' spaces before the last part.
        txtAddress3.Text = Table(5) & ", " & Table(6) & "  " & Table(7)
        txtPhone.Text = CType(Table(8), String)
        TextBox1.Text = CType(Table(9), String)
        ' TextBox2 takes key 11 and TextBox3 takes key 10. Both print handlers draw TextBox2 to
        ' the left of TextBox3 on the same row.
        TextBox2.Text = CType(Table(11), String)
        TextBox3.Text = CType(Table(10), String)

        'Radio Button
        myRadioButton_Array = New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton16, RadioButton9, RadioButton17, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15}
        ' The combo must be filled before RadioButton1 is checked, because the handler sets
        ' SelectedIndex from the button's position in the array.
        Get1099FormList(cmb1099Form)
        RadioButton1.Checked = True
    End Sub
#End Region

#Region "Ration Button Click"
    ''' <summary>
    ''' The handler runs for the button losing its check as well as the one gaining it, so it
    ''' ignores sender and scans for whichever button is currently checked. The first match sets the
    ''' combo index, adjusts CheckBox1 and refreshes the totals.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton16.CheckedChanged, RadioButton17.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, RadioButton9.CheckedChanged, RadioButton10.CheckedChanged, RadioButton11.CheckedChanged, RadioButton12.CheckedChanged, RadioButton13.CheckedChanged, RadioButton14.CheckedChanged, RadioButton15.CheckedChanged
        Dim i As Integer
        Dim strType As String

        For i = 0 To 16
            If myRadioButton_Array(i).Checked = True Then
                cmb1099Form.SelectedIndex = i
                strType = cmb1099Form.SelectedItem.ToString()

                ' Only MISC and ROYL offer the 600 filter. If CheckBox1 was checked, clearing it
                ' raises its own CheckedChanged, which calls RetrieveInfomation once before the
                ' call below. Either way the totals end up unfiltered.
                If strType = "MISC" Or strType = "ROYL" Then 'MISC
                    CheckBox1.Visible = True
                    CheckBox1.Checked = False
                Else
                    CheckBox1.Visible = False
                    CheckBox1.Checked = False
                End If

                RetrieveInfomation()
                Exit For
            End If
        Next i
    End Sub
#End Region

#Region "Key Hold Enter: Press Enter Key to enable Tab Key"
    ''' <summary>
    ''' Enter acts like Tab: a Tab keystroke is sent so focus moves to the next control in tab
    ''' order.
    ''' </summary>
    Private Sub Form_1096_18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

#Region "Private Sub TextBox_KeyPress"
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox7.KeyPress
        ' Only digits, control keys such as Backspace, and the period get through. More than one
        ' period can still be typed, and TextaAmountBox_Leave then empties the box.
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False AndAlso e.KeyChar <> "." Then e.Handled = True
    End Sub
#End Region

#Region "Private Sub TextBox_LostFocus"
    ''' <summary>
    ''' Normalises an amount box when focus leaves: "12.5" becomes "12.50". Text CDec cannot
    ''' convert, including empty text or "1.2.3", is replaced with an empty box. sender is used
    ''' late-bound, so only controls with a Text property may be wired here.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Leave, TextBox7.Leave
        Try
            Dim DblValue As Decimal
            DblValue = CDec(sender.Text())
            sender.Text = Decimal.Round(DblValue, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
#End Region

#Region "1096 Overlaye Form"
    ''' <summary>
    ''' Draws only the filled-in values onto a blank PDF page, with no form image, for printing onto
    ''' a preprinted form. Every position is iXPos or iYPos plus a fixed offset, so the values left
    ''' there after GetAdjustFormInformation shift the whole layout together. The PDF is saved under
    ''' the company folder, opened, and left on disk.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click
        Dim f As Font
        Dim rectf As RectangleF
        Dim format As StringFormat
        Dim iXPos As Integer = 0
        Dim iYPos As Integer = 0

        Dim sFileName As String
        Dim sOutputFileName As String
        f = New Font("Arial", 11)
        rectf = C1PdfDocument1.PageRectangle
        format = New StringFormat()
        ' Clearing removes content from an earlier print, since both print handlers draw into the
        ' same C1PdfDocument1.
        C1PdfDocument1.Clear()

        Try
            GetAdjustFormInformation("1096", iXPos, iYPos)

            Dim iTempYPos As Integer
            Dim iTempXPos As Integer

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ' Every field is drawn in a 250 by 25 box whose top-left corner is moved for each
            ' value. The format centres text vertically in that box and aligns it to the left.
            rectf = New RectangleF(iXPos, iYPos, 250, 25)

            rectf.Y = iYPos + 80
            rectf.X = iXPos + 75
            C1PdfDocument1.DrawString(txtName.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 90
            C1PdfDocument1.DrawString(TextBox9.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 115
            C1PdfDocument1.DrawString(txtAddress1.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 125
            C1PdfDocument1.DrawString(txtAddress2.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 150
            C1PdfDocument1.DrawString(txtAddress3.Text, f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 173
            iTempXPos = iXPos + 50
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox1.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 250
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(txtPhone.Text, f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 197
            iTempXPos = iXPos + 50
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox2.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 250
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox3.Text, f, Brushes.Black, rectf, format)

            ' The amounts row runs left to right at offsets 50, 140, 250, 350 and 450: federal ID,
            ' TextBox4, record count, federal total and grand total.
            iTempYPos = iYPos + 220
            iTempXPos = iXPos + 50
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(txtFederalID.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 140
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox4.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 250
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox5.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 350
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox6.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 450
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox7.Text, f, Brushes.Black, rectf, format)

            ' The final-return mark is an X at a fixed spot, drawn only when chkFinalReturn is
            ' checked.
            If chkFinalReturn.Checked = True Then
                iTempYPos = iYPos + 242
                iTempXPos = iXPos + 538
                rectf.Y = iTempYPos
                rectf.X = iTempXPos
                C1PdfDocument1.DrawString("X", f, Brushes.Black, rectf, format)
            End If


            Dim str1099Form As String
            str1099Form = cmb1099Form.SelectedItem.ToString()
            ' Each type shown in the combo needs its own branch here. Otherwise no "X" is drawn
            ' for that type.
            If str1099Form = "MISC" Then 'MISC
                iTempXPos = iXPos + 115
                iTempYPos = iYPos + 270
            ElseIf str1099Form = "INT" Then 'INT
                iTempXPos = iXPos + 177
                iTempYPos = iYPos + 278
            ElseIf str1099Form = "DIV" Then 'DIV
                iTempXPos = iXPos + 273
                iTempYPos = iYPos + 278
            ElseIf str1099Form = "B" Then 'B
                iTempXPos = iXPos + 300
                iTempYPos = iYPos + 278
            ElseIf str1099Form = "PATR" Then 'PATR
                iTempXPos = iXPos + 330
                iTempYPos = iYPos + 278
            ElseIf str1099Form = "REMIC" Then 'REMIC
                iTempXPos = iXPos + 367
                iTempYPos = iYPos + 277
            ElseIf str1099Form = "GAMB" Then 'GAMB
                iTempXPos = iXPos + 422
                iTempYPos = iYPos + 277
            ElseIf str1099Form = "S" Then 'S
                iTempXPos = iXPos + 490
                iTempYPos = iYPos + 277
            ElseIf str1099Form = "DEF" Then 'DEF
                iTempXPos = iXPos + 520
                iTempYPos = iYPos + 277
            ElseIf str1099Form = "G" Then 'G
                iTempXPos = iXPos + 85
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "ROYL" Then 'ROYL
                iTempXPos = iXPos + 115
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "RENT" Then 'RENT
                iTempXPos = iXPos + 150
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "DCG" Then
                'DCG
                iTempXPos = iXPos + 180
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "NDQ" Then
                'NDQ
                iTempXPos = iXPos + 210
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "MISC3" Then 'MISC3
                iTempXPos = iXPos + 270
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "MISC7" Then 'MISC7
                iTempXPos = iXPos + 300
                iTempYPos = iYPos + 325
            ElseIf str1099Form = "MISC14" Then 'MISC14
                iTempXPos = iXPos + 330
                iTempYPos = iYPos + 325
            Else
                ' Setting the name to Nothing is what suppresses the X below. The coordinates
                ' still hold whatever the last field used, but nothing is drawn at them.
                str1099Form = Nothing
            End If

            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            If str1099Form IsNot Nothing Then C1PdfDocument1.DrawString("X", f, Brushes.Black, rectf, format)


            iTempYPos = iYPos + 405
            iTempXPos = iXPos + 360
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox8.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 510
            rectf.X = iTempXPos
            ' The date is drawn only when the control's value has non-empty text. It is then
            ' converted with CDate and printed as a short date in the current culture.
            If Len((c1DateEdit1.Value).ToString) > 0 Then C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString, f, Brushes.Black, rectf, format)

            ' The path is the database path followed directly by the company ID and a backslash.
            ' g_strDatabasePath must therefore already end with a separator for the file to land
            ' inside the company folder.
            sOutputFileName = g_strDatabasePath & g_strMyCompanyID & "\"
            sFileName = sOutputFileName & "_1096_Adjust.pdf"

            C1PdfDocument1.Save(sFileName)
            Process.Start(sFileName)

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The font is disposed in Finally, so it is released even when drawing or saving
            ' fails.
            f.Dispose()
        End Try
    End Sub
#End Region

#Region "1096 Form"
    ''' <summary>
    ''' Builds a full-page PDF: the year's form image first, then the same values as the overlay at
    ''' fixed offsets, plus a caution line. Because iXPos and iYPos stay 0 here, no per-form
    ''' adjustment applies. The file is handed to StartAndWaitProcess and deleted in Finally.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim f As Font
        Dim titlef As Font
        Dim rectf As RectangleF
        Dim format As StringFormat
        Dim formImage As System.Drawing.Image = Nothing
        Dim iXPos As Integer = 0
        Dim iYPos As Integer = 0
        Dim str1099Form As String
        Dim sTempPdfPath As String
        Dim sTempFileName As String

        f = New Font("Arial", 11)
        titlef = New Font("Arial", 16)

        ' Same year rule as the load handler but with the r_ images. For any year other than 2020
        ' to 2022, formImage stays Nothing.
        Select Case g_strYear - 2020
            Case 2
                formImage = My.Resources.f1096_r_22
            Case 1
                formImage = My.Resources.f1096_r_21
            Case 0
                formImage = My.Resources.f1096_r_20
        End Select

        rectf = C1PdfDocument1.PageRectangle
        format = New StringFormat()
        C1PdfDocument1.Clear()
        ' The temp path is built before Try, so Finally can always test for the file and delete
        ' it.
        sTempPdfPath = g_strDatabasePath & g_strMyCompanyID & "\"
        sTempFileName = sTempPdfPath & "1096.pdf"

        Try
            ' The image must be drawn first, because each later string is layered on top of it.
            C1PdfDocument1.DrawImage(formImage, C1PdfDocument1.PageRectangle)

            Dim iTempYPos As Integer
            Dim iTempXPos As Integer

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            Dim iTempYPos1 As Integer
            Dim iTempXPos1 As Integer
            iTempXPos1 = iXPos
            iTempYPos1 = iYPos
            ' iTempXPos1 and iTempYPos1 copy the zero base, so the offsets below are absolute page
            ' positions.
            rectf = New RectangleF(iTempXPos1, iTempYPos1, 250, 25)

            rectf.Y = iYPos + 100
            rectf.X = iTempXPos1 + 75
            C1PdfDocument1.DrawString(txtName.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 110
            C1PdfDocument1.DrawString(TextBox9.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 135
            C1PdfDocument1.DrawString(txtAddress1.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 145
            C1PdfDocument1.DrawString(txtAddress2.Text, f, Brushes.Black, rectf, format)

            rectf.Y = iYPos + 170
            C1PdfDocument1.DrawString(txtAddress3.Text, f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 195
            iTempXPos = iXPos + 60
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox1.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 260
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(txtPhone.Text, f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 220
            iTempXPos = iXPos + 60
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox2.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 260
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox3.Text, f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 245
            iTempXPos = iXPos + 60
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(txtFederalID.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 150
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox4.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 275
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox5.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 350
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox6.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 450
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox7.Text, f, Brushes.Black, rectf, format)

            If chkFinalReturn.Checked = True Then
                iTempYPos = iYPos + 255
                iTempXPos = iXPos + 555
                rectf.Y = iTempYPos
                rectf.X = iTempXPos
                C1PdfDocument1.DrawString("X", f, Brushes.Black, rectf, format)
            End If

            ' This chain must list the same type names as ActPrintOverlay's, each at its own spot
            ' on this image; a type missing from both chains prints with no X. For example, DIV
            ' puts the X at (277, 298).
            str1099Form = cmb1099Form.SelectedItem.ToString()
            If str1099Form = "MISC" Then 'MISC
                iTempXPos = iXPos + 125
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "INT" Then 'INT
                iTempXPos = iXPos + 187
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "DIV" Then 'DIV
                iTempXPos = iXPos + 277
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "B" Then 'B
                iTempXPos = iXPos + 310
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "PATR" Then 'PATR
                iTempXPos = iXPos + 340
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "REMIC" Then 'REMIC
                iTempXPos = iXPos + 370
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "GAMB" Then 'GAMB
                iTempXPos = iXPos + 433
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "S" Then 'S
                iTempXPos = iXPos + 495
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "DEF" Then 'DEF
                iTempXPos = iXPos + 525
                iTempYPos = iYPos + 298
            ElseIf str1099Form = "G" Then 'G
                iTempXPos = iXPos + 95
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "ROYL" Then 'ROYL
                iTempXPos = iXPos + 125
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "RENT" Then 'RENT
                iTempXPos = iXPos + 155
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "DCG" Then 'DCG
                iTempXPos = iXPos + 185
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "NDQ" Then 'NDQ
                iTempXPos = iXPos + 215
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "MISC3" Then 'MISC3
                iTempXPos = iXPos + 277
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "MISC7" Then 'MISC7
                iTempXPos = iXPos + 310
                iTempYPos = iYPos + 346
            ElseIf str1099Form = "MISC14" Then 'MISC14
                iTempXPos = iXPos + 340
                iTempYPos = iYPos + 346
            Else
                str1099Form = Nothing
            End If

            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            If str1099Form IsNot Nothing Then C1PdfDocument1.DrawString("X", f, Brushes.Black, rectf, format)

            iTempYPos = iYPos + 420
            iTempXPos = iXPos + 360
            rectf.Y = iTempYPos
            rectf.X = iTempXPos
            C1PdfDocument1.DrawString(TextBox8.Text, f, Brushes.Black, rectf, format)

            iTempXPos = iXPos + 510
            rectf.X = iTempXPos
            If Len((c1DateEdit1.Value).ToString) > 0 Then C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString, f, Brushes.Black, rectf, format)

            ' The caution line uses its own rectangle at (50, 600), 1000 wide, in the 16-point
            ' title font, independent of the base offsets.
            rectf = New RectangleF(50, 600, 1000, 25)
            C1PdfDocument1.DrawString("CAUTION: Do not confuse Box Letter (A, B, etc.) with Box Number (1, 2, etc.)", titlef, Brushes.Black, rectf, format)

            C1PdfDocument1.Save(sTempFileName)
            StartAndWaitProcess(sTempFileName)

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Cleanup runs whether or not an error occurred: the temp PDF is deleted if it was
            ' written, the shared document is cleared, and the fonts and image are disposed.
            If IO.File.Exists(sTempFileName) = True Then My.Computer.FileSystem.DeleteFile(sTempFileName)
            C1PdfDocument1.Clear()
            f.Dispose()
            titlef.Dispose()
            If formImage IsNot Nothing Then formImage.Dispose()
        End Try
    End Sub
#End Region

#Region "Check Changes"
    ''' <summary>
    ''' Toggling the filter recomputes the totals for the current type. This also fires when
    ''' RadioButton_CheckedChanged unchecks the box.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        RetrieveInfomation()
    End Sub
#End Region

End Class
