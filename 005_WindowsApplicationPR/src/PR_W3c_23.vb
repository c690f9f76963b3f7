' Shows an on-screen copy of a form whose background image depends on g_Year, fills its header
' from RetrieveCompanyInfomation and its amount boxes from RetrieveInformationFrom_W2, and prints
' the entered values as a PDF overlay. Load sets the year, fills the header, builds myTextBoxArray
' and only then checks RadioButton1, so the first CheckedChanged handler already has a target
' array. Each radio button reloads the amounts and the employee count shown in TextBox2. Printing
' draws every field at a point scaled from its control's on-screen location, saves the PDF under
' the company folder, passes it to StartAndWaitProcess, then deletes the file and disposes the
' fonts the drawing created.
Imports C1.C1Pdf
Imports System.IO
Partial Friend Class PR_W3c_23

    ''' <summary>
    ''' Nineteen boxes, TextBox14 through TextBox32 in that order, assigned in the Load handler and
    ''' handed to RetrieveInformationFrom_W2; it is Nothing until Load runs.
    ''' </summary>
    Private myTextBoxArray() As TextBox
    ''' <summary>
    ''' Employee count passed to RetrieveInformationFrom_W2 and copied into TextBox2 by every radio
    ''' handler; it starts empty and keeps its last value when a handler runs for a button that is
    ''' being unchecked.
    ''' </summary>
    Private m_strEmployeeCount As String = String.Empty
    ''' <summary>
    ''' Copies company details from the Hashtable that RetrieveCompanyInfomation fills, read by
    ''' integer keys 0 to 3 and 5 to 7 (key 4 is not used). Any exception is shown in a message box,
    ''' and boxes not yet assigned keep their earlier text.
    ''' </summary>
    Private Sub RetrieveInfomation_W3c()

        Try


            Dim symap As New Hashtable
            RetrieveCompanyInfomation(symap)

            TextBox1.Text = symap.Item(0)
            TextBox10.Text = symap.Item(1)
            TextBox11.Text = symap.Item(2)
            TextBox12.Text = symap.Item(3)
            ' Three entries joined with slashes, so values a, b and c display as a/b/c.
            TextBox13.Text = symap.Item(5) + "/" + symap.Item(6) + "/" + symap.Item(7)

        Catch ex As Exception

            MsgBox("Retrieve Infomation: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try


    End Sub


    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_W3c_23_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' A designer title of "Form" becomes "Form - 2024 Version" when g_Year is 2024.
        Me.Text = Me.Text & " - " & g_Year.ToString & " Version"
        ' Years other than 2023, 2024 and 2025 keep whatever background image the designer set.
        Select Case g_Year
            Case 2023
                C1PictureBox1.BackgroundImage = My.Resources.Resources.fw3c_23
            Case 2024, 2025
                C1PictureBox1.BackgroundImage = My.Resources.Resources.fw3c_24
        End Select

        TextBox9.Text = g_Year.ToString
        RetrieveInfomation_W3c()

        ' Must be built before RadioButton1 is checked below, because checking it raises
        ' CheckedChanged, which passes this array to RetrieveInformationFrom_W2.
        myTextBoxArray = {TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32}

        ' CheckedChanged is raised only when the value changes, so if RadioButton1 were already
        ' checked in the designer, no amounts would be loaded here.
        RadioButton1.Checked = True

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim strFilename As String
        ' Cleared first so a repeated click starts from an empty document instead of drawing over
        ' the previous overlay.
        C1PdfDocument1.Clear()

        ' Print_Overlay_W3c catches its own errors, so a failure part-way through still lets the
        ' partly drawn document be saved below.
        Print_Overlay_W3c()

        ' Only the backslash before W3c_ is added, so g_strDatabasePath must end with a separator;
        ' the name has no per-run part, so every print writes and then removes the same file.
        strFilename = g_strDatabasePath & g_strMyCompanyID & "\W3c_" & ".pdf"
        Try
            C1PdfDocument1.Save(strFilename)
            ' The file is deleted in Finally as soon as this call returns, so whatever opens it
            ' must be finished with it by then.
            StartAndWaitProcess(strFilename)
        Catch ex As Exception
            MsgBox("Print Wage BY Key: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs after success or failure, removing any file Save left behind;
            ' DisposePrintResources then releases the fonts and format the overlay registered.
            If File.Exists(strFilename) Then
                My.Computer.FileSystem.DeleteFile(strFilename)
            End If
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts and format the overlay draws with. The document reads them until it is saved, so
    ' ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)


    ''' <summary>
    ''' Draws each form value as text into C1PdfDocument1 at X = Horz + Location.X * 0.725 and Y =
    ''' Vert + Location.Y * 0.71, so a box at (200, 100) with zero offsets lands at (145, 71). Horz
    ''' and Vert start at 0 and are passed with this form's name to GetAdjustFormInformation, which
    ''' supplies any adjustment to the whole overlay.
    ''' </summary>
    Private Sub Print_Overlay_W3c()
        Dim f14N As New Font("Times New Roman", 11)

        Dim fBold8 As New Font("Courier New", 8)
        Dim Horz As Integer = 0
        Dim Vert As Integer = 0

        Dim r As RectangleF
        r = C1PdfDocument1.PageRectangle
        Dim sf1 As New StringFormat
        Dim oneTwips As Decimal = 725 / 1000
        Dim onelight As Decimal = 71 / 100
        GetAdjustFormInformation("PR_W3c_23", Horz, Vert)

        Try
            Dim symbo As Rectangle
            symbo = C1PictureBox1.Bounds

            ' Child locations in an auto-scrolling panel shift with its scroll position, so the
            ' panel is returned to the origin before any Location is read; a negative picture box
            ' Y indicates vertical scrolling.
            If symbo.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Upper fields are left-aligned and vertically centred in a 1000 by 25 box that starts
            ' at the computed point.
            sf1.LineAlignment = StringAlignment.Center
            sf1.Alignment = StringAlignment.Near

            r = New RectangleF(Horz, Vert, 1000, 25)
            'header 1
            r.Y = Vert + TextBox9.Location.Y * onelight
            r.X = Horz + TextBox9.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox9.Text, f14N, Brushes.Black, r, sf1)
            ' TextBox26 shares TextBox9's row, so it keeps the Y just set and only moves X; later
            ' rows follow the same pattern.
            r.X = Horz + TextBox26.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox26.Text, f14N, Brushes.Black, r, sf1)

            r.Y = Vert + TextBox10.Location.Y * onelight
            r.X = Horz + TextBox10.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox10.Text, f14N, Brushes.Black, r, sf1)

            r.Y = Vert + TextBox11.Location.Y * onelight
            ' TextBox11, TextBox12 and TextBox13 change only Y, so they are drawn at TextBox10's X
            ' rather than their own.
            C1PdfDocument1.DrawString(TextBox11.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox12.Location.Y * onelight
            C1PdfDocument1.DrawString(TextBox12.Text, f14N, Brushes.Black, r, sf1)

            r.Y = Vert + TextBox13.Location.Y * onelight
            C1PdfDocument1.DrawString(TextBox13.Text, f14N, Brushes.Black, r, sf1)
            ' Only one mark is drawn for the radio group; if none of the first three is checked,
            ' the Else branch marks RadioButton4.
            If RadioButton1.Checked = True Then
                ' Marks use the 8-point font and sit 5 units above the scaled control Y, e.g. a
                ' button at Y = 100 gives 71 - 5 = 66.
                r.Y = Vert + RadioButton1.Location.Y * onelight - 5
                r.X = Horz + RadioButton1.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            ElseIf RadioButton2.Checked = True Then
                r.Y = Vert + RadioButton2.Location.Y * onelight - 5
                r.X = Horz + RadioButton2.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            ElseIf RadioButton3.Checked = True Then
                r.Y = Vert + RadioButton3.Location.Y * onelight - 5
                r.X = Horz + RadioButton3.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            Else
                r.Y = Vert + RadioButton4.Location.Y * onelight - 5
                r.X = Horz + RadioButton4.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            ''c 
            If CheckBox8.Checked = True Then
                ' CheckBox8 to CheckBox13 are each tested on their own, so any number of them can
                ' be marked.
                r.Y = Vert + CheckBox8.Location.Y * onelight - 5
                r.X = Horz + CheckBox8.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            If CheckBox9.Checked = True Then
                r.Y = Vert + CheckBox9.Location.Y * onelight - 5
                r.X = Horz + CheckBox9.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            If CheckBox10.Checked = True Then
                r.Y = Vert + CheckBox10.Location.Y * onelight - 5
                r.X = Horz + CheckBox10.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            If CheckBox11.Checked = True Then
                r.Y = Vert + CheckBox11.Location.Y * onelight - 5
                r.X = Horz + CheckBox11.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            If CheckBox12.Checked = True Then
                r.Y = Vert + CheckBox12.Location.Y * onelight - 5
                r.X = Horz + CheckBox12.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            If CheckBox13.Checked = True Then
                r.Y = Vert + CheckBox13.Location.Y * onelight - 5
                r.X = Horz + CheckBox13.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If

            'f
            r.Y = Vert + TextBox2.Location.Y * onelight
            ' TextBox34, TextBox35 and TextBox36 are drawn on TextBox2's row at their own X
            ' positions.
            r.X = Horz + TextBox2.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox2.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox34.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox34.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox35.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox35.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox36.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox36.Text, f14N, Brushes.Black, r, sf1)
            'g h
            r.Y = Vert + TextBox1.Location.Y * onelight
            r.X = Horz + TextBox1.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox1.Text, f14N, Brushes.Black, r, sf1)
            ' TextBox3 and TextBox27 take TextBox1's Y, and TextBox25 below takes TextBox4's; all
            ' three are left-aligned here even though TextBox25 and TextBox27 belong to
            ' myTextBoxArray.
            r.X = Horz + TextBox3.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox3.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox27.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox27.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox4.Location.Y * onelight
            r.X = Horz + TextBox4.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox4.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox25.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox25.Text, f14N, Brushes.Black, r, sf1)

            'household employer's filing Form 941
            If CheckBox1.Checked = True Then
                r.Y = Vert + CheckBox1.Location.Y * onelight - 5
                r.X = Horz + CheckBox1.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If
            'statutory nonemployee
            If CheckBox3.Checked = True Then
                r.Y = Vert + CheckBox3.Location.Y * onelight - 5
                r.X = Horz + CheckBox3.Location.X * oneTwips
                C1PdfDocument1.DrawString("X", fBold8, Brushes.Black, r, sf1)
            End If

            'date
            r.Y = Vert + C1DateEdit2.Location.Y * onelight
            r.X = Horz + C1DateEdit2.Location.X * oneTwips
            C1PdfDocument1.DrawString(C1DateEdit2.Text.ToString + "", f14N, Brushes.Black, r, sf1)

            '1
            r.Y = Vert + TextBox33.Location.Y * onelight
            r.X = Horz + TextBox33.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox33.Text, f14N, Brushes.Black, r, sf1)

            'Responsible
            r.X = Horz + c1DateEdit1.Location.X * oneTwips
            ' c1DateEdit1 is drawn at TextBox33's Y, since only X is changed for it.
            C1PdfDocument1.DrawString(c1DateEdit1.Text.ToString + "", f14N, Brushes.Black, r, sf1)

            'signature
            r.Y = Vert + TextBox5.Location.Y * onelight
            r.X = Horz + TextBox5.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox5.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox7.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox7.Text, f14N, Brushes.Black, r, sf1)
            'employer address
            r.Y = Vert + TextBox6.Location.Y * onelight
            r.X = Horz + TextBox6.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox6.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox8.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox8.Text, f14N, Brushes.Black, r, sf1)

            ''Bottom
            r = New RectangleF(Horz, Vert, 85, 25)
            ' Bottom amounts use an 85 by 25 box aligned Far, so text ends at the box's right
            ' edge: a box at X = 400 spans 290 to 375 on the page, and its value is right-aligned
            ' against 375.
            sf1.Alignment = StringAlignment.Far

            'line 1
            r.Y = Vert + TextBox37.Location.Y * onelight
            ' Each row pairs boxes from TextBox37 to TextBox52 with array boxes filled by
            ' RetrieveInformationFrom_W2, and every box in a row uses the Y of the row's first
            ' box.
            r.X = Horz + TextBox37.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox37.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox14.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox14.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox38.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox38.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox15.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox15.Text, f14N, Brushes.Black, r, sf1)

            r.Y = Vert + TextBox39.Location.Y * onelight
            r.X = Horz + TextBox39.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox39.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox16.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox16.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox40.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox40.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox17.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox17.Text, f14N, Brushes.Black, r, sf1)

            r.Y = Vert + TextBox41.Location.Y * onelight
            r.X = Horz + TextBox41.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox41.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox18.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox18.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox42.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox42.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox19.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox19.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox43.Location.Y * onelight
            r.X = Horz + TextBox43.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox43.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox20.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox20.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox44.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox44.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox21.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox21.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox45.Location.Y * onelight
            r.X = Horz + TextBox45.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox45.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox22.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox22.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox46.Location.Y * onelight
            r.X = Horz + TextBox46.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox46.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox23.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox23.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox47.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox47.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox24.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox24.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox48.Location.Y * onelight
            r.X = Horz + TextBox48.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox48.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox28.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox28.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox49.Location.Y * onelight
            r.X = Horz + TextBox49.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox49.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox29.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox29.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox50.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox50.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox30.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox30.Text, f14N, Brushes.Black, r, sf1)
            r.Y = Vert + TextBox51.Location.Y * onelight
            r.X = Horz + TextBox51.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox51.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox31.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox31.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox52.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox52.Text, f14N, Brushes.Black, r, sf1)
            r.X = Horz + TextBox32.Location.X * oneTwips
            C1PdfDocument1.DrawString(TextBox32.Text, f14N, Brushes.Black, r, sf1)
        Catch ex As Exception
            MsgBox("Print Form: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Registered even when drawing fails, so ActPrint_Click disposes them after saving;
            ' each call adds a new pair of fonts and a new format.
            m_PrintResources.AddRange(New IDisposable() {f14N, fBold8, sf1})
        End Try
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so focus moves to the next control, leaving other keys
    ''' alone. It has no Handles clause, so it runs only if attached to a KeyDown event with
    ''' AddHandler.
    ''' </summary>
    Private Sub PR_W3c_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Reloads the amount boxes for PR_EmployeeType._941 when this button becomes checked; TextBox2
    ''' is set on both checking and unchecking, so it shows the count from the most recent load.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked Then
            ' W2
            RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same as RadioButton1's handler but loads PR_EmployeeType._942.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            ' W2
            RetrieveInformationFrom_W2(PR_EmployeeType._942, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Same pattern, loading PR_EmployeeType._943.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            ' W2
            RetrieveInformationFrom_W2(PR_EmployeeType._943, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub

    ''' <summary>
    ''' Loads with PR_EmployeeType._941, the same type RadioButton1 passes, and copies the count
    ''' into TextBox2.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            ' W2
            RetrieveInformationFrom_W2(PR_EmployeeType._941, myTextBoxArray, m_strEmployeeCount)
        End If
        TextBox2.Text = m_strEmployeeCount
    End Sub
End Class
