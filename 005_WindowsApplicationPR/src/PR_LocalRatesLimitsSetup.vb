' Shows the local tax codes and rates of the current state (g_strState) for the year g_Year in
' C1FlexGrid4 and writes edits back through a data context. Loading reads the current year; if
' that year is empty it offers to copy last year's rows, and for Massachusetts with no data in
' either year it adds starter rows. On OK each grid row goes to one of three saves: an update, a
' new rate for an existing code, or a new code plus its rate. The choice depends on the row's
' column 1 id and on two flags set while loading. A right-click menu adds rows or deletes them,
' and a database delete checks the year's wage deductions first and then reloads the grid. Columns
' 1 to 7 hold id, locality name, tax code, tax type, W-2 name, percent and rate.
Imports C1.Win.C1Input
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms
Imports C1.Win.C1Report
Imports System.Runtime.InteropServices
Partial Friend Class PR_LocalRatesLimitsSetup
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Grid row that was selected when the context menu was last opened.
    ''' </summary>
    Dim m_intLine As Integer = 0
    ''' <summary>
    ''' Set together with blnPrevInfoCopy when previous-year rows are copied in; it makes
    ''' UpdateStateLocalityRate insert a new g_Year rate instead of editing an existing one.
    ''' </summary>
    Dim m_blnNewYearLocal As Boolean = False

    ''' <summary>
    ''' Keeps only row 0, the header, so each loader writes its data from row 1 into an empty grid.
    ''' </summary>
    Private Sub PrepareTableForState()
        C1FlexGrid4.Rows.Count = 1
    End Sub
    ''' <summary>
    ''' True while the grid holds rows copied from the previous year; column 1 then holds locality
    ''' code ids, not rate ids, and ActOk_Click inserts new rates for them. It is reset to False at
    ''' the start of each previous-year retrieval.
    ''' </summary>
    Dim blnPrevInfoCopy As Boolean = False
    ''' <summary>
    ''' Called only when g_Year has no rates. It offers last year's rows as a starting point, and
    ''' the grid stays empty if the user declines or no such rows exist.
    ''' </summary>
    Private Sub RetrievePreviousLocalityInfomationOnly()

        PrepareTableForState()

        Try
            Dim prevYear As Integer
            ' The dialog is prepared here but shown only when previous-year rows exist, and only a
            ' Yes answer copies them.
            Dim ef1 As ErrorForm = New ErrorForm
            prevYear = g_Year - 1
            blnPrevInfoCopy = False
            With ef1
                .g_blnFlagYes = True
                .g_strTextMSG = " No tiene Información del Año " + prevYear.ToString() + ". Desea improtarla?"
            End With
            Dim rw As Integer = 1
            Dim dbcon As New MyDatabaseContext(g_strConnectionString)
            dbcon.ObjectTrackingEnabled = False
            ' Selects IdLocalCode instead of the rate Id, because the copied rows are saved as new
            ' rates under the same locality codes.
            Dim q = From Summ In dbcon.PR_LocalityRateInfo Where Summ.PR_LocalityCode.State = g_strState And (Summ.Year = prevYear)
                    Select New With {.id = Summ.Id, .idLocalCode = Summ.IdLocalCode, .LocalName = Summ.PR_LocalityCode.LocalityName,
                    .LocalCode = Summ.PR_LocalityCode.TaxCode, .LocalType = Summ.PR_LocalityCode.TaxType, .W2Code = Summ.PR_LocalityCode.W2Name,
                    .LocalPercent = Summ.Percent, .LocalRate = Summ.Rate}


            If Not q Is Nothing Then
                ' Count and the For Each each send the query to the database.
                If q.Count > 0 Then
                    If ef1.ShowDialog = Windows.Forms.DialogResult.Yes Then
                        blnPrevInfoCopy = True
                        For Each row In q
                            C1FlexGrid4.Rows.Add()
                            ' Column 1 gets the locality code id here, while the current-year
                            ' loader stores the rate record Id.
                            C1FlexGrid4(rw, 1) = row.idLocalCode
                            C1FlexGrid4(rw, 2) = row.LocalName
                            C1FlexGrid4(rw, 3) = row.LocalCode
                            C1FlexGrid4(rw, 4) = row.LocalType
                            C1FlexGrid4(rw, 5) = row.W2Code
                            C1FlexGrid4(rw, 6) = row.LocalPercent
                            C1FlexGrid4(rw, 7) = row.LocalRate
                            rw += 1
                        Next
                        m_blnNewYearLocal = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Main loader, run on Load, after every delete attempt and after a repair; it also sets the
    ''' state note in TextBox1. Any exception ends loading silently and leaves the rows added so
    ''' far.
    ''' </summary>
    Private Sub RetrieveLocalityInfomationWithRates()
        PrepareTableForState()
        Try
            Dim rw As Integer = 1
            Dim dbcon As New MyDatabaseContext(g_strConnectionString)
            dbcon.ObjectTrackingEnabled = False
            ' Column 1 is filled with the rate record Id, which UpdateStateLocalityRate and
            ' DeleteLocality look up together with g_Year.
            Dim q = From Summ In dbcon.PR_LocalityRateInfo Where Summ.PR_LocalityCode.State = g_strState And (Summ.Year = g_Year)
                    Select New With {.id = Summ.Id, .LocalName = Summ.PR_LocalityCode.LocalityName, .LocalCode = Summ.PR_LocalityCode.TaxCode,
                    .LocalType = Summ.PR_LocalityCode.TaxType, .W2Code = Summ.PR_LocalityCode.W2Name,
                    .LocalPercent = Summ.Percent, .LocalRate = Summ.Rate}


            ' For example, Ohio with no g_Year rows passes because the state is not Massachusetts,
            ' and it goes to the previous-year offer. Massachusetts with rows only for g_Year - 1
            ' passes through the Any test and also gets the offer. Massachusetts with neither
            ' falls to the starter rows.
            If Not q Is Nothing AndAlso (q.Count > 0 OrElse g_strState <> "Massachusetts" OrElse (From p In dbcon.PR_LocalityRateInfo Where p.PR_LocalityCode.State = g_strState And p.Year = g_Year - 1).Any) Then
                If q.Count > 0 Then
                    For Each row In q
                        C1FlexGrid4.Rows.Add()
                        C1FlexGrid4(rw, 1) = row.id
                        C1FlexGrid4(rw, 2) = row.LocalName
                        C1FlexGrid4(rw, 3) = row.LocalCode
                        C1FlexGrid4(rw, 4) = row.LocalType
                        C1FlexGrid4(rw, 5) = row.W2Code
                        C1FlexGrid4(rw, 6) = row.LocalPercent
                        C1FlexGrid4(rw, 7) = row.LocalRate
                        rw += 1
                    Next
                Else
                    RetrievePreviousLocalityInfomationOnly()
                End If
            Else
                ' Only Massachusetts with no rates in g_Year or g_Year - 1 reaches here.
                Select Case g_strState
                    Case "Massachusetts"
                        ' Five rows are added, but only four cases set a name; the fifth keeps
                        ' empty name and code, so ActOk_Click saves it only if the user types a
                        ' name.
                        For x As Integer = 1 To 5
                            C1FlexGrid4.Rows.Add()
                            ' Id 0 marks the row as unsaved, so ActOk_Click sends it to
                            ' AddNewStateLocalityRate.
                            C1FlexGrid4(rw, 1) = 0
                            Select Case x
                                Case 1
                                    C1FlexGrid4(rw, 2) = "Main"
                                    C1FlexGrid4(rw, 3) = "Main"
                                Case 2
                                    C1FlexGrid4(rw, 2) = "Medical"
                                    C1FlexGrid4(rw, 3) = "Medical"
                                Case 3
                                    C1FlexGrid4(rw, 2) = "Family"
                                    C1FlexGrid4(rw, 3) = "Family"
                                Case 4
                                    C1FlexGrid4(rw, 2) = "Paid Family"
                                    C1FlexGrid4(rw, 3) = "PFML"
                            End Select
                            C1FlexGrid4(rw, 4) = True
                            C1FlexGrid4(rw, 6) = True
                            C1FlexGrid4(rw, 7) = "0.000"
                            rw += 1
                        Next
                    Case Else


                End Select

            End If


            ' Only these four states get a note; for every other state the grid fills the form
            ' instead.
            Select Case g_strState
                Case "New York"
                    TextBox1.Text = "* Uncheck yes (Check YES only If you're reporting this category quarterly on combined state filing)"
                    TextBox1.Visible = True
                Case "Virginia"
                    TextBox1.Text = "* Local Tax is paid at 'General Fund' Setup."
                    TextBox1.Visible = True
                Case "Ohio"
                    TextBox1.Text = "* Follow the next list to know which locality have to Check YES if the Cities have not been exempt."
                    TextBox1.Visible = True
                Case "Pennsylvania"
                    TextBox1.Text = "* Eligible in self-setup for qualifying reciprocity states."
                    TextBox1.Visible = True
                Case Else
                    C1FlexGrid4.Dock = DockStyle.Fill
            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub PR_LocalRatesLimitsSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        RetrieveLocalityInfomationWithRates()
        If g_strState = "Massachusetts" Then
            ActRepair.Visible = True
        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows with neither a positive id nor a name are skipped. Each save uses its own context and
    ''' catches its own errors, so one failed row shows a message and the loop goes on to the next.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click
        For i As Integer = 1 To C1FlexGrid4.Rows.Count - 1
            ' An empty id cell compares as 0 here, so such a row can only be saved as a new
            ' locality.
            If blnPrevInfoCopy AndAlso C1FlexGrid4(i, 1) > 0 Then
                AddPrevInfoStateLocalityRate(i)
            ElseIf C1FlexGrid4(i, 1) > 0 Then
                UpdateStateLocalityRate(i)
            ElseIf C1FlexGrid4(i, 2) IsNot Nothing AndAlso C1FlexGrid4(i, 2).ToString.Length > 0 Then
                AddNewStateLocalityRate(i)
            End If
        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves one loaded row. With m_blnNewYearLocal set, column 1 is used as a locality code id and
    ''' a new g_Year rate is inserted. Otherwise the g_Year rate with that Id is loaded, and its
    ''' code fields, percent and rate are overwritten.
    ''' </summary>
    Private Sub UpdateStateLocalityRate(index As Integer)
        Try
            Dim rateId As Long


            rateId = Val(C1FlexGrid4(index, 1))
            Dim dbcon As New MyDatabaseContext(g_strConnectionString)
            If m_blnNewYearLocal Then
                Dim saveLocalRate As New PR_LocalityRateInfo() With {.IdLocalCode = rateId}
                saveLocalRate.Year = g_Year
                saveLocalRate.Percent = C1FlexGrid4(index, 6)
                If C1FlexGrid4(index, 7) IsNot Nothing Then
                    ' Val reads the leading number of the text, so "0.000" gives 0, "1.5%" gives
                    ' 1.5 and text with no number gives 0.
                    saveLocalRate.Rate = Val(C1FlexGrid4(index, 7).ToString)
                Else
                    saveLocalRate.Rate = 0.0
                End If

                saveLocalRate.CreateDate = Now()

                dbcon.PR_LocalityRateInfo.InsertOnSubmit(saveLocalRate)

                dbcon.SubmitChanges()

            Else

                ' First throws when no g_Year rate has this Id, so that case ends in the Catch
                ' message and the Nothing check below never sees it.
                Dim edPR_LoCode = (From f In dbcon.PR_LocalityRateInfo Where f.Id = rateId And f.Year = g_Year).First
                If Not edPR_LoCode Is Nothing Then
                    ' These fields belong to the locality code row, which rates of other years
                    ' also point to through IdLocalCode, so the change shows in every year.
                    edPR_LoCode.PR_LocalityCode.LocalityName = C1FlexGrid4(index, 2)
                    edPR_LoCode.PR_LocalityCode.TaxCode = C1FlexGrid4(index, 3)
                    edPR_LoCode.PR_LocalityCode.TaxType = C1FlexGrid4(index, 4)
                    edPR_LoCode.PR_LocalityCode.W2Name = C1FlexGrid4(index, 5)
                    edPR_LoCode.PR_LocalityCode.ChangedDate = Now()

                    edPR_LoCode.Percent = C1FlexGrid4(index, 6)
                    If Not C1FlexGrid4(index, 7) Is Nothing Then
                        edPR_LoCode.Rate = Val(C1FlexGrid4(index, 7).ToString)
                    Else
                        edPR_LoCode.Rate = 0.0
                    End If
                    edPR_LoCode.ChangedDate = Now()
                    dbcon.SubmitChanges()
                End If
            End If


        Catch ex As Exception
            MsgBox("Error Updating Locality" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a locality code for g_strState and then its g_Year rate from one grid row.
    ''' </summary>
    Private Sub AddNewStateLocalityRate(index As Integer)
        Try
            Dim dbcon As New MyDatabaseContext(g_strConnectionString)

            Dim saveLocalCode As New PR_LocalityCode

            saveLocalCode.LocalityName = C1FlexGrid4(index, 2)
            saveLocalCode.TaxCode = C1FlexGrid4(index, 3)
            saveLocalCode.TaxType = C1FlexGrid4(index, 4)
            saveLocalCode.W2Name = C1FlexGrid4(index, 5)
            With saveLocalCode
                .State = g_strState
                .CreateDate = Now()
            End With
            dbcon.PR_LocalityCode.InsertOnSubmit(saveLocalCode)
            ' The code row is submitted first so that its generated Id can go into the rate row.
            ' The two submits are separate, so if the second fails the code stays stored without a
            ' rate.
            dbcon.SubmitChanges()
            Dim saveLocalRate As New PR_LocalityRateInfo() With {.IdLocalCode = saveLocalCode.Id}
            saveLocalRate.Year = g_Year
            saveLocalRate.Percent = C1FlexGrid4(index, 6)
            If C1FlexGrid4(index, 7) IsNot Nothing Then
                saveLocalRate.Rate = Val(C1FlexGrid4(index, 7).ToString)
            Else
                saveLocalRate.Rate = 0.0
            End If
            saveLocalRate.CreateDate = Now()

            dbcon.PR_LocalityRateInfo.InsertOnSubmit(saveLocalRate)

            dbcon.SubmitChanges()


        Catch ex As Exception
            MsgBox("Error Updating Locality" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a g_Year rate for a locality code copied from the previous year; in this mode column
    ''' 1 holds that code's id.
    ''' </summary>
    Private Sub AddPrevInfoStateLocalityRate(index As Integer)
        Try
            Dim dbcon As New MyDatabaseContext(g_strConnectionString)

            Dim saveLocalRate As New PR_LocalityRateInfo() With {.IdLocalCode = C1FlexGrid4(index, 1)}
            saveLocalRate.Year = g_Year
            saveLocalRate.Percent = C1FlexGrid4(index, 6)
            If C1FlexGrid4(index, 7) IsNot Nothing Then
                saveLocalRate.Rate = Val(C1FlexGrid4(index, 7).ToString)
            Else
                saveLocalRate.Rate = 0.0
            End If
            saveLocalRate.CreateDate = Now()

            dbcon.PR_LocalityRateInfo.InsertOnSubmit(saveLocalRate)

            dbcon.SubmitChanges()


        Catch ex As Exception
            MsgBox("Error Updating Locality" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the add/delete menu on a right-click over a row, or on any click while the grid has no
    ''' data rows, so an empty grid can still get its first row.
    ''' </summary>
    Private Sub C1FlexGrid4_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid4.MouseDown
        If (C1FlexGrid4.MouseRow >= 0 And e.Button = MouseButtons.Right) Or C1FlexGrid4.Rows.Count = 1 Then
            Dim conMenu As New ContextMenuStrip
            m_intLine = C1FlexGrid4.RowSel
            conMenu.Items.Add("Agregar fila")
            conMenu.Items.Add("Eliminar fila")
            conMenu.Show(C1FlexGrid4, New Point(e.X, e.Y))
            ' Show does not block, so these handlers are in place before any item can be clicked.
            AddHandler conMenu.Items.Item(0).Click, New System.EventHandler(AddressOf AddItem_Click)
            AddHandler conMenu.Items.Item(1).Click, New System.EventHandler(AddressOf DelLine_Click)
            ' Disposal is posted with BeginInvoke so that the menu is disposed only after its
            ' Closed event has finished.
            AddHandler conMenu.Closed, Sub(s, a) Me.BeginInvoke(New MethodInvoker(AddressOf conMenu.Dispose))

        End If
    End Sub
    ''' <summary>
    ''' A new row gets id 0, which makes ActOk_Click save it as a new locality, and a True percent.
    ''' </summary>
    Private Sub AddItem_Click()
        C1FlexGrid4.Rows.Add()
        Dim lastrow As Integer = C1FlexGrid4.Rows.Count - 1
        C1FlexGrid4(lastrow, 1) = 0
        C1FlexGrid4(lastrow, 6) = True
    End Sub
    Private Sub DelLine_Click()
        Dim intType As Long
        If C1FlexGrid4.Rows.Count > 1 Then
            ' Val turns an empty or 0 id into 0.
            intType = Val(C1FlexGrid4.GetDataDisplay(C1FlexGrid4.Row, 1).ToString)
            ' A row with id 0 exists only in the grid, so it is removed without a database call.
            If intType = 0 Then
                C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
            Else
                ' Two Yes answers are required before anything is deleted from the database.
                Dim ef1 As ErrorForm = New ErrorForm
                With ef1
                    .g_blnFlagYes = True
                    .g_strTextMSG = "Desea borrar el registro de la Base de Datos? " & vbCrLf &
                                "Si borra el registro se eliminaran todas las deducciones con esta región asociadas ? "
                End With
                If ef1.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    Dim ef2 As ErrorForm = New ErrorForm
                    With ef2
                        .g_strTextMSG = "Esta Seguro de Borrar el Código?"
                        .g_blnFlagYes = True
                    End With
                    If ef2.ShowDialog = Windows.Forms.DialogResult.Yes Then
                        DeleteLocality(intType)
                    End If
                End If


            End If
        End If

    End Sub
    ''' <summary>
    ''' If no g_Year rate has this Id, the id is taken as a locality code id, and the code is
    ''' deleted only when no rate of any year uses it. Otherwise the rate is deleted only when the
    ''' year has no wage deductions for its locality.
    ''' </summary>
    Private Sub DeleteLocality(id As Long)
        Try
            Dim rateInfo As PR_LocalityRateInfo

            Dim dbcon As New MyDatabaseContext(g_strConnectionString)
            rateInfo = (From f In dbcon.PR_LocalityRateInfo Where f.Id = id AndAlso f.Year = g_Year Select f).SingleOrDefault
            If rateInfo Is Nothing Then
                Dim regisrest = (From c In dbcon.PR_LocalityCode Where c.Id = id Select c).SingleOrDefault
                If regisrest IsNot Nothing AndAlso Not (From r In dbcon.PR_LocalityRateInfo Where r.IdLocalCode = id Select r).Any Then
                    dbcon.PR_LocalityCode.DeleteOnSubmit(regisrest)
                    dbcon.SubmitChanges()
                End If
                C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
            Else
                Dim strLocalName As String = rateInfo.PR_LocalityCode.LocalityName & ""
                ' Finds this locality's deductions on g_Year wage checks that are not void and not
                ' for 1099 employees; any such row stops the rate from being deleted.
                Dim deductions = (From d In dbcon.Main_CheckRegister
                                  Join check In dbcon.PR_DeductionInformation On d.Id Equals check.PostID
                                  Where d.CheckDate.Value.Year = g_Year AndAlso Not d.CheckVoid AndAlso
                    d.CheckType = CheckTypeEnum.Wages And
                    d.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso
                    check.LocalID = rateInfo.IdLocalCode
                                  Select check.StateCode, check.IdDescription, check.PR_LocalityCode.TaxCode, check.Amount).ToList

                If deductions.Count = 0 Then
                    'Borrar
                    dbcon.PR_LocalityRateInfo.DeleteOnSubmit(rateInfo)
                    dbcon.SubmitChanges()
                Else
                    Dim localDeductions = (From x In dbcon.PR_DeductionInformation Where x.LocalID = rateInfo.IdLocalCode Select x).ToList
                    If localDeductions.Count = 0 Then
                        Dim localRates = (From r In dbcon.PR_LocalityRateInfo Where r.IdLocalCode = rateInfo.IdLocalCode Select r).ToList
                        If localDeductions.Count = 0 Then
                            Dim localCode = (From c In dbcon.PR_LocalityCode Where c.Id = id Select c).SingleOrDefault
                            dbcon.PR_LocalityCode.DeleteOnSubmit(localCode)
                            dbcon.SubmitChanges()
                        End If
                        C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
                    Else
                        AMEMessageBoxShow(0, "There is payroll data for the year with Locality" & strLocalName & ", locality rate will not be deleted but removed")
                    End If
                    AMEMessageBoxShow(0, "Rate for Locality : " & strLocalName & " was deleted/removed from States Rate List")
                End If
            End If

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        Finally
            ' The grid is always rebuilt from the database here, so the Rows.Remove calls above
            ' are replaced by the reload. Unsaved edits in other rows are lost after every delete
            ' attempt.
            RetrieveLocalityInfomationWithRates()
        End Try

    End Sub

    ''' <summary>
    ''' ActRepair is shown only for Massachusetts; after FixedDuplicateLocalID runs, the grid is
    ''' reloaded so it matches the database.
    ''' </summary>
    Private Sub ActRepair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActRepair.Click

        Call FixedDuplicateLocalID()
        RetrieveLocalityInfomationWithRates()


    End Sub
End Class
