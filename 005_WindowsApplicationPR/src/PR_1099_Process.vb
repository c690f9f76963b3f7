''' <summary>
''' Loading fills the grid through Process_1099, then captions the columns and types the selection
''' column as Boolean and both amount columns as Decimal. Pressing OK calls Delete1099Info for
''' g_Year once, then walks every non-fixed row and passes the company id and both amounts of each
''' qualifying row to AddNew1099FromPayroll. The form then closes; any exception shows a message and
''' leaves it open.
''' </summary>
Friend Class PR_1099_Process
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim MiscAmount As Decimal = 0
        Dim FedWH As Decimal = 0
        Dim vCompId As String = String.Empty

        Try
            Delete1099Info(g_Year)

            ProgressBar1.Minimum = 0
            ProgressBar1.Step = 1
            ' Maximum is the last row index, while the loop steps once per non-fixed row.
            ProgressBar1.Maximum = C1FlexGrid1.Rows.Count - 1

            For idx As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                ' Hidden rows and rows unchecked in column 1 jump to skip, so the bar still steps
                ' for them.
                If Not (C1FlexGrid1.Rows(idx).Visible AndAlso C1FlexGrid1.Item(idx, 1)) Then
                    GoTo skip
                End If

                ' FormatNumber rounds to two decimals as text, which is converted back to Decimal.
                MiscAmount = FormatNumber(C1FlexGrid1.Item(idx, 5), 2)
                FedWH = FormatNumber(C1FlexGrid1.Item(idx, 4), 2)

                ' Either amount being positive is enough; misc 0 with withholding 15.00 still adds
                ' a row.
                If MiscAmount > 0 Or FedWH > 0 Then
                    vCompId = C1FlexGrid1.Item(idx, 2)
                    AddNew1099FromPayroll(vCompId, MiscAmount, FedWH)
                End If
skip:
                ProgressBar1.PerformStep()
            Next

            ProgressBar1.Value = 0

            Me.Close()
        Catch ex As Exception
            MsgBox("Failed to process: " & ex.Message, MsgBoxStyle.Exclamation, "Can not process")
        End Try
    End Sub

    Private Sub Form_ProcessFromPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Process_1099(Me.C1FlexGrid1)

        C1FlexGrid1.Cols(1).Caption = "Sel"
        ' The hidden selection column keeps whatever values the fill gave it.
        C1FlexGrid1.Cols(1).Visible = False
        C1FlexGrid1.Cols(2).Caption = "Company id"

        C1FlexGrid1.Cols(3).Caption = "Company name"
        C1FlexGrid1.Cols(4).Caption = "FISW withholding"
        C1FlexGrid1.Cols(5).Caption = "Misc option"

        With C1FlexGrid1.Cols(1)
            .DataType = GetType(System.Boolean)
        End With

        With C1FlexGrid1.Cols(4)
            .DataType = GetType(System.Decimal)
            .Format = "##,##0.00"
        End With

        With C1FlexGrid1.Cols(5)
            .DataType = GetType(System.Decimal)
            .Format = "##,##0.00"
        End With

        C1FlexGrid1.AutoSizeCols()
        ' Set after AutoSizeCols so this width is not overwritten.
        C1FlexGrid1.Cols(3).Width = 250
    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        ' Only column 1 accepts edits; all others are cancelled.
        Select Case e.Col
            Case 1
            Case Else
                e.Cancel = True
        End Select
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub C1FlexGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.Click

    End Sub
End Class
