Partial Class PR_StateRatesLimitsSetup

    ' Shows the saved rates of the state in the rows the state's table lists (column 1 holds the
    ' row's position): column 3 the rate of the year before, column 4 the rate of the year chosen.
    ' NewStateRates tells the save whether the year has no rates yet.
    Private Sub StateRatesRetrieveInfomationFromDB()
        ' The state's table of rows first (AddNewRates saves one rate a row of it).
        PrepareTableForState()
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim rates = (From r In db.PR_StateTaxes Where r.State = g_strState And (r.Year = g_Year Or r.Year = g_Year - 1)).ToList
                NewStateRates = Not rates.Any(Function(r) r.Year = g_Year)
                For i As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                    If C1FlexGrid1(i, 1) Is Nothing OrElse Not IsNumeric(C1FlexGrid1(i, 1)) Then Continue For
                    Dim intPos As Integer = CInt(C1FlexGrid1(i, 1))
                    Dim previous = rates.FirstOrDefault(Function(r) r.Year = g_Year - 1 AndAlso r.PosID = intPos)
                    Dim current = rates.FirstOrDefault(Function(r) r.Year = g_Year AndAlso r.PosID = intPos)
                    C1FlexGrid1(i, 3) = If(previous Is Nothing, 0D, previous.Rate.GetValueOrDefault)
                    C1FlexGrid1(i, 4) = If(current Is Nothing, 0D, current.Rate.GetValueOrDefault)
                Next
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(2)
        End Try
    End Sub
End Class
