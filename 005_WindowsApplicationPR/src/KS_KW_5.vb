' A form that collects a start and end date, shows a state withholding figure with company
' details, and prints a two-page PDF form. On load it fills the ID and company fields and sets the
' start date to today. Pressing Enter in a date box checks the entry and moves focus. A valid end
' date with a valid start date refreshes the tax figure in three boxes. Print checks both dates,
' then overlays each control's value onto the page images, saves and opens the PDF, and deletes
' the file afterwards.
Imports C1.C1Pdf
Imports System.Security.Permissions
Imports System.IO

Partial Friend Class KS_KW_5
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' A date that parses moves focus on with a simulated Tab; any other text is cleared so the
        ' user types it again.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when both boxes parse as dates. Checking stops at the first bad box, so
    ''' only one message is shown.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        If Not IsDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(7)
            Return False
        End If
        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(8)
            Return False
        End If
        Return True
    End Function
    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then

                ' An end date earlier than the start date is replaced by the start date, so the
                ' range never runs backwards. For example, start 03/31 with end 03/01 gives an end
                ' of 03/31, and focus stays here instead of tabbing away.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{Backspace}")
                Else
                    SendKeys.Send("{TAB}")
                End If
                ' The tax is recalculated each time a valid end date is entered with a valid start
                ' date, including after it is replaced.
                If IsDate(c1DateEdit1.Text) Then
                    GetStateTaxWithheld()
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The figure is the state withholding deduction for g_strState over the range, shown with two
    ''' decimals. CType throws on text that is not a date, so callers reach this only after IsDate
    ''' passes for both boxes.
    ''' </summary>
    Private Sub GetStateTaxWithheld()
        Dim StartDate As Date = CType(c1DateEdit1.Text, Date)
        Dim EndDate As Date = CType(C1DateEdit2.Text, Date)
        Dim SWT As Decimal
        SWT = 0
        SWT = GetStateDeductionAmountExept1099(StartDate, EndDate, g_strState, PR_DeductionDefault._StateWT)
        TextBox5.Text = FormatNumber(SWT, 2)
        TextBox7.Text = TextBox5.Text
        TextBox10.Text = TextBox5.Text
    End Sub

    ''' <summary>
    ''' Only the start date is set here, so no tax figure appears until an end date is entered with
    ''' Enter.
    ''' </summary>
    Private Sub KS_KW_5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'keep the same visual style as menu style
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()

        'Display report as work date
        c1DateEdit1.Value = Date.Today
    End Sub
    Private Sub RetrieveInfomation()
        Dim arrCompanyField As Hashtable
        Dim strState As String = g_strState

        ' TextBox1 holds the state ID of the SUI type for the current state.
        TextBox1.Text = GetStateID(strState, PR_StateIDType._SUIID)

        arrCompanyField = New Hashtable
        ' The hashtable filled here supplies key 1 to TextBox4 and key 0 to TextBox2.
        RetrieveCompanyInfomation(arrCompanyField)
        TextBox4.Text = arrCompanyField(1)
        TextBox2.Text = arrCompanyField(0)
        ' These fixed values are shown as they are and printed like typed entries.
        TextBox6.Text = "153390"
        TextBox8.Text = "116000"
        TextBox9.Text = "49090"
    End Sub
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        If ValidateEntries() Then
            PrintReport()
        End If
    End Sub
    ''' <summary>
    ''' Each printed value is placed at the page position X0 + control X × XAdj and Y0 + control Y ×
    ''' YAdj. This scales form coordinates onto the page, so a control at X=400 lands at 290.
    ''' </summary>
    Private Sub PrintReport()

        Dim nFont As New Drawing.Font("Arial", 11)
        Dim rc As RectangleF
        Dim X0%, Y0%
        Dim XAdj!, YAdj!

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim strPdfFolder As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strPdfPath As String = strPdfFolder & ".pdf"

        Dim NewPage As Bitmap = Nothing
        Dim sf As New StringFormat

        'Line up the coordinate
        X0 = 0 : Y0 = 0 : XAdj = 0.725 : YAdj = 0.715
        rc = C1PdfDocument1.PageRectangle

        Try
            'Page 1
            NewPage = My.Resources.KS_kw5_p1
            ' A scrolled tab gives the picture a negative Y, so the tab is scrolled back to the
            ' top. Control locations then match the unscrolled image the scaling assumes.
            If C1PictureBox1.Location.Y < 0 Then
                TabControl1.TabPages(0).AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.DrawImage(NewPage, C1PdfDocument1.PageRectangle)

            ' Identity fields are centred vertically in a 25-high box and aligned left.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            rc = New RectangleF(X0, Y0, 1000, 25)

            rc.X = X0 + TextBox1.Location.X * XAdj
            rc.Y = Y0 + TextBox1.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox1.Text, nFont, Brushes.Black, rc, sf)

            ' TextBox2 keeps TextBox1's Y, so it prints on the same row.
            rc.X = X0 + TextBox2.Location.X * XAdj
            C1PdfDocument1.DrawString(TextBox2.Text, nFont, Brushes.Black, rc, sf)

            rc.Y = Y0 + TextBox3.Location.Y * YAdj
            rc.X = X0 + TextBox3.Location.X * XAdj
            ' An empty format string gives the default date text, and the two dates are joined
            ' with a dash.
            C1PdfDocument1.DrawString(Format(c1DateEdit1.Value, "") & "  -  " & Format(C1DateEdit2.Value, ""), nFont, Brushes.Black, rc, sf)
            rc.X = X0 + TextBox11.Location.X * XAdj
            C1PdfDocument1.DrawString(C1DateEdit3.Text, nFont, Brushes.Black, rc, sf)

            rc.X = X0 + TextBox4.Location.X * XAdj
            rc.Y = Y0 + TextBox4.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox4.Text, nFont, Brushes.Black, rc, sf)

            ' Each ticked box prints an X at its own position; an unticked box prints nothing.
            If CheckBox1.Checked Then
                rc.Y = Y0 + CheckBox1.Location.Y * YAdj
                rc.X = X0 + CheckBox1.Location.X * XAdj
                C1PdfDocument1.DrawString("X", nFont, Brushes.Black, rc, sf)
            End If
            If CheckBox2.Checked Then
                rc.Y = Y0 + CheckBox2.Location.Y * YAdj
                rc.X = X0 + CheckBox2.Location.X * XAdj
                C1PdfDocument1.DrawString("X", nFont, Brushes.Black, rc, sf)
            End If
            If CheckBox3.Checked Then
                rc.Y = Y0 + CheckBox3.Location.Y * YAdj
                rc.X = X0 + CheckBox3.Location.X * XAdj
                C1PdfDocument1.DrawString("X", nFont, Brushes.Black, rc, sf)
            End If

            ' Amounts are aligned right in 100-wide boxes, so their right edge sits 100 past the
            ' control's scaled X. TextBox6, 7 and 10 reuse TextBox5's X.
            rc = New RectangleF(X0, Y0, 100, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = X0 + TextBox5.Location.X * XAdj
            rc.Y = Y0 + TextBox5.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox5.Text, nFont, Brushes.Black, rc, sf)
            rc.Y = Y0 + TextBox6.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox6.Text, nFont, Brushes.Black, rc, sf)
            rc.Y = Y0 + TextBox7.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox7.Text, nFont, Brushes.Black, rc, sf)
            rc.Y = Y0 + TextBox10.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox10.Text, nFont, Brushes.Black, rc, sf)

            ' TextBox8 and TextBox9 share one row and are aligned right in narrower 70-wide boxes.
            rc = New RectangleF(X0, Y0, 70, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = X0 + TextBox8.Location.X * XAdj
            rc.Y = Y0 + TextBox8.Location.Y * YAdj
            C1PdfDocument1.DrawString(TextBox8.Text, nFont, Brushes.Black, rc, sf)
            rc.X = X0 + TextBox9.Location.X * XAdj
            C1PdfDocument1.DrawString(TextBox9.Text, nFont, Brushes.Black, rc, sf)

            'Page 2
            C1PdfDocument1.NewPage()
            ' Page 2 gets only its background image; no values are drawn on it.
            NewPage = My.Resources.KS_kw5_p2
            If C1PictureBox2.Location.Y < 0 Then
                Y0 = -1 * C1PictureBox2.Location.Y
            End If
            C1PdfDocument1.DrawImage(NewPage, C1PdfDocument1.PageRectangle)

            'Save PDF
            C1PdfDocument1.Save(strPdfPath)
            ' The Finally block deletes this file after the call returns, or after any failure, so
            ' it does not remain on disk.
            StartAndWaitProcess(strPdfPath)

        Catch ex As Exception
            ' Any failure in drawing, saving or opening is reported here instead of being passed
            ' to the caller.
            MsgBox("Print Report Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            'Release resource
            If File.Exists(strPdfPath) Then My.Computer.FileSystem.DeleteFile(strPdfPath)
        End Try
    End Sub
End Class
