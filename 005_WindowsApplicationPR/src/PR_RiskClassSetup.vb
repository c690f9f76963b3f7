' Loads the current year's risk class rows into C1FlexGrid4 and saves the user's edits back
' through a LINQ to SQL context. Column 1 of each grid row holds the database Id, and 0 marks a
' row not yet saved. Columns 2 to 7 hold the risk class name and its five rate values. On load, if
' the current year has no rows and the read did not fail, the user may copy the previous year's
' rows in as new rows. OK then updates each row with an Id and inserts each new row that has a
' name.
Imports System.Data.Linq

Friend Class PR_RiskClassSetup
    ''' <summary>
    ''' Set to the selected grid row whenever the right-click menu opens.
    ''' </summary>
    Dim m_intLine As Integer = 0
    ''' <summary>
    ''' Set only when RetrieveRiskClassInfomation throws, so that a failed read does not lead to an
    ''' offer to copy the previous year's data.
    ''' </summary>
    Dim m_blnRetrieveFailed As Boolean = False
#Region "Prepare form data"
    ''' <summary>
    ''' Setting the count to 1 keeps only the header row and clears every data row before a reload.
    ''' </summary>
    Private Sub PrepareTable()
        C1FlexGrid4.Rows.Count = 1

    End Sub

#End Region

    Private Sub PR_RiskClassSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveRiskClassInfomation()
        ' A count of 1 means only the header row exists, so the current year has no saved risk
        ' classes.
        If m_blnRetrieveFailed = False AndAlso C1FlexGrid4.Rows.Count = 1 Then
            GetPreviousRiskClassInfomation()
        End If

    End Sub
    ''' <summary>
    ''' Fills the grid from the previous year (g_Year - 1), but only after the user confirms in the
    ''' dialog.
    ''' </summary>
    Private Sub GetPreviousRiskClassInfomation()
        Try

            PrepareTable()
            Dim intRow As Integer = 1
            Dim previousYear = g_Year - 1
            Dim myDatabase As New MyDatabaseContext(g_strConnectionString)
            myDatabase.ObjectTrackingEnabled = False
            Dim PR_RiskClass = myDatabase.PR_RiskClass
            Dim query = From a In PR_RiskClass _
                        Where (CInt(a.Year) = previousYear) _
                        Select New With {.Id = a.Id, .RiskClass = a.RiskClass, .AFRate = a.AFRate, .MAFRate = a.MAFRate, .SPFRate = a.SPFRate, .CompanyRate = a.CompanyRate, .PayrollDeduct = a.PayrollDeduct}
            If query IsNot Nothing Then
                If query.Count > 0 Then
                    Dim dlgResult As New ErrorForm
                    dlgResult.g_blnFlagYes = True
                    dlgResult.g_strTextMSG = "Copy all data from previous year Setup.  Continue?"
                    If dlgResult.ShowDialog() = DialogResult.Yes Then
                        For Each item In query
                            C1FlexGrid4.Rows().Add()
                            ' Id 0 marks each copied row as new, so OK inserts it under the
                            ' current year instead of overwriting last year's record.
                            C1FlexGrid4(intRow, 1) = 0
                            C1FlexGrid4(intRow, 2) = item.RiskClass
                            C1FlexGrid4(intRow, 3) = item.AFRate
                            C1FlexGrid4(intRow, 4) = item.MAFRate
                            C1FlexGrid4(intRow, 5) = item.SPFRate
                            C1FlexGrid4(intRow, 6) = item.CompanyRate
                            C1FlexGrid4(intRow, 7) = item.PayrollDeduct
                            intRow = intRow + 1
                        Next
                    End If
                End If


            End If

        Catch ex As Exception
            MsgBox("Copy Previous Risk Class Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with every risk class whose Year equals g_Year, starting at row 1 below the
    ''' header.
    ''' </summary>
    Private Sub RetrieveRiskClassInfomation()

        Try

            PrepareTable()
            Dim intRow As Integer = 1
            Dim myDatabase As New MyDatabaseContext(g_strConnectionString)
            myDatabase.ObjectTrackingEnabled = False
            Dim PR_RiskClass = myDatabase.PR_RiskClass
            Dim query = From a In PR_RiskClass _
                        Where (CInt(a.Year) = g_Year) _
                        Select New With {.Id = a.Id, .RiskClass = a.RiskClass, .AFRate = a.AFRate, .MAFRate = a.MAFRate, .SPFRate = a.SPFRate, .CompanyRate = a.CompanyRate, .PayrollDeduct = a.PayrollDeduct}
            If query IsNot Nothing Then
                If query.Count > 0 Then
                    For Each item In query
                        C1FlexGrid4.Rows().Add()
                        ' The real Id lets OK send this row to UpdateRiskClass and makes
                        ' BeforeEdit lock its name column.
                        C1FlexGrid4(intRow, 1) = item.Id
                        C1FlexGrid4(intRow, 2) = item.RiskClass
                        C1FlexGrid4(intRow, 3) = item.AFRate
                        C1FlexGrid4(intRow, 4) = item.MAFRate
                        C1FlexGrid4(intRow, 5) = item.SPFRate
                        C1FlexGrid4(intRow, 6) = item.CompanyRate
                        C1FlexGrid4(intRow, 7) = item.PayrollDeduct
                        intRow = intRow + 1
                    Next
                End If

            End If

        Catch ex As Exception
            m_blnRetrieveFailed = True
            MsgBox("Retrieve Risk Class Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows are handled one at a time, and each save opens its own context and submits on its own.
    ''' A failing row shows a message and the loop moves on, and the form closes either way.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim intRow As Integer = 1
        For intRow = 1 To C1FlexGrid4.Rows.Count - 1
            If C1FlexGrid4(intRow, 1) > 0 Then
                UpdateRiskClass(intRow)
            Else
                ' A new row with an empty name is skipped, so a blank line added from the menu is
                ' not saved.
                If C1FlexGrid4(intRow, 2) IsNot Nothing AndAlso C1FlexGrid4(intRow, 2).ToString.Length > 0 Then
                    AddNewRiskClass(intRow)
                    ' The locality call happens after the insert, and only when the check reports
                    ' that this class name is not already present.
                    If CheckLocalTableForExistRiskClass(CStr(C1FlexGrid4(intRow, 2))) = False Then
                        AddNewLocalityRiskClass(CStr(C1FlexGrid4(intRow, 2)))
                    End If

                End If
            End If
        Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Val turns the Id cell into a number. The lookup matches both that Id and the current year.
    ''' </summary>
    Private Sub UpdateRiskClass(ByVal index As Integer)
        Dim riskClassId = Val(C1FlexGrid4(index, 1))
        Try
            Dim myDatabase As New MyDatabaseContext(g_strConnectionString)
            Dim PR_RiskClass = myDatabase.PR_RiskClass
            Dim query = (From a In PR_RiskClass _
                        Where (a.Id = riskClassId) And (CInt(a.Year) = g_Year)).First
            If query IsNot Nothing Then
                ' Appending "" turns an empty cell into an empty string. The name is stored as
                ' typed here, while new rows are upper-cased.
                query.RiskClass = C1FlexGrid4(index, 2) & ""
                ' Empty rate cells leave the stored value unchanged instead of writing Nothing
                ' over it.
                If IsNothing(C1FlexGrid4(index, 3)) = False Then
                    query.AFRate = C1FlexGrid4(index, 3)
                End If
                If IsNothing(C1FlexGrid4(index, 4)) = False Then
                    query.MAFRate = C1FlexGrid4(index, 4)
                End If
                If IsNothing(C1FlexGrid4(index, 5)) = False Then
                    query.SPFRate = C1FlexGrid4(index, 5)
                End If
                If IsNothing(C1FlexGrid4(index, 6)) = False Then
                    query.CompanyRate = C1FlexGrid4(index, 6)
                End If
                If IsNothing(C1FlexGrid4(index, 7)) = False Then
                    query.PayrollDeduct = C1FlexGrid4(index, 7)
                End If
                ' Each update stamps ChangedDate, while inserts stamp CreateDate.
                query.ChangedDate = Now
                myDatabase.SubmitChanges()
            End If
        Catch ex As Exception
            MsgBox("Update Risk Class Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try

    End Sub

    ''' <summary>
    ''' Inserts the row under g_Year with its name trimmed and upper-cased, so " ab " is stored as
    ''' "AB". Rates whose cells are empty are left unassigned.
    ''' </summary>
    Private Sub AddNewRiskClass(ByVal index As Integer)
        Try

            Dim myDatabase As New MyDatabaseContext(g_strConnectionString)

            Dim PR_RiskClass As New PR_RiskClass()
            With PR_RiskClass
                .CreateDate = Now
                .Year = g_Year
                .RiskClass = UCase(C1FlexGrid4(index, 2).ToString().Trim()) & ""
                If IsNothing(C1FlexGrid4(index, 3)) = False Then
                    .AFRate = C1FlexGrid4(index, 3)
                End If
                If IsNothing(C1FlexGrid4(index, 4)) = False Then
                    .MAFRate = C1FlexGrid4(index, 4)
                End If
                If IsNothing(C1FlexGrid4(index, 5)) = False Then
                    .SPFRate = C1FlexGrid4(index, 5)
                End If
                If IsNothing(C1FlexGrid4(index, 6)) = False Then
                    .CompanyRate = C1FlexGrid4(index, 6)
                End If
                If IsNothing(C1FlexGrid4(index, 7)) = False Then
                    .PayrollDeduct = C1FlexGrid4(index, 7)
                End If
            End With
            myDatabase.PR_RiskClass.InsertOnSubmit(PR_RiskClass)
            myDatabase.SubmitChanges()

        Catch ex As Exception
            MsgBox("Add New Risk Class Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        End Try
    End Sub

    ''' <summary>
    ''' Once a row has an Id, its risk class name cannot be edited. Only its rates can change, which
    ''' matches UpdateRiskClass keying on the Id.
    ''' </summary>
    Private Sub C1FlexGrid4_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid4.BeforeEdit
        Dim intCol As Integer = e.Col
        Select Case intCol
            Case 2
                If C1FlexGrid4(e.Row, 1) <> 0 Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub C1FlexGrid4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid4.MouseDown
        ' Only right-clicks on a grid row open the Add/Delete menu.
        If C1FlexGrid4.MouseRow >= 0 And e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Sub_Menu As New ContextMenuStrip
            m_intLine = C1FlexGrid4.RowSel
            Sub_Menu.Items.Add("Add a line")
            Sub_Menu.Items.Add("Del a line")
            Sub_Menu.Show(C1FlexGrid4, New Point(e.X, e.Y))
            AddHandler Sub_Menu.Items(0).Click, AddressOf AddItem_Click
            AddHandler Sub_Menu.Items(1).Click, AddressOf DelLine_Click
            ' BeginInvoke queues the Dispose call, so the menu is not disposed from inside its own
            ' Closed event.
            AddHandler Sub_Menu.Closed, Sub(s, a) Me.BeginInvoke(New MethodInvoker(AddressOf Sub_Menu.Dispose))
        End If
    End Sub


    ''' <summary>
    ''' The new row goes at the end of the grid, whatever row was clicked, and it gets Id 0 so OK
    ''' will insert it.
    ''' </summary>
    Private Sub AddItem_Click()
        C1FlexGrid4.Rows().Add()
        Dim intRow As Integer = C1FlexGrid4.Rows.Count - 1
        C1FlexGrid4(intRow, 1) = 0
    End Sub

    ''' <summary>
    ''' Acts on the grid's current row. An unsaved row (Id 0) is simply removed, while a saved row
    ''' needs two confirmations before database deletion.
    ''' </summary>
    Private Sub DelLine_Click()
        Dim RiskClassId As Int64

        If C1FlexGrid4.Rows.Count > 1 Then
            ' GetDataDisplay gives the shown text, and Val of an empty cell yields 0, so such a
            ' row counts as unsaved.
            RiskClassId = CLng(Val(C1FlexGrid4.GetDataDisplay(C1FlexGrid4.Row, 1).ToString))
            If RiskClassId = 0 Then
                C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
            Else
                Dim dlgResult As New ErrorForm
                dlgResult.g_blnFlagYes = True
                dlgResult.g_strTextMSG = "Are you sure you want to delete this Risk Class?"
                If dlgResult.ShowDialog() = DialogResult.Yes Then
                    Dim dlgResult1 As New ErrorForm
                    dlgResult1.g_strTextMSG = "ALL Attendance and Earning data based on old Risk Class definition will be lost. Do you want to Continue?"
                    dlgResult1.g_blnFlagYes = True
                    If dlgResult1.ShowDialog() = DialogResult.Yes Then
                        DeleteRiskClass(RiskClassId)
                        ' The name is read from the row before it is removed, and the locality
                        ' delete runs only when the check reports that no risk class with this
                        ' name remains.
                        If CheckRiskClassTableForExistRiskClass(CStr(C1FlexGrid4(C1FlexGrid4.Row, 2))) = False Then
                            DeleteLocalityRiskClass(CStr(C1FlexGrid4(C1FlexGrid4.Row, 2)))
                        End If

                        C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
                        ' Reloading replaces the whole grid from the database, so any unsaved
                        ' edits in other rows are discarded.
                        RetrieveRiskClassInfomation()
                    End If
                End If
            End If
        End If

    End Sub

End Class
