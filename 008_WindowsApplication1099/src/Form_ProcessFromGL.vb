' Lets the user tick chart-of-accounts entries in a grid, then totals each 1099 vendor's amounts
' over the ticked accounts and adds a 1099 entry for every positive total. Load fills the grid,
' and ActOk reads the hidden Id column from it, so the grid must be filled before OK is used. The
' two combo boxes hold each vendor's form and box while it is processed, and they also decide
' whether that vendor is handled.
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms.Form
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Friend Class Form_ProcessFromGL

    Private Sub Form_ProcessFromGL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveChartOfAccountsInfomation()
        Call Get1099FormList(cmb1099Form)

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab, so Enter moves focus to the next control.
    ''' </summary>
    Private Sub Form_ProcessFromGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the box list for the chosen form. ActOk sets the form text before the box text so
    ''' that the box is matched against the list for that form.
    ''' </summary>
    Private Sub GetBoxNumberForForm() Handles cmb1099Form.SelectedIndexChanged

        Call Get1099BoxNumberList(cmbBoxNumber, cmb1099Form.SelectedItem.ToString)

    End Sub
  
    Private Sub RetrieveChartOfAccountsInfomation()

        Try
            Dim MainDB As New MyDatabaseContext(g_strConnectionString)
            MainDB.ObjectTrackingEnabled = False

            ' Property order gives grid columns 1 to 4, with column 0 the fixed column. Only
            ' accounts with IdGroup below 4 are listed, in account-number order.
            Dim CA = (From p In MainDB.GL_ChartOfAccounts
                     Order By p.AccountNumber
                     Where p.IdGroup < 4
                     Select New With {.SelectedEntries = False, .AccountNumber = p.AccountNumber, .AccountName = p.AccountName, .Id = p.Id}).ToList

            If Not (CA Is Nothing) Then

                C1FlexGrid.DataSource = CA
                C1FlexGrid.Cols(1).Caption = "Select" 'Select
                C1FlexGrid.Cols(2).Caption = "Account Code" 'Account Code
                C1FlexGrid.Cols(3).Caption = "Account Name" 'Account Name
                C1FlexGrid.Cols(4).Caption = "Id" 'Id
                ' Id stays in the grid, hidden, because ActOk reads column 4 to know which
                ' accounts were ticked.
                C1FlexGrid.Cols(4).Visible = False
                C1FlexGrid.AutoSizeCols()

            End If

        Catch ex As Exception
            MsgBox("Code Error: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Process Exception...")
        End Try

    End Sub

    ''' <summary>
    ''' Only the Select checkbox in column 1 can be edited.
    ''' </summary>
    Private Sub C1FlexGrid_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid.BeforeEdit

        Select Case e.Col

            Case 1
                'allow editing

            Case Else
                'don't allow editing
                e.Cancel = True

        End Select

    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click

        Dim decTotalAmount As Decimal = 0.0
        Dim ListBox As New ListBox

        Try

            ListBox.BeginUpdate()

            For lc As Integer = C1FlexGrid.Rows.Fixed To C1FlexGrid.Rows.Count - 1

                ' Keeps only rows that are both visible and ticked. The ListBox is just an
                ' in-memory list of the account Ids.
                If Not (CBool(C1FlexGrid.Rows(lc).Visible) AndAlso CBool(C1FlexGrid.Item(lc, 1))) Then Continue For
                ListBox.Items.Add(C1FlexGrid.Item(lc, 4).ToString)

            Next
            ListBox.EndUpdate()

            Dim MainDB As New MyDatabaseContext(g_strConnectionString)
            MainDB.ObjectTrackingEnabled = False

            ' Only vendors whose Type1099 is longer than three characters are processed.
            Dim Vendors = (From p In MainDB.Main_Vendors
                           Where p.Type1099.Length > 3
                           Select New With {.Id = p.Id, .Type1099 = p.Type1099, .BoxNumber1099 = p.BoxNumber1099}).ToList

            ProgressBar1.Minimum = 0
            ProgressBar1.Step = 1
            ' One step per vendor: 5 vendors give Maximum 4. Math.Max keeps it at 0 when the list
            ' is empty.
            ProgressBar1.Maximum = Math.Max(0, Vendors.Count - 1)

            For i As Integer = 0 To Vendors.Count - 1

                decTotalAmount = 0.0

                cmb1099Form.Text = Vendors(i).Type1099
                ' For "Other" forms, box 0 or 7 is shown as box 1. A box value that is not numeric
                ' makes CDbl throw, which ends the whole run.
                If Vendors(i).Type1099 = "Other" Then
                    If CDbl(Vendors(i).BoxNumber1099) = 0 Or CDbl(Vendors(i).BoxNumber1099) = 7 Then
                        cmbBoxNumber.Text = 1
                    Else
                        cmbBoxNumber.Text = Vendors(i).BoxNumber1099
                    End If
                Else
                    cmbBoxNumber.Text = Vendors(i).BoxNumber1099
                End If

                ' A vendor is skipped when either text does not match an item in its list.
                If Not (IsNothing(cmb1099Form.SelectedItem) OrElse IsNothing(cmbBoxNumber.SelectedItem)) Then
                    If Vendors(i).Id = 10 Then
                        decTotalAmount = 0.0
                    End If
                    For ix As Integer = 0 To ListBox.Items.Count - 1
                        ' Adds the vendor's amount for each ticked account, so 100 and 50 give
                        ' 150.
                        decTotalAmount += RetrieveVendorTotalAmount(CLng(ListBox.Items(ix)), Vendors(i).Id)
                    Next

                    If decTotalAmount > 0.0 Then

                        If PassProcess1099(Vendors(i).Id, Vendors(i).Type1099) Then
                            ' This receives the vendor's stored box, not the remapped combo value.
                            Call AddQuickEntry1099(Vendors(i).Id, Vendors(i).Type1099, Vendors(i).BoxNumber1099, decTotalAmount)
                        End If

                    End If

                End If

                ProgressBar1.PerformStep()

            Next

            ProgressBar1.Value = 0

            ' The error form is shown after every run that completes.
            Dim ErrorFile As New ErrorForm
            ErrorFile.g_strTextMSG = "Check Error File for Problems..."
            If ErrorFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            ErrorFile.Dispose()

            Me.Close()

        Catch ex As Exception
            ' An exception stops the loop, so vendors after the failing one are not processed.
            MsgBox("Code Error: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Process Exception...")
        End Try

    End Sub
End Class
