' Lists the W-2 records for the current year in a grid, opens one for editing and regenerates the
' whole set. On load it fills the checked list from one of two module lists, chosen by whether
' g_Year is 2026, then fills the grid and reads company information. Double-click, the context
' menu and the update action each read the Id from column 1 of the current row. They open the 2026
' view or the older view, and reload the grid only when that dialog returns OK. Processing calls
' Module_W2.Process_W2_New and then reloads the grid.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Data.Linq
Imports System.Windows.Forms.SystemInformation

Partial Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Stays Nothing until the first right click on a grid row, then holds the one menu and its
    ''' handler for the rest of the form's life.
    ''' </summary>
    Private m_EditMenu As ContextMenuStrip = Nothing

    Private Sub PR_W2Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Me.Label1.Text = g_Year.ToString

        Me.C1FlexGrid1.ShowCursor = True

        ' populate employee names
        Me.CheckedListBox1.Items.Clear()
        Me.CheckedListBox1.BeginUpdate()
        ' Only 2026 uses the new copy list; every other year falls back to the old one.
        If g_Year = 2026 Then
            For Each col As Object In Module_Main.listCopy_W2_New
                Me.CheckedListBox1.Items.Add(col)
            Next
        Else
            For Each col As Object In Module_Main.listCopy_W2_Old
                Me.CheckedListBox1.Items.Add(col)
            Next
        End If

        Me.CheckedListBox1.EndUpdate()

        RetrieveEmployeesInformation()

        ' retrieve company information
        RetrieveCompanyInfomation(ht_company)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears the cells and user data, queries this year's W-2
    ''' rows ordered by employee last name, binds them, then sets captions and widths. It is called
    ''' again after any edit or process that returns success.
    ''' </summary>
    Private Sub RetrieveEmployeesInformation()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The year goes through a string and back to Double so it can be compared with the Year
        ' column in the query.
        Dim str_ As String = CStr(g_Year)

        Dim m_count As Long = 0

        Me.C1FlexGrid1.Clear()
        Me.C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because the rows are only displayed, never saved through this
            ' context.
            db.ObjectTrackingEnabled = False

            Dim w2s As IQueryable(Of PR_W2Information)
            ' The query is deferred, so database errors appear when the grid binds it, which is
            ' still inside the Try.
            w2s = db.PR_W2Information.Where(Function(t) t.Year = CDbl(str_))


            ' Id must be the first field, because column 1 is hidden and the edit paths read the
            ' form id from it.
            Dim W2_Builder = From w2 In w2s
                             Order By w2.PR_EmployeeInfo.LName
                             Select New _
                             With {
                                       .Id = w2.Id,
                                       .Selected = True,
                                       .EmpID = w2.PR_EmployeeInfo.EmpID,
                                       .EmployeeType = IIf(w2.PR_EmployeeInfo.EmpType.Equals(1), "", IIf(w2.PR_EmployeeInfo.EmpType.Equals(2), "", "")),
                                       .W2AUX = If(If(w2.AUXW2, False), "", ""),
                                       .EmployeeName = w2.PR_EmployeeInfo.LName + ", " + w2.PR_EmployeeInfo.FName
                            }
            If W2_Builder IsNot Nothing Then
                Me.C1FlexGrid1.DataSource = W2_Builder

                ' Hides the record Id; it stays readable through GetDataDisplay.
                C1FlexGrid1.Cols(1).Visible = False
                C1FlexGrid1.Cols(2).Caption = "Emp. ID"
                C1FlexGrid1.Cols(3).Caption = "Emp. Type"
                C1FlexGrid1.Cols(4).Caption = "SM"
                C1FlexGrid1.Cols(4).Width = 60
                C1FlexGrid1.Cols(5).Caption = "AUX"
                C1FlexGrid1.Cols(5).Width = 60
                C1FlexGrid1.Cols(6).Caption = "Employee Name"


                ' Rows.Count includes the fixed header row, so a grid with 3 rows holds 2 records.
                m_count = Me.C1FlexGrid1.Rows.Count


            End If

        Catch ex As Exception
            MsgBox("Selecting PR_W2Information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            Me.Cursor = Cursors.Default
            ' This runs in Finally, so the label is set even after an error; Max keeps it at 0
            ' when no count was taken.
            Me.Label2.Text = "Total Record(s): " + Math.Max(m_count - 1, 0).ToString
        End Try
    End Sub

    ''' <summary>
    ''' Writes a 1-based row number into the last fixed column; with one fixed row, grid row 1 shows
    ''' "1" and row 5 shows "5".
    ''' </summary>
    Private Sub C1FlexGrid1_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs)

        ' please enter your code for OwnerDrawCell event here
        If (e.Row >= Me.C1FlexGrid1.Rows.Fixed And (e.Col = Me.C1FlexGrid1.Cols.Fixed - 1)) Then
            Dim iAux As Integer = e.Row - Me.C1FlexGrid1.Rows.Fixed + 1
            e.Text = iAux.ToString()
        End If
    End Sub

    Private Sub C1FlexGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDoubleClick
        UpdateW2Form()
    End Sub

    Private Sub UpdateW2Form()
        ' A header row or no selection leaves nothing to open.
        If Me.C1FlexGrid1.Row < Me.C1FlexGrid1.Rows.Fixed Then Exit Sub
        Dim str_W2FormID As String = Me.C1FlexGrid1.GetDataDisplay(Me.C1FlexGrid1.Row, 1).ToString
        str_W2FormID = Me.C1FlexGrid1.GetDataDisplay(Me.C1FlexGrid1.Row, 1).ToString

        ' An empty Id cell opens no dialog.
        If str_W2FormID.Length > 0 Then
            If g_Year = 2026 Then
                Retrieve_W_2_26(str_W2FormID)
            Else
                Retrieve_W_2(str_W2FormID)
            End If
        End If


    End Sub

    Private Sub C1FlexGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown

        ' MouseRow above 0 skips the header row and clicks outside any row.
        If Me.C1FlexGrid1.MouseRow > 0 And e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The menu and its handler are built on the first right click and reused afterwards.
            ' The row under the mouse becomes the current row, so the item edits that row.
            If m_EditMenu Is Nothing Then
                m_EditMenu = New ContextMenuStrip()
                m_EditMenu.Items.Add(msg_employee_w2_edit)
                AddHandler m_EditMenu.Items(0).Click, AddressOf Call_EditW2
            End If
            Me.C1FlexGrid1.Row = Me.C1FlexGrid1.MouseRow
            m_EditMenu.Show(C1FlexGrid1, New Point(e.X, e.Y))
        End If

    End Sub

    Private Sub Call_EditW2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim str_W2FormID As String = String.Empty

        str_W2FormID = Me.C1FlexGrid1.GetDataDisplay(Me.C1FlexGrid1.Row, 1).ToString
        If str_W2FormID.Length > 0 Then
            If g_Year = 2026 Then
                Retrieve_W_2_26(str_W2FormID)
            Else
                Retrieve_W_2(str_W2FormID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the older view modally for the given Id and reloads only on OK, so a cancelled edit
    ''' leaves the grid as it was; Using disposes the dialog either way.
    ''' </summary>
    Private Sub Retrieve_W_2(ByVal id As String)
        Using frmW2 As New PR_W2View()
        frmW2.m_W2FormID = id
        If frmW2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RetrieveEmployeesInformation()
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as Retrieve_W_2, but it opens the 2026 view.
    ''' </summary>
    Private Sub Retrieve_W_2_26(ByVal id As String)
        Using frmW2 As New PR_W2View_26()
        frmW2.m_W2FormID = id
        If frmW2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RetrieveEmployeesInformation()
        End If
        End Using
    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()


    End Sub

    ''' <summary>
    ''' With at least one data row, the user must answer Yes to two prompts, the second warning of
    ''' an overwrite, before records are regenerated. With an empty grid, processing runs at once.
    ''' </summary>
    Private Sub ActProcess_Click(sender As Object, e As EventArgs) Handles ActProcess.Click
        ' confirmation before deleting everything
        If Me.C1FlexGrid1.Rows.Count > 1 Then
            Using dlgConfirm As New ErrorForm()
            With dlgConfirm
                .g_blnFlagYes = True
                .g_strTextMSG = msg_generate_new_w2
                If .ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                    Using dlgOverwrite As New ErrorForm()
                    With dlgOverwrite
                        .g_strTextMSG = "This action will overwrite previous entry." & vbCrLf & msg_processed_prompt
                        .g_blnFlagYes = True
                        If .ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                            Module_W2.Process_W2_New()
                            Me.Cursor = Cursors.Default
                            RetrieveEmployeesInformation()
                        End If


                    End With
                    End Using
                End If


            End With
            End Using
        Else
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Module_W2.Process_W2_New()
            Me.Cursor = Cursors.Default
            RetrieveEmployeesInformation()
        End If


    End Sub

    ''' <summary>
    ''' Follows the same path as a double-click on the grid.
    ''' </summary>
    Private Sub ActUpdate_Click(sender As Object, e As EventArgs)
        UpdateW2Form()
    End Sub

End Class
