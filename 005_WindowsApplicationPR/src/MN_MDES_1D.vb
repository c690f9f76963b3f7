' Loads quarterly wage rows for the global year and quarter into a grid sorted by column 2. It
' also shows a report dialog over that grid, with the quarter's date range as its parameter, and
' turns Enter into Tab.
Imports System.Windows.Forms

Partial Class MN_MDES_1D

    Private Sub MN_MDES_1D_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter

        ' The quarter maps to start month 3q-2, so quarter 3 gives July 1; a non-numeric quarter
        ' gives month -2 and the constructor throws.
        Dim strFromDate As DateTime = New DateTime(CInt(Val(strYear)), CInt((3 * Val(strQuarter)) - 2), 1)

        Dim Temp2 As New DateTime(strFromDate.Year, strFromDate.Month + 2, 1)
        ' Takes the quarter's third month, adds one and steps back a day, so September 1 becomes
        ' September 30.
        Dim strToDate As DateTime = Temp2.AddMonths(1).AddDays(-1)

        c1DateEdit1.Value = strFromDate
        C1DateEdit2.Value = strToDate

        Retrieve_MN_QuarterlyWageInfomation(C1FlexGrid1, strFromDate, strToDate)

        ' Sorts ascending on column 2 only after the retrieve has filled the grid.
        C1FlexGrid1.Cols(2).Sort = C1.Win.C1FlexGrid.SortFlags.Ascending
        C1FlexGrid1.Sort(C1.Win.C1FlexGrid.SortFlags.UseColSort, 2)
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim g_ReportParameters As String = String.Empty
            Using RPT As New PR_ReportC1PrintDocument


            RPT.fgTemp1 = C1FlexGrid1

            g_ReportIndex = 104
            ' The editors' displayed text is joined with " ~ ".
            g_ReportParameters = c1DateEdit1.Text + " ~ " + C1DateEdit2.Text + ""

            g_strReportParameters = g_ReportParameters 'Report....Formula와 예약을 위해 필요....

            If RPT.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            End Using

        Catch ex As Exception
            MsgBox("There was an error processing your request" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Close()
    End Sub


    Private Sub MN_MDES_1D_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' A Tab keystroke moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
