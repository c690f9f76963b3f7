' Fills a two-page form and prints it to PDF. On load it puts the quarter dates, a state ID and
' the company details into text boxes, and copies each one into a second box. The amount boxes
' accept only digits, control keys and dots. When one is left, its value is rounded to two
' decimals, and ReCalculation then copies every amount box into its mirror box. PrintReport draws
' each page's background image, then writes each box's text at its on-screen location times fixed
' scale factors. It saves the file under the company's report folder, hands it to
' StartAndWaitProcess and deletes it afterwards.
Partial Class KY_42A801_18
#Region "	Buttons Events ......"
	Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
		Me.Close()
	End Sub
#End Region
#Region "Private Sub and Function"
    Private Sub GetStateTaxWithheld()


    End Sub
#End Region
#Region "Form ..... Events"

	Private Sub KY_42A801_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Only the first-day date is cut down to a short date string; the other two are assigned
        ' exactly as GetDateForReport returns them.
        TextBox34.Text = GetDateForReport(TelmeTec._QuarterFirstDay).ToShortDateString
        TextBox35.Text = GetDateForReport(TelmeTec._QuarterLastDay)
        TextBox36.Text = GetDateForReport(TelmeTec._QuarterDelinquentDay)
        ' The second set of date boxes repeats the first set because both sets are printed at
        ' different spots on page 1.
        TextBox20.Text = TextBox34.Text
        TextBox21.Text = TextBox35.Text
        TextBox22.Text = TextBox36.Text

        ' Runs after the dates are set, so it fills the ID and company boxes last.
        Call RetrieveInfomation()
	End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState

        ' TextBox11 and TextBox23 both hold the state ID, and both are drawn on page 1.
        TextBox11.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox23.Text = TextBox11.Text

        ' RetrieveCompanyInfomation fills the table under integer keys. A key it does not fill
        ' yields Nothing, which shows as empty text, so TextBox3 becomes just the two separating
        ' spaces when keys 5, 6 and 7 are all missing.
        Dim ht As New Hashtable
        Call RetrieveCompanyInfomation(ht)
        TextBox1.Text = ht(1)
        TextBox2.Text = ht(3)
        TextBox3.Text = ht(5) & " " & ht(6) & " " & ht(7)
        ' TextBox4 carries the same name as TextBox1; PrintReport cuts it to 21 characters for the
        ' upper name line.
        TextBox4.Text = TextBox1.Text

    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox26.KeyPress, TextBox25.KeyPress, TextBox24.KeyPress, TextBox17.KeyPress, _
                                                                                                      TextBox16.KeyPress, TextBox15.KeyPress, TextBox14.KeyPress, TextBox13.KeyPress, TextBox12.KeyPress, TextBox10.KeyPress, TextBox28.KeyPress
        ' Filters key presses only. Text like "1.2.3", or pasted text, still gets through, and the
        ' Leave handler clears it when it fails to convert.
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False AndAlso e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox26.Leave, TextBox25.Leave, TextBox24.Leave, TextBox17.Leave, _
                                                                                                       TextBox16.Leave, TextBox15.Leave, TextBox14.Leave, TextBox13.Leave, TextBox12.Leave, TextBox10.Leave, TextBox28.Leave
        Try
            ' The text is converted to Decimal through a late-bound call, so an empty or
            ' non-numeric box throws and lands in the Catch. Decimal.Round rounds halves to even:
            ' "12.345" becomes "12.34", "12.355" becomes "12.36" and "7" becomes "7.00".
            Dim DecAmount As Decimal = sender.Text
            sender.Text = Decimal.Round(DecAmount, 2).ToString("#0.00")
        Catch ex As Exception
            sender.Text = ""
        Finally
            ' In Finally, so the mirror boxes follow the amount even when it was just cleared to
            ' empty.
            ReCalculation()
        End Try
    End Sub

    ''' <summary>
    ''' Copies text only and does no arithmetic. TextBox10 and 12 to 15 feed TextBox5 to 9, and 16
    ''' and 17 feed 18 and 19; these are printed on page 1. TextBox24 to 26 feed 29 to 31, and 28
    ''' feeds 33; these are printed on page 2.
    ''' </summary>
    Private Sub ReCalculation()
        TextBox5.Text = TextBox10.Text
        TextBox6.Text = TextBox12.Text
        TextBox7.Text = TextBox13.Text
        TextBox8.Text = TextBox14.Text
        TextBox9.Text = TextBox15.Text
        TextBox18.Text = TextBox16.Text
        TextBox19.Text = TextBox17.Text
        TextBox29.Text = TextBox24.Text
        TextBox30.Text = TextBox25.Text
        TextBox31.Text = TextBox26.Text
        TextBox33.Text = TextBox28.Text
    End Sub

    ''' <summary>
    ''' Keeps TextBox32, which is printed on page 2, equal to TextBox27 on every edit.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        TextBox32.Text = TextBox27.Text
    End Sub

    Private Sub PrintReport()
        ' The file goes to the database path plus the company ID plus a Report folder, so each
        ' company gets its own output folder.
        Dim fx As String = g_strDatabasePath & g_strMyCompanyID & "\Report\"
        Dim strPDFSavedFileName As String = fx & "KY_42A801.pdf"

        Dim Font As New Font("Courier New", 11)

        C1PictureBox1.Focus()
        ' Clears the pages left from an earlier print, so each run starts from an empty document.
        C1PdfDocument1.Clear()

        Dim intDiffPositionX As Integer = 0 : Dim intDiffPositionY As Integer = 0

        ' These factors turn form pixel positions into page positions: a box at X=400, Y=200
        ' prints at 290, 143.
        Dim fTheAdjustX As Single = 0.725
        Dim fTheAdjustY As Single = 0.715
        ' This page rectangle is replaced before any text is drawn; the image calls read
        ' PageRectangle directly.
        Dim rc As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat
        Dim img As System.Drawing.Image = Nothing
        Try
            img = My.Resources.KY_42A801_p1
            ' IMAGE HERE
            With C1PictureBox1.Bounds
                With .Location
                    ' A negative Y means the picture box has been scrolled above the panel's top,
                    ' so the panel is scrolled back to its origin first.
                    If .Y < 0 Then
                        Panel1.AutoScrollPosition = New Point(0, 0)
                    End If
                End With
            End With
            ' The scanned form image fills the whole page, and all text is drawn on top of it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            ' STRING HERE
            sf.LineAlignment = StringAlignment.Center
            ' Left-aligned and vertically centred in a 25-high box, so each string sits on the
            ' line at the box's Y.
            sf.Alignment = StringAlignment.Near

            ' A width of 1000 keeps the left-aligned labels from wrapping or being clipped.
            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 1000, 25)
            Dim strCompanyName As String = TextBox4.Text.ToString
            ' Names longer than 21 characters are cut; for example, a 30-character name prints
            ' only its first 21.
            If strCompanyName.Length > 21 Then strCompanyName = strCompanyName.Substring(0, 21)
            ' From here on, each statement sets only the coordinate that changes and keeps the
            ' other one. TextBox11 and the three dates below therefore print on TextBox4's row.
            rc.X = intDiffPositionX + TextBox4.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox4.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(strCompanyName, Font, Brushes.Black, rc, sf)
            rc.X = intDiffPositionX + TextBox11.Location.X * fTheAdjustX : C1PdfDocument1.DrawString(TextBox11.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox34.Location.X * fTheAdjustX : C1PdfDocument1.DrawString(TextBox34.Text, Font, Brushes.Black, rc, sf)
            rc.X = intDiffPositionX + TextBox35.Location.X * fTheAdjustX : C1PdfDocument1.DrawString(TextBox35.Text, Font, Brushes.Black, rc, sf)
            rc.X = intDiffPositionX + TextBox36.Location.X * fTheAdjustX : C1PdfDocument1.DrawString(TextBox36.Text, Font, Brushes.Black, rc, sf)

            ' TextBox25 and 26 reuse TextBox24's X, so the three print as one column.
            rc.X = intDiffPositionX + TextBox24.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox24.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox24.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox25.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox25.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox26.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox26.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox27.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox27.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox27.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox28.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox28.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox1.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox1.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox1.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox2.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox2.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox3.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox3.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox20.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox20.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox20.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox21.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox21.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox22.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox22.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox23.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox23.Text, Font, Brushes.Black, rc, sf)

            ' The amount columns use narrow, right-aligned boxes, so each figure ends at X plus
            ' the width and the decimal points line up.
            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 85, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = intDiffPositionX + TextBox10.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox10.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox10.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox12.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox12.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox13.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox13.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox14.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox14.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox15.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox15.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox16.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox16.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox16.Text, Font, Brushes.Black, rc, sf)
            ' TextBox17 shares TextBox16's row and sits at its own X.
            rc.X = intDiffPositionX + TextBox17.Location.X * fTheAdjustX : C1PdfDocument1.DrawString(TextBox17.Text, Font, Brushes.Black, rc, sf)

            ' The width 105 sets where the right edge falls for this column of mirror amounts.
            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 105, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = intDiffPositionX + TextBox5.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox5.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox5.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox6.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox6.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox7.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox7.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox8.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox8.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox9.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox9.Text, Font, Brushes.Black, rc, sf)

            ' These two amounts end 90 units right of their X.
            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 90, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = intDiffPositionX + TextBox18.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox18.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox18.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox19.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox19.Text, Font, Brushes.Black, rc, sf)

            ' Starts page 2. The string format and rectangle are set again below because page 1
            ' left them right-aligned and narrow.
            C1PdfDocument1.NewPage()
            img = My.Resources.KY_42A801_p2

            With C1PictureBox2.Bounds
                With .Location
                    If .Y < 0 Then
                        Panel2.AutoScrollPosition = New Point(0, 0)
                    End If
                End With
            End With

            ' IMAGE HERE
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' STRING HERE
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 1000, 25)
            rc.X = intDiffPositionX + TextBox32.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox32.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox32.Text, Font, Brushes.Black, rc, sf)
            ' TextBox37 to 39 form one column at TextBox37's X.
            rc.X = intDiffPositionX + TextBox37.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox37.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox37.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox38.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox38.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox39.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox39.Text, Font, Brushes.Black, rc, sf)

            ' Page 2 amounts are right-aligned in boxes 110 wide.
            rc = New RectangleF(intDiffPositionX, intDiffPositionY, 110, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = intDiffPositionX + TextBox29.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox29.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox29.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox30.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox30.Text, Font, Brushes.Black, rc, sf)
            rc.Y = intDiffPositionY + TextBox31.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox31.Text, Font, Brushes.Black, rc, sf)

            rc.X = intDiffPositionX + TextBox33.Location.X * fTheAdjustX : rc.Y = intDiffPositionY + TextBox33.Location.Y * fTheAdjustY : C1PdfDocument1.DrawString(TextBox33.Text, Font, Brushes.Black, rc, sf)

            ' Creates the folder part of the path (everything before the last slash) and does
            ' nothing if it already exists.
            IO.Directory.CreateDirectory(strPDFSavedFileName.Substring(0, strPDFSavedFileName.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strPDFSavedFileName)

            ' The saved file is passed to StartAndWaitProcess before the Finally below runs.
            StartAndWaitProcess(strPDFSavedFileName)
        Catch ex As Exception
            ' The exception text is appended straight after the fixed sentence, with no separator.
            MsgBox("The report file is unable to be created." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and failure alike, so the PDF never stays on disk after this method;
            ' a file saved before a later error is removed too.
            If System.IO.File.Exists(strPDFSavedFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strPDFSavedFileName)
            End If
        End Try

    End Sub
#End Region

End Class
