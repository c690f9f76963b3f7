' Fills the form's fields on load from preparer, company and state-ID lookups, then on print draws
' those field values and the grid rows onto a PDF at fixed point coordinates. Grid rows go seven
' to a page, and each new page repeats the header and signature block. Three amount columns are
' summed per page, and each subtotal is drawn in that page's total row. The typed totals are drawn
' once, on the last page. The PDF is saved under the database path, passed to StartAndWaitProcess,
' then deleted. Changing the period combo reloads the grid through RetrieveInfomation, which
' changes the rows and the page count.
#Region "Option"
Option Explicit On
#End Region

#Region "Imports"
Imports C1.Win.C1Ribbon
Imports System.IO
#End Region

Partial Class CA_DE9C
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "General Declarations"
    ''' <summary>
    ''' State code string for California, used on load to look up the state ID that fills TextBox24.
    ''' </summary>
    Private m_txtState As String = GetStateCodes(Utility.StateCode._CA)
#End Region

    ''' <summary>
    ''' Controls declared WithEvents so handlers can bind to them. The print routine reads their
    ''' Text or Checked values at fixed page positions.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Closes the form without saving or printing anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the lookups in order: combo periods, grid, preparer, company, then state ID. The grid
    ''' is filled before any period is chosen.
    ''' </summary>
    Private Sub CA_DE9C_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' set us visual style
        VisualStyle = Utility.g_ProgramVisualStyle

        Dim hshRetPreparer As Hashtable
        Dim hshRetCompany As Hashtable

        ' The first entry is empty. Selecting it leaves ComboBox1.Text empty, and the print
        ' routine then skips drawing the period.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        ComboBox1.Items.Add("31st Oct To Nov 30")
        ComboBox1.Items.Add("Dec 1 To Feb 28 or 29")
        ComboBox1.Items.Add("Dec 1 To Nov 30")

        ' Initialize Grid
        RetrieveInfomation()

        'Retrieve Preparer Information
        hshRetPreparer = New Hashtable
        ' The hashtable is filled by RetrievePreparerInformation using integer keys. Only keys 13
        ' and 16 are read here, and a missing key leaves its box empty.
        RetrievePreparerInformation(hshRetPreparer)
        TextBox21.Text = CStr(hshRetPreparer(13)) 'Signatory Name
        TextBox22.Text = CStr(hshRetPreparer(16)) 'Signatory Title

        'Retrieve Company Information
        hshRetCompany = New Hashtable
        RetrieveCompanyInfomation(hshRetCompany)
        TextBox10.Text = CStr(hshRetCompany(1)) 'Employer's Name
        TextBox11.Text = CStr(hshRetCompany(2)) 'Employer's TIN
        TextBox12.Text = CStr(hshRetCompany(3)) 'Employer's zip code
        TextBox13.Text = CStr(hshRetCompany(4)) 'Employer's Nature of Business
        ' Joins keys 5, 6 and 7 as "a, b c". For example, values X, Y and Z give "X, Y Z". Missing
        ' values still leave the ", " separator.
        TextBox27.Text = CStr(hshRetCompany(5) & ", " & hshRetCompany(6) & " " & hshRetCompany(7))

        ' Uses the California code from m_txtState to fetch the ID of type _SWTID for the header.
        TextBox24.Text = GetStateID(m_txtState, PR_StateIDType._SWTID)

    End Sub

    ''' <summary>
    ''' Builds the multi-page PDF from the form's current values and the grid, then saves it, opens
    ''' it and removes it.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

#Region "Variable"
        ' Dim info. must be picked up from DB
        Dim strImage As String = ""

        ' Both origin offsets stay zero, so every X and Y below is an absolute position on the
        ' page.
        Dim dblCellStartX As Integer
        Dim dblCellStartY As Integer

        Dim dt As Integer

        Dim DB As String
        Dim FlNm As String
        Dim ITm As Integer
        ' Total number of pages printed beside each page number. It defaults to 1 when the grid
        ' has no data rows.
        Dim Items As Integer
        Dim Total1 As Decimal
        Dim Total2 As Decimal
        Dim Total3 As Decimal

        ' set the fonts
        Dim font As New Font("Arial", 11)
        Dim fontSML As New Font("Arial", 8)

        ' Clears any pages left from an earlier print, so repeated clicks don't append to the old
        ' document.
        C1PdfDocument1.Clear()
#End Region

        DB = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & ".mdb"
        ' Output path built from the company ID, so each company writes its own file in the temp
        ' folder.
        FlNm = Utility.g_strDatabasePath & "\Report Temp\DED Forms\CA_DE9C_" & Utility.g_strMyCompanyID & ".PDF"

        dblCellStartX = 0
        dblCellStartY = 0
        Items = 1

        Total1 = 0
        Total2 = 0
        Total3 = 0

        ' This initial page rectangle is replaced before the first string is drawn.
        Dim rectf As RectangleF = C1PdfDocument1.PageRectangle

        ' Create StringFormat to center text
        Dim sf As New StringFormat

#Region "Image"
        ' When a resource name is set, the background image is stretched over the whole page
        ' before any text is drawn.
        If Len(strImage) <> 0 Then
            Dim pic As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strImage)
            Dim imgForm As Image = Image.FromStream(pic)
            C1PdfDocument1.DrawImage(imgForm, C1PdfDocument1.PageRectangle)
        End If

#End Region

        Try

#Region "First Half"
            ' Resets the preview panel's scroll to the top when the picture box has scrolled above
            ' view.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rectf = New RectangleF(dblCellStartX, dblCellStartY, 1000, 25)

            rectf.Y = dblCellStartY + 50
            rectf.X = dblCellStartX + 112
            ' Page-number slot on the first page. Continuation pages draw their own index ITm at
            ' the same spot.
            C1PdfDocument1.DrawString(_For, font, Brushes.Black, rectf, sf)

            'COMPUTATION OF PAGE NUMBERS
            If C1FlexGrid1.Rows.Count > 1 Then
                ' Page count is the ceiling of data rows over seven, since row 0 is the header.
                ' With 15 grid rows there are 14 data rows, and 14 Mod 7 = 0 gives 2 pages. With
                ' 16 rows there are 15 data rows, so Int(15/7) + 1 gives 3 pages.
                Items = IIf((C1FlexGrid1.Rows.Count - 1) Mod 7 = 0, CInt((C1FlexGrid1.Rows.Count - 1) / 7), CInt(Int((C1FlexGrid1.Rows.Count - 1) / 7) + 1))
            End If
            rectf.X = dblCellStartX + 165
            C1PdfDocument1.DrawString(Items.ToString, font, Brushes.Black, rectf, sf)

            rectf.Y = dblCellStartY + 70
            rectf.X = dblCellStartX + 105
            ' Header row at Y 70. The same five boxes are redrawn at these positions on every
            ' continuation page.
            C1PdfDocument1.DrawString(TextBox25.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 200
            C1PdfDocument1.DrawString(TextBox26.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 350
            C1PdfDocument1.DrawString(TextBox30.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 535
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 560
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, rectf, sf)

            rectf.Y = dblCellStartY + 108
            rectf.X = dblCellStartX + 485
            C1PdfDocument1.DrawString(TextBox24.Text, font, Brushes.Black, rectf, sf)

            ' The period line is drawn only when a period is chosen.
            If ComboBox1.Text.Length > 0 Then
                rectf.Y = dblCellStartY + 137
                rectf.X = dblCellStartX + 75
                C1PdfDocument1.DrawString(ComboBox1.Text, font, Brushes.Black, rectf, sf)
            End If

            rectf.X = dblCellStartX + 75
            rectf.Y = dblCellStartY + 168
            ' Employer block stacked at 12 to 14 point steps from Y 168. The employer fields
            ' filled on load go here.
            C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, rectf, sf)
            rectf.Y = dblCellStartY + 180
            C1PdfDocument1.DrawString(TextBox11.Text, font, Brushes.Black, rectf, sf)
            rectf.Y = dblCellStartY + 192
            C1PdfDocument1.DrawString(TextBox12.Text, font, Brushes.Black, rectf, sf)
            rectf.Y = dblCellStartY + 204
            C1PdfDocument1.DrawString(TextBox13.Text, font, Brushes.Black, rectf, sf)
            rectf.Y = dblCellStartY + 218
            C1PdfDocument1.DrawString(TextBox27.Text, font, Brushes.Black, rectf, sf)
            ' TextBox7, 8 and 9 share the Y 218 line with TextBox27, placed to its right. They
            ' appear on the first page only.
            rectf.X = dblCellStartX + 405
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 465
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 525
            C1PdfDocument1.DrawString(TextBox9.Text, font, Brushes.Black, rectf, sf)

            rectf.Y = dblCellStartY + 246
            ' Checked boxes print a small "X" at fixed positions. These marks are also drawn on
            ' the first page only.
            If CheckBox1.Checked Then
                rectf.X = dblCellStartX + 85
                C1PdfDocument1.DrawString("X", fontSML, Brushes.Black, rectf, sf)
            End If
            If CheckBox2.Checked Then
                rectf.X = dblCellStartX + 363
                C1PdfDocument1.DrawString("X", fontSML, Brushes.Black, rectf, sf)
            End If

            ' Signature block near the page bottom. It holds the signatory name and title filled
            ' on load, plus TextBox23.
            rectf.Y = dblCellStartY + 715
            rectf.X = dblCellStartX + 325
            C1PdfDocument1.DrawString(TextBox21.Text, font, Brushes.Black, rectf, sf)
            rectf.Y = dblCellStartY + 730
            rectf.X = dblCellStartX + 75
            C1PdfDocument1.DrawString(TextBox23.Text, font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 195
            C1PdfDocument1.DrawString(TextBox22.Text, font, Brushes.Black, rectf, sf)

#End Region

            'PAGE CONTI
            dt = 0
            ' dt counts the rows already placed on the current page (0 to 7), and ITm is the
            ' current page number.
            ITm = 1

            ' Starts at row 1 to skip the grid's header row.
            For Grd As Integer = 1 To C1FlexGrid1.Rows.Count - 1

                ' A full page triggers a new page before this row is drawn. The header, page
                ' number, page count and signature block are redrawn on it.
                If dt = 7 Then
                    dt = 0

                    ITm = ITm + 1

                    C1PdfDocument1.NewPage()

                    If Len(strImage) <> 0 Then
                        Dim pic As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strImage)
                        Dim imgForm As Image = Image.FromStream(pic)
                        C1PdfDocument1.DrawImage(imgForm, C1PdfDocument1.PageRectangle)
                    End If

                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    rectf = New RectangleF(dblCellStartX, dblCellStartY, 1000, 25)

                    rectf.Y = dblCellStartY + 50
                    rectf.X = dblCellStartX + 112
                    C1PdfDocument1.DrawString(ITm.ToString, font, Brushes.Black, rectf, sf)

                    'Page Number
                    rectf.X = dblCellStartX + 165
                    C1PdfDocument1.DrawString(Items.ToString, font, Brushes.Black, rectf, sf)

                    rectf.Y = dblCellStartY + 70
                    rectf.X = dblCellStartX + 105
                    C1PdfDocument1.DrawString(TextBox25.Text, font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 200
                    C1PdfDocument1.DrawString(TextBox26.Text, font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 350
                    C1PdfDocument1.DrawString(TextBox30.Text, font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 535
                    C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 560
                    C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, rectf, sf)

                    rectf.Y = dblCellStartY + 108
                    rectf.X = dblCellStartX + 485
                    C1PdfDocument1.DrawString(TextBox24.Text, font, Brushes.Black, rectf, sf)

                    If ComboBox1.Text.Length > 0 Then
                        rectf.Y = dblCellStartY + 137
                        rectf.X = dblCellStartX + 75
                        C1PdfDocument1.DrawString(ComboBox1.Text, font, Brushes.Black, rectf, sf)
                    End If

                    rectf.X = dblCellStartX + 75
                    rectf.Y = dblCellStartY + 168
                    C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, rectf, sf)
                    rectf.Y = dblCellStartY + 180
                    C1PdfDocument1.DrawString(TextBox11.Text, font, Brushes.Black, rectf, sf)
                    rectf.Y = dblCellStartY + 192
                    C1PdfDocument1.DrawString(TextBox12.Text, font, Brushes.Black, rectf, sf)
                    rectf.Y = dblCellStartY + 204
                    C1PdfDocument1.DrawString(TextBox13.Text, font, Brushes.Black, rectf, sf)
                    rectf.Y = dblCellStartY + 218
                    C1PdfDocument1.DrawString(TextBox27.Text, font, Brushes.Black, rectf, sf)

                    rectf.Y = dblCellStartY + 715
                    rectf.X = dblCellStartX + 325
                    C1PdfDocument1.DrawString(TextBox21.Text, font, Brushes.Black, rectf, sf)
                    rectf.Y = dblCellStartY + 730
                    rectf.X = dblCellStartX + 75
                    C1PdfDocument1.DrawString(TextBox23.Text, font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 195
                    C1PdfDocument1.DrawString(TextBox22.Text, font, Brushes.Black, rectf, sf)

                    'Subtotal per page
                    Total1 = 0.0
                    Total2 = 0.0
                    Total3 = 0.0
                End If

                ' Create StringFormat to center text
                rectf = New RectangleF(dblCellStartX, dblCellStartY, 1000, 25)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

#Region "GrossEarnings"
                ' Each row takes a 48-point band starting at Y 283. For example, dt = 3 puts the
                ' text line at 427 and the amounts 24 points lower at 451.
                rectf.Y = dblCellStartY + 283 + (48 * dt)

                rectf.X = dblCellStartX + 85
                ' Concatenating with "" turns an empty cell into an empty string. Columns 2 to 7
                ' call ToString, so an empty cell there throws and ends up in the Catch.
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(Grd, 1) & "", font, Brushes.Black, rectf, sf)

                rectf.X = dblCellStartX + 195
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(Grd, 2).ToString, font, Brushes.Black, rectf, sf)

                rectf.X = dblCellStartX + 330
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(Grd, 3).ToString, font, Brushes.Black, rectf, sf)
                rectf.X = dblCellStartX + 355
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(Grd, 4).ToString, font, Brushes.Black, rectf, sf)

                ' Amounts are right-aligned in a 110-point box, so at X 140 the right edge falls
                ' at 250.
                rectf = New RectangleF(dblCellStartX, dblCellStartY, 110, 25)
                sf.Alignment = StringAlignment.Far
                rectf.Y = dblCellStartY + 307 + (48 * dt)

                rectf.X = dblCellStartX + 140
                ' The cell is formatted with grouping and two decimals, then passed through
                ' UpdateStringField with _FormatTwo before drawing.
                C1PdfDocument1.DrawString(UpdateStringField(Format(C1FlexGrid1.Item(Grd, 5), "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                ' The subtotal uses the cell text with any "P" removed, rounded to two places by
                ' FormatNumber. The resulting string is then converted to Decimal when added.
                Total1 = Total1 + FormatNumber(C1FlexGrid1.Item(Grd, 5).ToString.Replace("P", ""), 2)

                rectf.X = dblCellStartX + 310
                C1PdfDocument1.DrawString(UpdateStringField(Format(C1FlexGrid1.Item(Grd, 6), "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                Total2 = Total2 + FormatNumber(C1FlexGrid1.Item(Grd, 6).ToString.Replace("P", ""), 2)

                rectf.X = dblCellStartX + 475
                C1PdfDocument1.DrawString(UpdateStringField(Format(C1FlexGrid1.Item(Grd, 7), "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                Total3 = Total3 + FormatNumber(C1FlexGrid1.Item(Grd, 7).ToString.Replace("P", ""), 2)

                ' Incremented after drawing, so dt reaches 7 exactly when the seventh row of a
                ' page has been placed.
                dt = dt + 1
#End Region

                'LAST RECORD
                If dt = 7 Then
                    ' A page that has just filled gets its subtotal here at Y 630. This happens
                    ' before the next row starts a new page and resets the totals. The 110-point
                    ' box and right alignment from the row drawing are still in effect.
                    rectf.Y = dblCellStartY + 630
                    rectf.X = dblCellStartX + 140
                    C1PdfDocument1.DrawString(UpdateStringField(Format(Total1, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 310
                    C1PdfDocument1.DrawString(UpdateStringField(Format(Total2, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                    rectf.X = dblCellStartX + 475
                    C1PdfDocument1.DrawString(UpdateStringField(Format(Total3, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                End If

            Next Grd

            'Total
            rectf = New RectangleF(dblCellStartX, dblCellStartY, 110, 25)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Far
            ' Draws the last page's subtotal only when that page is partly filled, because a full
            ' page already drew its subtotal in the loop. For example, 10 data rows leave dt = 3.
            ' With no data rows, dt = 0 and zero totals are printed.
            If dt <> 7 Then
                rectf.Y = dblCellStartY + 630
                rectf.X = dblCellStartX + 140
                C1PdfDocument1.DrawString(UpdateStringField(Format(Total1, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                rectf.X = dblCellStartX + 310
                C1PdfDocument1.DrawString(UpdateStringField(Format(Total2, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
                rectf.X = dblCellStartX + 475
                C1PdfDocument1.DrawString(UpdateStringField(Format(Total3, "#,##0.00").ToString, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
            End If

            ' The typed totals from TextBox1 to TextBox3 are drawn once, on whichever page is
            ' last, below that page's subtotal.
            rectf.Y = dblCellStartY + 660
            rectf.X = dblCellStartX + 140
            C1PdfDocument1.DrawString(UpdateStringField(TextBox1.Text, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 310
            C1PdfDocument1.DrawString(UpdateStringField(TextBox2.Text, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)
            rectf.X = dblCellStartX + 475
            C1PdfDocument1.DrawString(UpdateStringField(TextBox3.Text, AME_PrintFormatString._FormatTwo), font, Brushes.Black, rectf, sf)

            'EXPORT
            IO.Directory.CreateDirectory(FlNm.Substring(0, FlNm.LastIndexOfAny({"\"c, "/"c})))
            ' The folder is created first, using the path cut at its last slash, so the save
            ' doesn't fail on a missing directory.
            C1PdfDocument1.Save(FlNm)

            'VIEW DOCUMENT
            StartAndWaitProcess(FlNm)

        Catch ex As Exception
            ' Any failure while drawing, saving or opening the PDF stops the print and only shows
            ' the message.
            MsgBox("Error encountered: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success or error. The saved PDF is deleted once StartAndWaitProcess has
            ' returned or an error was caught.
            If File.Exists(FlNm) = True Then
                My.Computer.FileSystem.DeleteFile(FlNm)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A new period reloads the grid, so the rows and the page count used by the print routine
    ''' follow the chosen period.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        RetrieveInfomation()
    End Sub
End Class
