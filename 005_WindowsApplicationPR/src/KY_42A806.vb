''' <summary>
''' Shows company details and state yearly totals on a form and can print them as a one-page PDF.
''' Load fills the text boxes from the company-information and state W-2 lookups. Print draws a
''' page-sized background image, then overlays each text box's current text at its form position,
''' scaled down to page coordinates. It then saves the PDF to a temporary file, opens it and waits,
''' and deletes the file afterwards.
''' </summary>
Friend Class KY_42A806

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub KY_42A806_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        ' Runs on load, so the boxes are filled before the user can press Print.
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim fui As Integer
        Dim mwf, mwc As Decimal
        Dim tmpstate As String
        Dim rdict As Hashtable
        Dim yrtext As String
        tmpstate = g_strState
        rdict = (New Hashtable)

        yrtext = g_Year
        Call RetrieveCompanyInfomation(rdict)

        ' Only keys 1 and 8 of the dictionary are used, each cast to String; a key the lookup did
        ' not add gives Nothing, which shows as an empty box.
        TextBox1.Text = CType(rdict(1), String)
        TextBox2.Text = CType(rdict(8), String)
        TextBox5.Text = GetStateID(tmpstate, PR_StateIDType._SWTID)

        TextBox6.Text = yrtext

        ' The three values are zeroed before the ByRef call, so anything the call leaves unset
        ' prints as 0 and 0.00.
        fui = 0
        mwc = 0
        mwf = 0
        Call RetrieveStateW2Information(fui, mwc, mwf, g_Year, g_strState)
        TextBox7.Text = fui.ToString()
        ' Two decimal places, so 1234.5 shows as 1,234.50 under a US culture.
        TextBox8.Text = FormatNumber(mwc, 2)
        TextBox9.Text = FormatNumber(mwf, 2)

    End Sub



    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim filename As String
        Dim SW, SL As Single
        Dim aFont As New Font("Arial", 11)
        Dim _myImage As Image
        Dim tmpleft, tmptop As Integer
        Dim tmpstr As String

        Me.C1PictureBox1.Focus()
        Me.C1PdfDocument1.Clear()


        tmpstr = g_strDatabasePath + g_strMyCompanyID + "\"
        filename = tmpstr & "\tmpPrintW2.pdf"
        tmpleft = 0
        tmptop = 0
        ' These scale form pixel positions to page units; a box at X=200, Y=100 is drawn at 145,
        ' 70.
        SW = 0.725
        SL = 0.7
        Dim p As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim drawFormat As New StringFormat
        _myImage = My.Resources.KY_42A806_17

        Try
            ' The background is drawn first so that the text drawn later lands on top of it.
            C1PdfDocument1.DrawImage(_myImage, Me.C1PdfDocument1.PageRectangle)

            drawFormat.LineAlignment = StringAlignment.Center
            drawFormat.Alignment = StringAlignment.Near

            ' Only X and Y change from here on, so boxes in one column reuse the last X set: boxes
            ' 2 to 4 use box 1's X, 6 uses 5's, and 8 and 9 use 7's.
            p = New RectangleF(tmpleft, tmptop, 1000, 25)
            p.X = tmpleft + Me.TextBox1.Location.X * SW
            p.Y = tmptop + Me.TextBox1.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox1.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox2.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox2.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox3.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox3.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox4.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox4.Text, aFont, Brushes.Black, p, drawFormat)

            p.X = tmpleft + Me.TextBox5.Location.X * SW
            p.Y = tmptop + Me.TextBox5.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox5.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox6.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox6.Text, aFont, Brushes.Black, p, drawFormat)

            p.X = tmpleft + Me.TextBox7.Location.X * SW
            p.Y = tmptop + Me.TextBox7.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox7.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox8.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox8.Text, aFont, Brushes.Black, p, drawFormat)

            p.Y = tmptop + Me.TextBox9.Location.Y * SL
            C1PdfDocument1.DrawString(Me.TextBox9.Text, aFont, Brushes.Black, p, drawFormat)
            Me.C1PdfDocument1.Save(filename)
            ' The call waits for the opened viewer, so the file still exists while it is shown.
            Module_Main.StartAndWaitProcess(filename)
        Catch ex As Exception
            MsgBox("The following error was detected when generating the PDF report. " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on error, deleting the temporary PDF once viewing ends.
            If System.IO.File.Exists(filename) = True Then My.Computer.FileSystem.DeleteFile(filename)
        End Try
    End Sub
End Class
