''' <summary>
''' The company record as the receivables and payroll screens keep it: Main_BusinessInfo and
''' Main_AddressInfo, two of the entity classes whose edits SubmitChanges used to miss.
''' </summary>
Public Class DataModelTests
    Implements IDisposable

    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "model-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connectionString As String

    ''' <summary>
    ''' Each test instance gets its own temporary folder and a new database file made from the
    ''' model; the folder is removed on Dispose.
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
    Public Sub EditsOfTheCompanyRecordReachTheDatabase()
        ' Insert, update and read each use a separate context, so every step goes to the database
        ' rather than to a context's cached objects.
        Using db As New MyDatabaseContext(connectionString)
            Dim address As New Main_AddressInfo With {.Address1 = "1 Main St", .City = "Springfield"}
            db.Main_BusinessInfo.InsertOnSubmit(New Main_BusinessInfo With {.BusinessID = "C1", .BusinessName = "Acme", .Main_AddressInfo = address})
            db.SubmitChanges()
        End Using

        Using db As New MyDatabaseContext(connectionString)
            Dim business = db.Main_BusinessInfo.Single()
            business.BusinessName = "Acme Ltd"
            ' The business row and its related address row are both changed in one submit.
            business.Main_AddressInfo.City = "Shelbyville"
            db.SubmitChanges()
        End Using

        Using db As New MyDatabaseContext(connectionString)
            Dim business = db.Main_BusinessInfo.Single()
            Assert.Equal("Acme Ltd", business.BusinessName)
            Assert.Equal("Shelbyville", business.Main_AddressInfo.City)
            ' Address1 still reads "1 Main St", so the update did not blank the column it left
            ' unchanged.
            Assert.Equal("1 Main St", business.Main_AddressInfo.Address1)
        End Using
    End Sub
End Class
