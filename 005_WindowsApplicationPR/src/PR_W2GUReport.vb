' Lists the W2 records of the current payroll year in a grid, lets the user tick employees and
' open one record for editing, and prints the ticked employees onto each copy checked in
' CheckedListBox1 as one PDF. Load fills the copy list, binds the grid through
' RetrieveEmployeesInformation and fills ht_company. The edit dialogs trigger a reload of the grid
' when they return OK. ActPrint_Click walks the checked copies and calls, for each one, either a
' text-only overlay routine or a routine that first draws a form image. Both routines read the
' hidden Id column and the tick column of the grid, place two employees per page, and hand their
' fonts and images to m_PrintResources. The shared fields x and y carry the page offset into those
' routines, so ActPrint_Click resets them before each copy.
Imports System.IO
Imports WELSANOR
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Drawing2D
Imports System.Drawing

Friend Class PR_W2GUReport
    Private m_Box_10_AmountOver As Single = 5000
    ''' <summary>
    ''' Company values keyed by the integers 0 to 7, filled once by RetrieveCompanyInfomation on
    ''' load. Both print routines draw entries 0 to 4 on their own lines, then join 5 and 6 with a
    ''' space and put 7 on the line after.
    ''' </summary>
    Private ht_company As New Hashtable
    ''' <summary>
    ''' Right-click menu for the grid, built lazily in C1FlexGrid_MouseDown; it stays Nothing until
    ''' the first right-click on a data row.
    ''' </summary>
    Private m_EditMenu As ContextMenuStrip = Nothing
    ' The fonts, formats and form images the print routines draw with. The document reads them
    ' until it is saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
    ''' <summary>
    ''' Horizontal page offset added to every drawn X. ActPrint_Click zeroes it for each copy, the
    ''' overlay routine passes it with y to GetAdjustFormInformation, and the form-image routine
    ''' sets it back to 0.
    ''' </summary>
    Private x As Integer = 0
    ''' <summary>
    ''' Vertical page offset, handled like x. The overlay routine also lowers it by 15 after the
    ''' adjustment call, and every field's Y is y plus a fixed offset plus the slot spacing.
    ''' </summary>
    Private y As Integer = 0

    Private Sub PR_W2GUReport_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        Label1.Text = g_Year.ToString()

        C1FlexGrid1.ShowCursor = True

        'Initialize the checkboxes
        CheckedListBox1.Items.Clear()
        ' BeginUpdate and EndUpdate suspend repainting while each entry of listCopy_W2GU is added.
        ' ActPrint_Click later reads characters 6 and 7 of each checked item's text to choose the
        ' print routine.
        CheckedListBox1.BeginUpdate()
        For Each Item In listCopy_W2GU
            CheckedListBox1.Items.Add(Item)
        Next
        CheckedListBox1.EndUpdate()

        ' Grid rows and company values are both loaded here. The grid is reloaded after each
        ' successful edit, but ht_company is filled only at this point.
        RetrieveEmployeesInformation()
        RetrieveCompanyInfomation(ht_company) 'Prepare for company infomation on the W2 Form

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the W2 records of g_Year sorted by employee last name and updates the
    ''' count label. It runs on load and whenever an edit dialog returns OK. The grid is cleared
    ''' first, so a failed query leaves it empty, shows a message box and sets the count to 0.
    ''' </summary>
    Private Sub RetrieveEmployeesInformation()
        Dim ch As String
        Cursor.Current = Cursors.WaitCursor

        ch = g_Year
        Dim nItem As Long = 0
        C1FlexGrid1.Clear()
        ' Clearing UserData as well as the contents drops anything attached to rows from the
        ' previous binding.
        C1FlexGrid1.Clear(ClearFlags.UserData)
        Try
            Dim conn As New MyDatabaseContext(g_strConnectionString)
            ' The rows are only displayed, so change tracking is switched off for this context.
            conn.ObjectTrackingEnabled = False
            ' The property order of the anonymous type fixes the grid columns after the fixed
            ' column: 1 Id, 2 Selected, 3 EmpID, 4 EmployeeType, 5 W2AUX, 6 EmployeeName. The
            ' edit, print and select-all code address these columns by number, so reordering the
            ' Select shifts them. Every row starts ticked. EmpType 1 shows Active, 2 shows
            ' InACtive, and any other value shows blank.
            Dim dListData = From c In conn.PR_W2Information
                                Where c.Year = ch
                                Order By c.PR_EmployeeInfo.LName
                                Select New With {c.Id, _
                                                 .Selected = True, _
                                                 c.PR_EmployeeInfo.EmpID, _
                                                 .EmployeeType = IIf(c.PR_EmployeeInfo.EmpType.Equals(1), "Active", IIf(c.PR_EmployeeInfo.EmpType.Equals(2), "InACtive", "")), _
                                                 .W2AUX = If(c.AUXW2, "Yes", ""), _
                                                 .EmployeeName = c.PR_EmployeeInfo.LName + "," + c.PR_EmployeeInfo.FName}

            ' Exit Try skips the column setup, but the Finally block still restores the cursor and
            ' writes the count.
            If dListData Is Nothing Then Exit Try
            ' The query runs when the grid binds to it, so database errors surface here and reach
            ' the Catch below.
            C1FlexGrid1.DataSource = dListData

            ' Column 1 holds the W2 record Id. It stays hidden but is read by the edit and print
            ' code.
            C1FlexGrid1.Cols(1).Visible = False
            ' Column 2 is the tick box, and BeforeEdit allows edits only in this column.
            C1FlexGrid1.Cols(2).Caption = ""
            C1FlexGrid1.Cols(3).Caption = "EE ID"
            C1FlexGrid1.Cols(4).Caption = "Type"
            C1FlexGrid1.Cols(4).Width = 60
            C1FlexGrid1.Cols(5).Caption = "Aux W2"
            C1FlexGrid1.Cols(5).Width = 60
            C1FlexGrid1.Cols(6).Caption = "Employee Name"

            ' Rows.Count includes the fixed header row, which the label subtracts below.
            nItem = C1FlexGrid1.Rows.Count

        Catch ex As Exception
            MsgBox("Form Load error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            Me.Cursor = Cursors.Default
            ' With one header row, 12 records give Rows.Count 13 and the label "Employees: 12".
            ' Math.Max keeps the label at 0 when the load failed before nItem was set.
            Label2.Text = "Employees: " + CStr(Math.Max(nItem - 1, 0))
        End Try

    End Sub

    ''' <summary>
    ''' Writes a running number into the last fixed column of each data row: the row index minus the
    ''' fixed-row count plus one. With one fixed row, grid row 1 shows 1 and row 5 shows 5.
    ''' </summary>
    Private Sub C1FlexGrid1_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs)
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then
            Dim vSeq As Integer
            vSeq = e.Row - C1FlexGrid1.Rows.Fixed + 1

            e.Text = vSeq.ToString
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking opens the editor for the grid's current row, the same action as
    ''' ActUpdate_Click.
    ''' </summary>
    Private Sub C1FlexGrid_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDoubleClick
        UpdateW2Form()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the current row's W2 record, passing it the Id text from hidden
    ''' column 1, and reloads the grid only if the dialog returns OK. Any error raised while reading
    ''' the Id or showing the dialog is shown in a message box.
    ''' </summary>
    Private Sub UpdateW2Form()
        Try
            ' g_Year 2026 or later opens PR_W2View_26; 2025 or earlier opens PR_W2View.
            If g_Year > 2025 Then
                ' Using disposes the dialog once ShowDialog returns, whatever the result.
                Using objForm As New PR_W2View_26
                'Pass W2form ID
                objForm.Text = "Update W2 Employee Information"
                objForm.m_W2FormID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString

                ' Reloading rebinds the whole grid, so any ticks the user had cleared come back
                ' ticked.
                If objForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RetrieveEmployeesInformation()
                End If
                End Using
            Else
                Using objForm As New PR_W2View
                'Pass W2form ID
                objForm.Text = "Update W2 Employee Information"
                objForm.m_W2FormID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString

                If objForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    RetrieveEmployeesInformation()
                End If
                End Using
            End If
        Catch ex As Exception
            MsgBox("Edit W2 form error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' A right-click on a data row makes it the current row and shows the edit menu. MouseRow is -1
    ''' outside the rows and 0 on the header row, and the &gt; 0 test excludes both.
    ''' </summary>
    Private Sub C1FlexGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDown
        If C1FlexGrid1.MouseRow > 0 And e.Button = MouseButtons.Right Then
            ' The menu and its handler are created on the first right-click and reused afterwards.
            If m_EditMenu Is Nothing Then
                m_EditMenu = New ContextMenuStrip()
                m_EditMenu.Items.Add("Edit W2 Form")
                AddHandler m_EditMenu.Items(0).Click, AddressOf Call_EditW2
            End If
            ' Setting Row first makes Call_EditW2 read the clicked record rather than the
            ' previously selected one.
            C1FlexGrid1.Row = C1FlexGrid1.MouseRow
            ' The point is relative to the grid, matching the coordinates of the mouse event.
            m_EditMenu.Show(C1FlexGrid1, New Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Menu handler with the same year-based dialog choice and reload as UpdateW2Form. It opens
    ''' nothing when the Id text is empty, and it leaves the dialog title as the dialog sets it.
    ''' </summary>
    Private Sub Call_EditW2(sender As Object, e As System.EventArgs)
        Dim strResult As String = String.Empty

        Try
            strResult = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            If strResult.Length > 0 Then
                If g_Year > 2025 Then
                    Using obj26 As New PR_W2View_26
                    obj26.m_W2FormID = strResult

                    If obj26.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        RetrieveEmployeesInformation()
                    End If
                    End Using
                Else
                    Using obj As New PR_W2View
                    obj.m_W2FormID = strResult

                    If obj.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        RetrieveEmployeesInformation()
                    End If
                    End Using
                End If
            End If

        Catch ex As Exception
            MsgBox("Edit W2 form error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same action as a double-click on the grid.
    ''' </summary>
    Private Sub ActUpdate_Click(sender As System.Object, e As System.EventArgs)
        UpdateW2Form()
    End Sub

    ''' <summary>
    ''' Builds one PDF from every copy checked in CheckedListBox1, saves it in the company's Reports
    ''' folder, opens it through StartAndWaitProcess, and then deletes it. Each copy prints every
    ''' ticked, visible grid row at two employees per page. For example, three ticked employees and
    ''' two checked copies give four pages.
    ''' </summary>
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        Dim blFirstPage As Boolean = True
        ' Clear drops the pages of any earlier print, so each run starts an empty document.
        C1PdfDocument1.Clear()

        For i = 0 To CheckedListBox1.CheckedItems.Count() - 1
            ' Every copy after the first starts on a new page, so two copies never share a page.
            If Not blFirstPage Then
                C1PdfDocument1.NewPage()
            End If

            ' The shared offsets are reset so that one copy's adjustment does not carry into the
            ' next.
            x = 0
            y = 0

            ' Mid is 1-based: characters 6 and 7 of the item text, trimmed, become the form code,
            ' so "12345GU" gives "GU". The code is kept in g_SelectedForm, which both print
            ' routines read.
            g_SelectedForm = Trim(Mid(CheckedListBox1.CheckedItems(i).ToString(), 6, 2))
            ' "GU" prints text only at adjusted positions; any other code prints a form image with
            ' the text drawn over it.
            Select Case g_SelectedForm
                Case "GU"
                    Print_Overlay_W2GU()
                Case Else
                    Print_Form_W2GU()
            End Select

            blFirstPage = False
        Next

        ' The saved path is asFileName with ".PDF" appended, so the file is named
        ' "PayrollReport.pdf.PDF" inside the Reports folder under the database path and company
        ' ID.
        Dim asFileName = g_strDatabasePath & g_strMyCompanyID & "\Reports\PayrollReport.pdf"
        ' The Reports folder is created when missing so that Save can write into it.
        If Not IO.Directory.Exists(g_strDatabasePath & g_strMyCompanyID & "\Reports") Then IO.Directory.CreateDirectory(g_strDatabasePath & g_strMyCompanyID & "\Reports")
        Dim filename As String = asFileName & ".PDF"

        Try
            ' A failure in Save or in opening the file is reported by the message below, and the
            ' Finally block runs either way.
            C1PdfDocument1.Save(filename)
            StartAndWaitProcess(filename)

        Catch ex As Exception
            MsgBox("Error open PDF file: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' The PDF is deleted as soon as StartAndWaitProcess returns or throws, so this print
            ' leaves no file behind.
            If File.Exists(filename) Then
                My.Computer.FileSystem.DeleteFile(filename)
            End If
            DisposePrintResources(m_PrintResources)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the W2 values of each ticked, visible employee as text only, two forms per page 415
    ''' units apart. Positions are moved by GetAdjustFormInformation for the selected form code and
    ''' then shifted 15 units up. Each record is read by the Id in hidden column 1, and the SSN is
    ''' decrypted through MainSecurityManager before it is drawn.
    ''' </summary>
    Private Sub Print_Overlay_W2GU()
        Dim strData As String = ""
        Dim fontData As New Font("Arial", 11)
        Dim fontData8 As New Font("Arial", 8)
        Dim rP As Integer = 0
        ' yP is the number of forms per page, and rP is the slot being filled, 0 or 1.
        Dim yP As Integer = 2
        ' Distance between the tops of the two forms on a page; slot rP is drawn ySpacing * rP
        ' lower.
        Dim ySpacing As Integer = 415
        Dim nExcess As Integer = -15

        ' The adjustment for g_SelectedForm is applied before the fixed shift of -15. If both
        ' offsets stay 0, y becomes -15 and the SSN in the second slot lands at -15 + 37 + 415 =
        ' 437.
        GetAdjustFormInformation(g_SelectedForm, x, y)
        y = y + nExcess

        Dim rF As RectangleF = C1PdfDocument1.PageRectangle
        Dim oFormat As New StringFormat()

        Dim oSecurityManage = New MainSecurityManager()
        Try
            Dim orc As New MyDatabaseContext(g_strConnectionString)
            Dim oW2GU As PR_W2Information
            Dim oEmp As PR_EmployeeInfo

            oFormat.LineAlignment = StringAlignment.Center
            oFormat.Alignment = StringAlignment.Near

            ' A 1000 by 25 box whose X and Y are moved for each field. With LineAlignment set to
            ' Center, each string is centred vertically in the 25-unit height.
            rF = New RectangleF(x, y, 1000, 25)

            Dim nW2ID As Long = 0
            ' Rows are visited in grid order, which is the last-name order of the query unless the
            ' grid has been re-sorted.
            For i = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If CType(C1FlexGrid1.Rows(i).Visible, Boolean) AndAlso CType(C1FlexGrid1(i, 2), Boolean) Then
                    nW2ID = CType(C1FlexGrid1(i, 1), Long)

                    ' First throws when no record has this Id. The Catch then reports it, and the
                    ' remaining employees of this copy are not drawn.
                    oW2GU = (From cn In orc.PR_W2Information Where cn.Id = nW2ID).First
                    If oW2GU IsNot Nothing Then
                        strData = oW2GU.Id.ToString
                        ' The employee is looked up again, in the same context, by the Id of the
                        ' W2 record's related employee.
                        oEmp = (From cn In orc.PR_EmployeeInfo Where cn.Id = oW2GU.PR_EmployeeInfo.Id).First
                        If oEmp IsNot Nothing Then
                            ' When both slots are used, the next employee starts a new page in
                            ' slot 0. For example, the fifth ticked employee opens the third page
                            ' of the copy.
                            If rP = yP Then
                                rP = 0
                                C1PdfDocument1.NewPage()
                                rF = New RectangleF(x, y, 1000, 25)
                            End If

                            rF.Y = y + 31 + ySpacing * rP
                            rF.X = x + 132
                            ' IIf converts the Id to Boolean, so any non-zero Id prints "1" and 0
                            ' prints nothing.
                            strData = IIf(oW2GU.Id, "1", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)

                            rF.Y = y + 37 + ySpacing * rP
                            rF.X = x + 165
                            ' The SSN is decrypted again for each form drawn, and only the
                            ' decrypted text reaches the page.
                            C1PdfDocument1.DrawString(oSecurityManage.StringDecrypt(oEmp.SSN, g_MSGText), fontData, Brushes.Black, rF, oFormat)

                            '1
                            rF.Y = y + 36 + ySpacing * rP + 27
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(0), fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 345
                            ' An amount is drawn only when it is non-null and Val gives more than
                            ' 0, so zero, negative or non-numeric values leave the box blank. The
                            ' 12 amounts use "###,##0.00" and the 2 and 14 amounts use
                            ' "#,###,###.00". With these, 0.5 prints as "0.50" and ".50"
                            ' respectively, while 1234.5 prints as "1,234.50" with both.
                            If Not IsNothing(oW2GU.goz_12a_Amount) AndAlso Val(oW2GU.goz_12a_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12a_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 470
                            If Not IsNothing(oW2GU.goz_2a_Amount) AndAlso Val(oW2GU.goz_2a_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2a_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '2
                            rF.Y = y + 85 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(1), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 88 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12b_Amount) AndAlso Val(oW2GU.goz_12b_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12b_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 470
                            If Not IsNothing(oW2GU.goz_2b_Amount) AndAlso Val(oW2GU.goz_2b_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2b_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If


                            '3
                            rF.Y = y + 95 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(2), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 105 + ySpacing * rP
                            C1PdfDocument1.DrawString(ht_company.Item(3), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 112 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12c_Amount) AndAlso Val(oW2GU.goz_12c_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12c_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 470
                            If Not IsNothing(oW2GU.goz_2c_Amount) AndAlso Val(oW2GU.goz_2c_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2c_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '4
                            rF.Y = y + 115 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(4), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 125 + ySpacing * rP
                            ' Entries 5 and 6 share one line, and vbCrLf puts entry 7 on the next
                            ' line inside the same 25-unit box.
                            C1PdfDocument1.DrawString(ht_company.Item(5) + " " + ht_company.Item(6) + vbCrLf + ht_company.Item(7), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 135 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12d_Amount) AndAlso Val(oW2GU.goz_12d_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12d_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '5
                            rF.Y = y + 160 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.EmpID, fontData, Brushes.Black, rF, oFormat)

                            '6
                            rF.Y = y + 185 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.FName + " " + oEmp.MInitial, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 180
                            C1PdfDocument1.DrawString(oEmp.LName, fontData, Brushes.Black, rF, oFormat)

                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_1_Amount) AndAlso Val(oW2GU.goz_1_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_1_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '6a
                            rF.Y = y + 203 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.Address1, fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 192 + ySpacing * rP
                            rF.X = x + 350
                            ' Each plan flag prints its label in its own column, and an empty
                            ' string when the flag is false.
                            strData = IIf(oW2GU.goz_205, "205", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 386
                            strData = IIf(oW2GU.goz_401k, "401k", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 422
                            strData = IIf(oW2GU.goz_457, "457", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)

                            '6b
                            rF.Y = y + 213 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.Address2, fontData, Brushes.Black, rF, oFormat)

                            '6c
                            rF.Y = y + 223 + ySpacing * rP
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.City + "," + oEmp.Main_AddressInfo.State + " " + oEmp.Main_AddressInfo.Zip, fontData, Brushes.Black, rF, oFormat)

                            rF.Y = y + 235 + ySpacing * rP
                            rF.X = x + 345
                            ' Codes use the 8-point font and are drawn as stored, even when empty,
                            ' while the amount beside them keeps the > 0 rule.
                            C1PdfDocument1.DrawString(oW2GU.goz_12f_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12f_Amount) AndAlso Val(oW2GU.goz_12f_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12f_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 245 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12g_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12g_Amount) AndAlso Val(oW2GU.goz_12g_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12g_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 255 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12h_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12h_Amount) AndAlso Val(oW2GU.goz_12h_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12h_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 265 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12j_Code, fontData8, Brushes.Black, rF, oFormat)
                            ' Here X moves to the amount column only when the amount is drawn; the
                            ' next field sets X again either way.
                            If Not IsNothing(oW2GU.goz_12j_Amount) AndAlso Val(oW2GU.goz_12j_Amount) > 0 Then
                                rF.X = x + 400
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12j_Amount), "###,##0.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 184 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13s_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 505
                            If Not IsNothing(oW2GU.goz_14_Amount1) AndAlso Val(oW2GU.goz_14_Amount1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount1), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 209 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13r_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 505
                            If Not IsNothing(oW2GU.goz_14_Amount2) AndAlso Val(oW2GU.goz_14_Amount2) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount2), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 233 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13t_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 505
                            If Not IsNothing(oW2GU.goz_14_Amount3) AndAlso Val(oW2GU.goz_14_Amount3) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount3), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 258 + ySpacing * rP
                            rF.X = x + 345
                            ' goz_12K_Amount is drawn as stored in the 8-point font at both the
                            ' code column and the amount column, with no Val test and no
                            ' formatting.
                            If Not IsNothing(oW2GU.goz_12K_Amount) Then
                                C1PdfDocument1.DrawString(oW2GU.goz_12K_Amount, fontData8, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12K_Amount) Then
                                C1PdfDocument1.DrawString(oW2GU.goz_12K_Amount, fontData8, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13p_ST_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 505
                            If Not IsNothing(oW2GU.goz_14_Amount4) AndAlso Val(oW2GU.goz_14_Amount4) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount4), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                        End If

                        ' rP advances for every W2 record found, including one whose employee
                        ' lookup gave Nothing.
                        rP = rP + 1
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox("Printing W2 overlay form error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Added in Finally, so fonts created before a failure are still released by
            ' ActPrint_Click.
            m_PrintResources.AddRange(New IDisposable() {fontData, fontData8, oFormat})
        End Try

    End Sub

    ''' <summary>
    ''' Draws each ticked, visible employee over a full form image chosen by g_SelectedForm, two
    ''' forms per page 396 units apart, and adds the tax year in large type on each form. Unlike the
    ''' overlay routine, it uses no position adjustment: x and y are set to 0, and the image is
    ''' drawn again on every new page.
    ''' </summary>
    Private Sub Print_Form_W2GU()
        Dim strData As String = ""
        Dim fontData As New Font("Arial", 11)
        Dim fontData8 As New Font("Arial", 8)
        Dim fontData12 As New Font("Arial", 12)
        Dim fontHead As New Font("Arial", 20, FontStyle.Bold)
        Dim fontBottom As New Font("Arial", 24)
        Dim rF As RectangleF = C1PdfDocument1.PageRectangle

        Dim rP As Integer = 0
        Dim yP As Integer = 2
        Dim ySpacing As Integer = 396
        Dim IsSSN As Boolean = False
        Dim oImage As Image = Nothing

        ' The image file is chosen by form code from g_strPayrollImagePath; a code outside these
        ' three leaves oImage as Nothing.
        Select Case g_SelectedForm
            Case "GU"
                oImage = System.Drawing.Bitmap.FromFile(g_strPayrollImagePath & "W2GU.Optimized.jpg")
            Case "WV"
                oImage = System.Drawing.Bitmap.FromFile(g_strPayrollImagePath & "W2WV.Optimized.jpg")
            Case "CA"
                oImage = System.Drawing.Bitmap.FromFile(g_strPayrollImagePath & "W2CA.Optimized.jpg")
        End Select

        x = 0
        y = 0
        ' The image fills the whole page rectangle and is drawn before any text, so the values
        ' appear on top of it.
        C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)

        rF = C1PdfDocument1.PageRectangle
        Dim oFormat As New StringFormat()

        Dim oSecurityManage = New MainSecurityManager()
        Try
            Dim orc As New MyDatabaseContext(g_strConnectionString)
            Dim oW2GU As PR_W2Information
            Dim oEmp As PR_EmployeeInfo

            oFormat.LineAlignment = StringAlignment.Center
            oFormat.Alignment = StringAlignment.Near

            rF = New RectangleF(x, y, 1000, 25)

            Dim nW2ID As Long = 0
            For i = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If CType(C1FlexGrid1.Rows(i).Visible, Boolean) AndAlso CType(C1FlexGrid1(i, 2), Boolean) Then
                    nW2ID = CType(C1FlexGrid1(i, 1), Long)

                    oW2GU = (From cn In orc.PR_W2Information Where cn.Id = nW2ID).First
                    If oW2GU IsNot Nothing Then
                        strData = oW2GU.Id.ToString
                        oEmp = (From cn In orc.PR_EmployeeInfo Where cn.Id = oW2GU.PR_EmployeeInfo.Id).First
                        If oEmp IsNot Nothing Then
                            If rP = yP Then
                                rP = 0
                                ' A new page starts blank, so the image is drawn again before the
                                ' next two forms.
                                C1PdfDocument1.NewPage()
                                rF = New RectangleF(x, y, 1000, 25)
                                x = 0
                                y = 0
                                C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)
                            End If

                            rF.Y = y + 35 + ySpacing * rP
                            rF.X = x + 50
                            rF.X = x + 132
                            strData = IIf(oW2GU.Id, "1", "")
                            ' IsSSN is False, so this Id marker is not drawn on the image form;
                            ' the SSN below is drawn either way.
                            If IsSSN Then C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)

                            rF.Y = y + 40 + ySpacing * rP
                            rF.X = x + 165
                            C1PdfDocument1.DrawString(oSecurityManage.StringDecrypt(oEmp.SSN, g_MSGText), fontData, Brushes.Black, rF, oFormat)

                            '1
                            rF.Y = y + 36 + ySpacing * rP + 27
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(0), fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12a_Amount) AndAlso Val(oW2GU.goz_12a_Amount) > 0 Then
                                ' All amounts here use "#,###,###.00", so values under 1 print
                                ' without a leading zero, for example 0.75 as ".75". The > 0 rule
                                ' is the same as in the overlay.
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12a_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            ' The right-hand amount columns sit at x + 465 and x + 500 here,
                            ' compared with x + 470 and x + 505 in the overlay.
                            rF.X = x + 465
                            If Not IsNothing(oW2GU.goz_2a_Amount) AndAlso Val(oW2GU.goz_2a_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2a_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '2
                            rF.Y = y + 85 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(1), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 88 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12b_Amount) AndAlso Val(oW2GU.goz_12b_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12b_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 465
                            If Not IsNothing(oW2GU.goz_2b_Amount) AndAlso Val(oW2GU.goz_2b_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2b_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If


                            '3
                            rF.Y = y + 95 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(2), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 105 + ySpacing * rP
                            C1PdfDocument1.DrawString(ht_company.Item(3), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 112 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12c_Amount) AndAlso Val(oW2GU.goz_12c_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12c_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 465
                            If Not IsNothing(oW2GU.goz_2c_Amount) AndAlso Val(oW2GU.goz_2c_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_2c_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '4
                            rF.Y = y + 115 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(ht_company.Item(4), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 125 + ySpacing * rP
                            C1PdfDocument1.DrawString(ht_company.Item(5) + " " + ht_company.Item(6) + vbCrLf + ht_company.Item(7), fontData, Brushes.Black, rF, oFormat)
                            rF.Y = y + 135 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12d_Amount) AndAlso Val(oW2GU.goz_12d_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12d_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '5
                            rF.Y = y + 160 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.EmpID, fontData, Brushes.Black, rF, oFormat)

                            '6
                            rF.Y = y + 183 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.FName + " " + oEmp.MInitial, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 180
                            C1PdfDocument1.DrawString(oEmp.LName, fontData, Brushes.Black, rF, oFormat)

                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_1_Amount) AndAlso Val(oW2GU.goz_1_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_1_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            '6a
                            rF.Y = y + 203 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.Address1, fontData, Brushes.Black, rF, oFormat)
                            ' The plan flags sit at y + 197 here, compared with y + 192 in the
                            ' overlay.
                            rF.Y = y + 197 + ySpacing * rP
                            rF.X = x + 349
                            strData = IIf(oW2GU.goz_205, "205", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 385
                            strData = IIf(oW2GU.goz_401k, "401k", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 421
                            strData = IIf(oW2GU.goz_457, "457", "")
                            C1PdfDocument1.DrawString(strData, fontData, Brushes.Black, rF, oFormat)

                            '6b
                            rF.Y = y + 213 + ySpacing * rP
                            rF.X = x + 45
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.Address2, fontData, Brushes.Black, rF, oFormat)

                            '6c
                            rF.Y = y + 223 + ySpacing * rP
                            C1PdfDocument1.DrawString(oEmp.Main_AddressInfo.City + "," + oEmp.Main_AddressInfo.State + " " + oEmp.Main_AddressInfo.Zip, fontData, Brushes.Black, rF, oFormat)

                            rF.Y = y + 235 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12f_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12f_Amount) AndAlso Val(oW2GU.goz_12f_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12f_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 245 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12g_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12g_Amount) AndAlso Val(oW2GU.goz_12g_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12g_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 255 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12h_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12h_Amount) AndAlso Val(oW2GU.goz_12h_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12h_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 265 + ySpacing * rP
                            rF.X = x + 345
                            C1PdfDocument1.DrawString(oW2GU.goz_12j_Code, fontData8, Brushes.Black, rF, oFormat)
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12j_Amount) AndAlso Val(oW2GU.goz_12j_Amount) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_12j_Amount), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 184 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13s_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 500
                            If Not IsNothing(oW2GU.goz_14_Amount1) AndAlso Val(oW2GU.goz_14_Amount1) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount1), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 209 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13r_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 500
                            If Not IsNothing(oW2GU.goz_14_Amount2) AndAlso Val(oW2GU.goz_14_Amount2) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount2), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 233 + ySpacing * rP
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13t_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 500
                            If Not IsNothing(oW2GU.goz_14_Amount3) AndAlso Val(oW2GU.goz_14_Amount3) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount3), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 258 + ySpacing * rP
                            rF.X = x + 345
                            If Not IsNothing(oW2GU.goz_12K_Amount) Then
                                C1PdfDocument1.DrawString(oW2GU.goz_12K_Amount, fontData8, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 400
                            If Not IsNothing(oW2GU.goz_12K_Amount) Then
                                C1PdfDocument1.DrawString(oW2GU.goz_12K_Amount, fontData8, Brushes.Black, rF, oFormat)
                            End If
                            rF.X = x + 470
                            C1PdfDocument1.DrawString(oW2GU.goz_13p_ST_3b, fontData, Brushes.Black, rF, oFormat)
                            rF.X = x + 500
                            If Not IsNothing(oW2GU.goz_14_Amount4) AndAlso Val(oW2GU.goz_14_Amount4) > 0 Then
                                C1PdfDocument1.DrawString(Format(Val(oW2GU.goz_14_Amount4), "#,###,###.00"), fontData, Brushes.Black, rF, oFormat)
                            End If

                            rF.Y = y + 334 + ySpacing * rP
                            rF.X = x + 295
                            ' The year is drawn on each form at y + 334 in the 24-point font. With
                            ' y at 0, the second slot puts it 334 + 396 = 730 below the page top.
                            C1PdfDocument1.DrawString(g_Year, fontBottom, Brushes.Black, rF, oFormat)
                        End If

                        rP = rP + 1
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox("Printing W2 form error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Added in Finally, like the overlay's fonts, so a failed loop still leaves every item
            ' for ActPrint_Click to release.
            m_PrintResources.AddRange(New IDisposable() {fontData, fontData8, fontData12, fontHead, fontBottom, oFormat, oImage})
        End Try

    End Sub

    ''' <summary>
    ''' Cancels editing in every column except 2, so the tick box is the only cell the user can
    ''' change.
    ''' </summary>
    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Dim col As Integer = e.Col

        Select Case col
            Case 2 'Check box selected
            Case Else
                e.Cancel = True
        End Select

    End Sub

    ''' <summary>
    ''' Click fires after the box has toggled, so the new state is applied. CBool maps Unchecked to
    ''' False, and Checked or Indeterminate to True.
    ''' </summary>
    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        Kb(CBool(CheckBox2.CheckState))
    End Sub
    ''' <summary>
    ''' Sets the tick in column 2 of every data row to Key, hidden rows included. The print routines
    ''' still skip hidden rows because they also test Visible.
    ''' </summary>
    Private Sub Kb(Key As Boolean)
        For row = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
            C1FlexGrid1(row, 2) = Key
        Next
    End Sub

End Class
