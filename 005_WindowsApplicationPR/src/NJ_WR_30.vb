'##########################################
'   모  듈  : NJ_WR_30 -> 주간월간_생산실적
'##########################################

Imports C1.Win.C1Ribbon
Imports System.Data.SqlServerCe  'SQL CE DataBase
''' <summary>
''' Fills C1FlexGrid1 through RetrieveWR_30_Infomation for the date range in the two date boxes, and
''' lets the user print it. On load the range defaults to the whole quarter given by the globals
''' g_Year and g_Quarter, and the grid is then sorted ascending on column 2. Pressing Enter in the
''' end-date box checks the range and refills the grid. Printing hands the grid to
''' PR_ReportC1PrintDocument and sets g_ReportIndex and g_strReportParameters before the dialog
''' opens.
''' </summary>
Friend Class NJ_WR_30

    Private Sub NJ_WR_30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Dim sYear As String
        Dim sQuarter As String
        Dim bDate As DateTime
        Dim eDate As DateTime
        sYear = g_Year
        sQuarter = g_Quarter
        ' The first month of the quarter is 3*Q-2, so quarter 3 gives month 7. A quarter outside 1
        ' to 4, or non-numeric text (Val gives 0), makes the month invalid and the constructor
        ' throws.
        bDate = New DateTime(Val(sYear), 3 * Val(sQuarter) - 2, 1)
        Dim eOneDate As New DateTime(bDate.Year, bDate.Month + 2, 1)
        With eOneDate
            ' Two months after the start is the quarter's last month, for example month 9. Adding
            ' one month and subtracting one day gives that month's last day.
            eDate = .AddMonths(1).AddDays(-1)
        End With

        c1DateEdit1.Value = bDate
        C1DateEdit2.Value = eDate

        RetrieveWR_30_Infomation(C1FlexGrid1, c1DateEdit1.Value, C1DateEdit2.Value) 'Format그리드;
        C1FlexGrid1.Cols(2).Sort = C1.Win.C1FlexGrid.SortFlags.Ascending
        ' Only this first fill is sorted; the refills triggered by Enter in the end-date box do
        ' not sort again.
        C1FlexGrid1.Sort(C1.Win.C1FlexGrid.SortFlags.UseColSort, 2)
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim strReportParameters As String = String.Empty

            Using printForm As New PR_ReportC1PrintDocument
                printForm.fgTemp1 = C1FlexGrid1
                g_ReportIndex = 91
                strReportParameters = c1DateEdit1.Text & " - " & C1DateEdit2.Text & "(주간)"
                g_strReportParameters = strReportParameters

                ' The dialog result is not used.
                If printForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                End If
            End Using
        Catch ex As Exception
            ' Any failure while building or showing the print form is reported here instead of
            ' being thrown.
            MsgBox("인쇄 중 오류가 발생하였습니다." & vbCr & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NJ_WR_30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview lets the form see Enter before the focused control, so Enter moves focus like
        ' Tab. The two date boxes move focus themselves on Enter, so they are left out here.
        If e.KeyCode = Keys.Enter AndAlso Not (ActiveControl Is c1DateEdit1 OrElse ActiveControl Is C1DateEdit2) Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character code 13 is Enter.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                ' Invalid text is cleared and focus stays in the box.
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' An end date earlier than the start date collapses the range to a single day.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(C1DateEdit2.Text) < CDate(c1DateEdit1.Text) Then
                    C1DateEdit2.Value = c1DateEdit1.Value
                    SendKeys.Send("{TAB}")
                    RetrieveWR_30_Infomation(C1FlexGrid1, c1DateEdit1.Value, C1DateEdit2.Value) 'Format그리드;
                ElseIf IsDate(c1DateEdit1.Text) AndAlso DatePart(DateInterval.Year, CDate(c1DateEdit1.Text)) = DatePart(DateInterval.Year, CDate(C1DateEdit2.Text)) Then
                    SendKeys.Send("{TAB}")
                    RetrieveWR_30_Infomation(C1FlexGrid1, c1DateEdit1.Value, C1DateEdit2.Value) 'Format그리드;
                Else
                    ' When the dates fall in different years, the end date is reset to the start
                    ' date, focus stays, and the grid is not refilled.
                    C1DateEdit2.Value = c1DateEdit1.Value
                End If
            Else
                ' Invalid end text is replaced by the start date and the one-day range is loaded.
                C1DateEdit2.Value = c1DateEdit1.Value
                SendKeys.Send("{TAB}")
                RetrieveWR_30_Infomation(C1FlexGrid1, c1DateEdit1.Value, C1DateEdit2.Value) 'Format그리드;
            End If
        End If
    End Sub
End Class
