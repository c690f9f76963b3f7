''' <summary>
''' A pay record's two localities, as the payroll keeps them: IdLocal (PR_LocalityCode) and
''' IdOtherLocal (OtherLocalID).
''' </summary>
Public Class PayRecordLocalityTests
    Implements IDisposable

    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "locality-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connectionString As String

    ''' <summary>
    ''' Each test instance works on a fresh database file in its own temporary folder, which is
    ''' deleted on Dispose.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        connectionString = "Data Source=" & IO.Path.Combine(folder, "MyDatabase.sdf")
        Using db As New MyDatabaseContext(connectionString)
            db.CreateDatabase()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub AddingToTheOtherLocalitysList_SavesTheOtherLocality_AndKeepsTheLocality()
        Dim local, other As Long
        Using db As New MyDatabaseContext(connectionString)
            Dim cityA As New PR_LocalityCode With {.TaxCode = "A", .LocalityName = "City A", .State = "OH"}
            Dim cityB As New PR_LocalityCode With {.TaxCode = "B", .LocalityName = "City B", .State = "OH"}
            ' Setting PR_LocalityCode to cityA is what should fill IdLocal.
            Dim pay As New PR_PayInformation With {.IdDescription = 1, .PayType = True, .TotalAmount = 100D, .PR_LocalityCode = cityA}
            db.PR_LocalityCode.InsertAllOnSubmit({cityA, cityB})
            db.PR_PayInformation.InsertOnSubmit(pay)
            ' Adding the pay record to cityB's OtherLocalID1 list is what should fill
            ' IdOtherLocal, without disturbing the first link.
            cityB.OtherLocalID1.Add(pay)
            db.SubmitChanges()
            ' The ids are read only after SubmitChanges has inserted the rows.
            local = cityA.Id
            other = cityB.Id
        End Using

        Using db As New MyDatabaseContext(connectionString)
            ' A new context reads the stored foreign keys, so both must match the two localities.
            Dim pay = db.PR_PayInformation.Single()
            Assert.Equal(local, pay.IdLocal)
            Assert.Equal(other, pay.IdOtherLocal)
        End Using
    End Sub
End Class
