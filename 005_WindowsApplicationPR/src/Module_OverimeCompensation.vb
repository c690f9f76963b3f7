Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports C1.Win.C1List

Module Module_OverimeCompensation
    ''' <summary>
    ''' Fills one grid row per employee paid in the period and state, then the total: the overtime
    ''' compensation report's rows and captions, from column 1.
    ''' </summary>
    Friend Sub GetOvertimeCompensation(ByRef fg As C1FlexGrid, datFirstDay As Date, datLastDay As Date, strState As String)
        fg.Clear(ClearFlags.UserData)
        ' Keeps only the first row, so every row added below starts at index 1.
        fg.Rows.Count = 1

        ' The employees' hours and wages of the dates and state, as the overtime compensation report
        ' (106) draws them.
        PrintOvertimeCompensationReport(Nothing, datFirstDay.ToShortDateString & " - " & datLastDay.ToShortDateString & "; Location = " & strState, fg)
    End Sub

End Module
