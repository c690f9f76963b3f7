''' <summary>
''' Lookups of the payroll program's main module: the duplicate SSN check of the employee screen
''' and a state's minimum wage that the entry screens compare the gross with.
''' </summary>
<Collection("PR")>
Public Class DuplicateSsnAndMinimumWageTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,SC")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub DuplicateSSN_TheNumberOfAnEmployeeSaved_IsFound()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Assert.True(CheckForDuplicateSSN("123-456789"))
        Assert.False(CheckForDuplicateSSN("987-654321"))
    End Sub

    <Fact>
    Public Sub StateMinimumWage_SouthCarolina_IsReadFromItsMinimumWageRow()
        ' South Carolina's rates table keeps the minimum wage in its sixth row.
        Using db = co.Context()
            db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = "SC", .Year = 2026, .PosID = 4, .Rate = 0.06D})
            db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = "SC", .Year = 2026, .PosID = 6, .Rate = 7.25D})
            db.SubmitChanges()
        End Using
        Assert.Equal(7.25D, GetStateMinimumWageInfo("2026", "SC"))
    End Sub
End Class
