' Lists the tax deposits recorded for one checking account and year in a grid, shows the total of
' the visible amounts, and lets the user add, change, delete, print checks or preview a report.
' Load fills both combo boxes and then does the first retrieval. RetrieveTaxDepositInformation is
' the single reload path: it rebinds the grid and recalculates the total. The add, change and
' delete actions call it again after they succeed. m_blnFlagRetriveInfo stays False until the
' first grid binding completes, so the combo and filter events do nothing while Load is still
' setting up the controls.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Partial Class PR_TaxDeposit
    ''' <summary>
    ''' Set True only after a retrieval binds the grid. Setting SelectedIndex during Load therefore
    ''' does not trigger extra reloads, and AfterFilter does not total an empty grid.
    ''' </summary>
    Private m_blnFlagRetriveInfo As Boolean = False
    ''' <summary>
    ''' Rebuilt on every right-click and disposed when it is replaced or when the form closes.
    ''' </summary>
    Private m_cmGrid As ContextMenuStrip

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_TaxDeposit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        GetCheckingAccountList(Me.ComboBox1)
        ' With no checking account the form cannot query anything, so it closes right away.
        If Me.ComboBox1.Items.Count = 0 Then
            MessageBox.Show("Please add checking account in the setup screen.")
            Me.Close()
        Else
            Me.ComboBox1.SelectedIndex = g_intDefaultCheckingAccount_Setup
        End If

        GetYearList(Me.ComboBox2)

        ' Picks the first year in the list, but falls back to the second entry when the first is
        ' later than the current year.
        Me.ComboBox2.SelectedIndex = 0

        If Val(Me.ComboBox2.Text) > Today.Year Then
            Me.ComboBox2.SelectedIndex = 1
        End If

        RetrieveTaxDepositInformation()

    End Sub

    Private Sub ActOK_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        If Me.RadioButton1.Checked = True Then
            PrintReport()
        Else
            PrintTaxDepositCheck(False)
        End If

    End Sub

    Private Sub PrintReport()
        Try
            ' The preview form reads the grid, the report index and the title text ("<year> Tax
            ' Deposit") it is handed here. Its dialog result is not used.
            Dim strReportParemeters As String = String.Empty

            Using dialogPreview As New PR_ReportC1PrintDocument

            g_ReportIndex = 6

            dialogPreview.fgTemp1 = Me.C1FlexGrid1
            strReportParemeters = Me.ComboBox2.Text & " Tax Deposit"
            g_strReportParameters = strReportParemeters

            If dialogPreview.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            End Using

        Catch ex As Exception
            MsgBox("Error while preview report: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If m_blnFlagRetriveInfo = True Then
            RetrieveTaxDepositInformation()
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If m_blnFlagRetriveInfo = True Then
            RetrieveTaxDepositInformation()
        End If
    End Sub

    Private Sub RetrieveTaxDepositInformation()

        Dim strCheckingAccountID As String

        Cursor.Current = Cursors.WaitCursor
        ' Clearing first means a failed query leaves an empty grid instead of the previous
        ' account's rows.
        Me.C1FlexGrid1.Clear()

        strCheckingAccountID = Me.ComboBox1.SelectedValue
        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' Filters by the selected account and the year text, newest check date first. The
            ' order of the Select fields fixes the grid columns 1 to 10 below, because column 0 is
            ' the fixed row-number column.
            Dim oTaxInfo = (From pr_taxinfo In db.PR_TaxInformation
                            Where pr_taxinfo.Main_CheckRegister.IdCheckingAccount.Equals(strCheckingAccountID) _
                           And pr_taxinfo.Year = Me.ComboBox2.Text _
                            Order By pr_taxinfo.Main_CheckRegister.CheckDate Descending
                            Select pr_taxinfo.PostID, pr_taxinfo.Main_CheckRegister.CheckDate, pr_taxinfo.Main_CheckRegister.CheckNumber,
                            pr_taxinfo.PR_TaxDepositPayeeInformation.PayeeName, pr_taxinfo.PR_Descriptions.Description, pr_taxinfo.Quarter, pr_taxinfo.State, pr_taxinfo.TaxAmount, pr_taxinfo.Main_CheckRegister.GLPosted,
                            PayeeID = pr_taxinfo.IdPayee & "")

            Me.Cursor = Cursors.Default

            If oTaxInfo Is Nothing Then
                Exit Sub
            End If

            ' The grid columns exist only after binding, so the captions and formats must be set
            ' after this line.
            Me.C1FlexGrid1.DataSource = oTaxInfo

            ' PostID (column 1) and PayeeID (column 10) are hidden but still read. Delete and
            ' change take the record id from column 1, and column 9 (Posted) gates both actions.
            Me.C1FlexGrid1.Cols(1).Caption = "PostID" '1
            Me.C1FlexGrid1.Cols(1).Visible = False

            Me.C1FlexGrid1.Cols(2).Caption = "Date" '2
            Me.C1FlexGrid1.Cols(3).Caption = "Check#" '3
            Me.C1FlexGrid1.Cols(4).Caption = "Payee" '4
            Me.C1FlexGrid1.Cols(5).Caption = "Description" '5
            Me.C1FlexGrid1.Cols(6).Caption = "Quarter" '6
            Me.C1FlexGrid1.Cols(7).Caption = "State" '7
            Me.C1FlexGrid1.Cols(8).Caption = "Amount" '8
            Me.C1FlexGrid1.Cols(9).Caption = "Posted" '9
            Me.C1FlexGrid1.Cols(10).Caption = "PayeeID" '10
            Me.C1FlexGrid1.Cols(10).Visible = False

            With Me.C1FlexGrid1.Cols(2)
                .DataType = GetType(System.DateTime)
                .Format = "MM/dd/yyyy"
            End With

            With Me.C1FlexGrid1.Cols(8)
                .DataType = GetType(Decimal)
                .Format = "####,##0.00"
            End With

            Me.C1FlexGrid1.AutoSizeCols()

            ' Because the flag is set here, later combo changes and filter changes reload or
            ' re-total from now on.
            m_blnFlagRetriveInfo = True

            CalculateTotal()

        Catch ex As Exception
            MsgBox("Error while retrieve tax deposit information: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    Private Sub CalculateTotal()
        Try

            ' Declared Decimal despite its prefix, so the summed amounts accumulate without
            ' floating-point drift.
            Dim sngAmount As Decimal = 0.0
            Dim i As Integer

            With C1FlexGrid1
                ' Starts at row 1 to skip the header row. Rows hidden by the grid filter are
                ' excluded, so the total follows the filter.
                For i = 1 To .Rows.Count - 1
                    If .Rows(i).IsVisible = True Then
                        ' Each amount is rounded to two decimals before it is added. For example,
                        ' 10.005 and 5.004 are summed as their two-decimal forms.
                        sngAmount += FormatNumber(ConvertCurrentToDouble(C1FlexGrid1.Item(i, 8).ToString()), 2)
                    End If
                Next i
            End With

            ' Any exception in the loop is swallowed, and the label then keeps the text from the
            ' previous calculation.
            Me.LabelTotal.Text = "Total: " & FormatCurrency(sngAmount, 2)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub C1FlexGrid1_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        ' Writes a 1-based row number into the last fixed column. With one fixed row, grid row 1
        ' shows "1" and row 5 shows "5".
        If (e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1) Then
            Dim nItem As Integer = e.Row - C1FlexGrid1.Rows.Fixed + 1

            e.Text = nItem.ToString()
        End If

    End Sub

    Private Sub C1FlexGrid1_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDown
        If (e.Button = MouseButtons.Right) Then
            If m_cmGrid IsNot Nothing Then m_cmGrid.Dispose()
            m_cmGrid = New ContextMenuStrip
            Dim cm As ContextMenuStrip = m_cmGrid

            ' Add a menu item.
            cm.Items.Add("Add Tax Deposit")

            ' The row-specific items appear only when the click is over a data row. That row
            ' becomes the current row, which the change, delete and print handlers then read.
            If C1FlexGrid1.MouseRow > 0 Then
                C1FlexGrid1.Row = C1FlexGrid1.MouseRow

                ' Add a menu item.
                cm.Items.Add("Change Tax Deposit")

                ' Add a menu item.
                cm.Items.Add("Delete Tax Deposit")

                ' Add a menu item.
                cm.Items.Add("Print Tax Deposit Check")

                ' Add a handler.
                AddHandler cm.Items(1).Click, AddressOf ActChange_Click

                ' Add a handler.
                AddHandler cm.Items(2).Click, AddressOf ActDelete_Click

                ' Add a handler.
                AddHandler cm.Items(3).Click, AddressOf ActPrintCheck_Click

            End If

            ' Show the ContextMenuStrip.
            cm.Show(C1FlexGrid1, New Point(e.X, e.Y))

            ' Add a handler.
            AddHandler cm.Items(0).Click, AddressOf ActAdd_Click

        End If
    End Sub

    Private Sub ActDelete_Click(sender As Object, e As EventArgs)
        ' Posted deposits cannot be deleted. The code shows message 14 and stops.
        Dim blnPosted As Boolean = CType(Me.C1FlexGrid1(Me.C1FlexGrid1.Row, 9), Boolean)
        If blnPosted = True Then
            AMEMessageBoxShow(14)
            Exit Sub
        Else
            Using frm As New ErrorForm
            With frm
                .g_blnFlagYes = True
                .g_strTextMSG = "All related Payroll Theck Register information associated with this tax info will be deleted!"
                ' Deletion needs two separate Yes answers. The first warns that the related check
                ' register data goes as well.
                If .ShowDialog() = System.Windows.Forms.DialogResult.Yes Then

                    Using frm1 As New ErrorForm
                    With frm1
                        .g_strTextMSG = "Confirm to delete tax deposit information."
                        .g_blnFlagYes = True
                        If .ShowDialog() = System.Windows.Forms.DialogResult.Yes Then

                            ' Uses the hidden PostID in column 1 as the key, then reloads so the
                            ' grid and total drop the deleted row.
                            Dim strTaxInfoID As String = Me.C1FlexGrid1.GetDataDisplay(Me.C1FlexGrid1.Row, 1).ToString

                            DeleteTaxCheckInfo(strTaxInfoID)

                            RetrieveTaxDepositInformation()

                        End If
                    End With
                    End Using
                End If
            End With
            End Using

        End If
    End Sub


    ''' <summary>
    ''' Also handles double-click. A double-click on the header row leaves Row below Rows.Fixed, so
    ''' the method exits before reading cells.
    ''' </summary>
    Private Sub ActChange_Click(sender As Object, e As EventArgs) Handles C1FlexGrid1.DoubleClick
        If Me.C1FlexGrid1.Row < Me.C1FlexGrid1.Rows.Fixed Then
            Exit Sub
        End If

        Dim blnPosted As Boolean = CType(Me.C1FlexGrid1(Me.C1FlexGrid1.Row, 9), Boolean)
        If blnPosted = True Then
            ' Posted deposits cannot be modified. The code shows message 13 and stops.
            AMEMessageBoxShow(13)
            Exit Sub
        Else
            Dim strTaxInfoID As String = Me.C1FlexGrid1.GetDataDisplay(Me.C1FlexGrid1.Row, 1).ToString

            Cursor.Current = Cursors.WaitCursor
            Using frm As New PR_AddNewTaxDeposit
            frm.Text = "Modify Tax Deposit"
            ' Passing the id makes the shared entry form edit an existing deposit. ActAdd_Click
            ' opens the same form without one.
            frm.m_taxdepositID = strTaxInfoID
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                RetrieveTaxDepositInformation()
            End If
            End Using
        End If

    End Sub

    Private Sub ActAdd_Click(sender As Object, e As EventArgs)

        Cursor.Current = Cursors.WaitCursor

        Using frm As New PR_AddNewTaxDeposit
        frm.Text = "Add New Tax Deposit"
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            RetrieveTaxDepositInformation()
        End If
        End Using
    End Sub

    Private Sub ActPrintCheck_Click(sender As Object, e As EventArgs)
        ' The context menu passes True here, while the OK button path passes False.
        PrintTaxDepositCheck(True)
    End Sub


    Private Sub C1FlexGrid1_AfterFilter(sender As Object, e As EventArgs) Handles C1FlexGrid1.AfterFilter
        ' Filtering changes which rows are visible, so the total is recalculated, but only once
        ' data has been bound.
        If m_blnFlagRetriveInfo = True Then
            CalculateTotal()
        End If
    End Sub

    Private Sub PR_TaxDeposit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Releases the last menu built on right-click, since MouseDown disposes only the menu it
        ' is about to replace.
        If m_cmGrid IsNot Nothing Then m_cmGrid.Dispose()
    End Sub
End Class
