''' <summary>
''' The calculation's dates: the Medicare tax of a check worked out on a machine that writes the
''' day before the month, the vacation and sick year of an employee hired on 29 February, and the
''' vacation and sick figures of a year in which the employee was paid.
''' </summary>
<Collection("PR")>
Public Class CalculationDatesTests

    <Fact>
    Public Sub MedicareOfACheck_OnADayFirstMachine_IsStillTaken()
        Using co As New Company("PA,CA")
            Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
            Dim before = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Try
                ' The check itself is calculated on the day-first machine too.
                co.PayGrossToNet(id)
                ' 1.45% of the next check's 1,000, after 1,000 of wages this year subject to Medicare.
                Assert.Equal(14.5D, CalculateMedicare_Check("2026", id, 1, 1000D))
                Assert.Equal(1000D, GetMedicareSubjectWagesForEmployee("2026", CStr(id)))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = before
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub VacationAndSickYear_HiredOnTheTwentyNinthOfFebruary_StartsOnTheLastDayOfFebruary()
        Assert.Equal(New Date(2026, 2, 28), GetFirstDateForVacationAndSickTime(New Date(2026, 12, 11), New Date(2024, 2, 29)))
        ' As of January, the year began last February.
        Assert.Equal(New Date(2025, 2, 28), GetFirstDateForVacationAndSickTime(New Date(2026, 1, 15), New Date(2024, 2, 29)))
    End Sub

    <Fact>
    Public Sub VacationAndSickFigures_OfAYearWithAPaidCheck_AreWorkedOut()
        Using co As New Company("PA,CA")
            Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
            co.PayGrossToNet(id)
            ' The caller's stale figures; with no vacation or sick settings and a pay type that accrues nothing, all become 0.
            Dim f() As Integer = {9, 9, 9, 9, 9, 9}
            _CalculateVacationAndSickTime(CStr(id), New Date(2026, 12, 31), f(0), f(1), f(2), f(3), f(4), f(5))
            Assert.Equal({0, 0, 0, 0, 0, 0}, f)
        End Using
    End Sub
End Class
