''' <summary>
''' The company database as every part uses it: a new file made by MyDatabaseContext.CreateDatabase,
''' then the inserts, updates, deletes and queries LINQ to SQL sends, the bulk copies that post to the
''' ledgers, and the upgrade statements the parts run, all through the SQL CE stand-in.
''' </summary>
Public Class SqlCeDatabaseTests
    Implements IDisposable

    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "sqlce-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connectionString As String

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' Every test goes through a password-protected, pooled connection.
        connectionString = "Data Source=" & IO.Path.Combine(folder, "MyDatabase.sdf") & ";Password=x;Pooling=true;Max Pool Size=100;"
        Using db As New MyDatabaseContext(connectionString)
            ' Each test instance starts from a freshly created database in its own folder.
            db.CreateDatabase()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub CreateDatabase_MakesEveryTableOfTheModel()
        Using db As New MyDatabaseContext(connectionString)
            Assert.True(db.DatabaseExists())
            Dim tables = db.Mapping.GetTables().ToList()
            ' The model maps 78 tables, and each one must exist in the new file.
            Assert.Equal(78, tables.Count)
            For Each table In tables
                ' The query names every mapped column, so a missing table or column fails it.
                Assert.Empty(db.GetTable(table.RowType.Type).Cast(Of Object)())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Insert_ReturnsItsIdentity_UpdateAndDeleteFindTheirRow()
        ' The 535 milliseconds check that the stored date keeps more than whole seconds.
        Dim checkDate As New DateTime(2026, 3, 14, 15, 9, 26, 535)
        Dim firstId, secondId As Long
        Using db As New MyDatabaseContext(connectionString)
            ' The values span decimal, single, boolean and a long beyond the Int32 range,
            ' 9000000000.
            Dim check As New Main_CheckRegister With {.CheckNumber = "1001", .CheckDate = checkDate, .CheckTotalAmount = 1234.56D,
                .PrWeeksWorked = 2.5F, .CheckVoid = False, .GLPosted = True, .CheckType = 3, .IdEmployee = 9000000000L, .MemoCheck = "Rent"}
            db.Main_CheckRegister.InsertOnSubmit(check)
            ' A chart-of-accounts row with the fractional account number 1010.1 is inserted
            ' alongside.
            db.GL_ChartOfAccounts.InsertOnSubmit(New GL_ChartOfAccounts With {.AccountName = "Cash", .AccountNumber = 1010.1, .AccountActive = True})
            db.SubmitChanges()
            firstId = check.Id
            Dim second As New Main_CheckRegister With {.CheckNumber = "1002"}
            db.Main_CheckRegister.InsertOnSubmit(second)
            db.SubmitChanges()
            secondId = second.Id
        End Using
        Assert.True(firstId > 0)
        ' The second check's identity follows the first by one, even though a row of another table
        ' was inserted between them.
        Assert.Equal(firstId + 1, secondId)

        ' UPDATE and DELETE compare every column with the value read, so each must read back as written.
        Using db As New MyDatabaseContext(connectionString)
            Dim check = db.Main_CheckRegister.Single(Function(c) c.Id = firstId)
            Assert.Equal(checkDate, check.CheckDate.Value)
            Assert.Equal(1234.56D, check.CheckTotalAmount.Value)
            Assert.Equal(2.5F, check.PrWeeksWorked.Value)
            Assert.Equal(9000000000L, check.IdEmployee.Value)
            Assert.True(check.GLPosted.Value)
            check.MemoCheck = "Rent March"
            Dim account = db.GL_ChartOfAccounts.Single()
            ' The double 1010.1 must read back exactly.
            Assert.Equal(1010.1, account.AccountNumber.Value)
            account.AccountName = "Cash at bank"
            ' Both edits go in one submit, and a new context reads them back below.
            db.SubmitChanges()
        End Using
        Using db As New MyDatabaseContext(connectionString)
            Dim check = db.Main_CheckRegister.Single(Function(c) c.Id = firstId)
            Assert.Equal("Rent March", check.MemoCheck)
            Assert.Equal("Cash at bank", db.GL_ChartOfAccounts.Single().AccountName)
            db.Main_CheckRegister.DeleteOnSubmit(check)
            db.GL_ChartOfAccounts.DeleteOnSubmit(db.GL_ChartOfAccounts.Single())
            db.SubmitChanges()
        End Using
        Using db As New MyDatabaseContext(connectionString)
            ' Only the second check is left, and the chart of accounts is empty.
            Assert.Equal({secondId}, db.Main_CheckRegister.Select(Function(c) c.Id).ToArray())
            Assert.Empty(db.GL_ChartOfAccounts)
        End Using
    End Sub

    <Fact>
    Public Sub Query_WithTopSkipSubqueriesAndDateParts_GivesTheRightRows()
        Using db As New MyDatabaseContext(connectionString)
            Dim first As New Main_CheckingAccounts With {.BankName = "First Bank"}
            Dim second As New Main_CheckingAccounts With {.BankName = "Second Bank"}
            db.Main_CheckingAccounts.InsertAllOnSubmit({first, second})
            db.SubmitChanges()
            ' Five checks with amounts 100.1, 200.2, 300.3, 400.4 and 500.5; checks 1 to 3 belong
            ' to First Bank, check 4 to Second Bank and check 5 to none.
            Dim dates = {#1/15/2026#, #2/10/2026#, #2/20/2026 4:30:00 PM#, #3/5/2026#, #3/31/2026#}
            For i = 0 To 4
                db.Main_CheckRegister.InsertOnSubmit(New Main_CheckRegister With {.CheckNumber = CStr(i + 1), .CheckDate = dates(i),
                    .CheckTotalAmount = 100.1D * (i + 1), .IdCheckingAccount = If(i < 3, first.Id, If(i = 3, CType(second.Id, Long?), Nothing))})
            Next
            db.SubmitChanges()
        End Using

        Using db As New MyDatabaseContext(connectionString)
            Dim checks = db.Main_CheckRegister
            ' The latest two by date are 3/31 (check 5) and 3/5 (check 4).
            Assert.Equal({"5", "4"}, checks.OrderByDescending(Function(c) c.CheckDate).Take(2).Select(Function(c) c.CheckNumber).ToArray())
            ' Skipping the earliest, check 1, leaves checks 2 and 3 next.
            Assert.Equal({"2", "3"}, checks.OrderBy(Function(c) c.CheckDate).Skip(1).Take(2).Select(Function(c) c.CheckNumber).ToArray())
            Assert.Equal("1", checks.OrderBy(Function(c) c.CheckDate).First().CheckNumber)

            Dim february = checks.Where(Function(c) c.CheckDate.Value.Year = 2026 AndAlso c.CheckDate.Value.Month = 2)
            Assert.Equal({"2", "3"}, february.OrderBy(Function(c) c.Id).Select(Function(c) c.CheckNumber).ToArray())
            ' 200.2 + 300.3 = 500.5 for the two February checks.
            Assert.Equal(500.5D, february.Sum(Function(c) c.CheckTotalAmount).Value)
            ' The Date comparison drops the 4:30 PM time on check 3.
            Assert.Equal({"3"}, checks.Where(Function(c) c.CheckDate.Value.Date = #2/20/2026#).Select(Function(c) c.CheckNumber).ToArray())
            ' Only 3/31 plus 10 days, 4/10, is later than 3/20; 3/5 plus 10 days gives 3/15.
            Assert.Equal({"5"}, checks.Where(Function(c) c.CheckDate.Value.AddDays(10) > #3/20/2026#).Select(Function(c) c.CheckNumber).ToArray())

            ' Subqueries: a count and a latest date per account, and an EXISTS.
            Dim perAccount = (From a In db.Main_CheckingAccounts
                              Order By a.BankName
                              Select a.BankName, Count = a.Main_CheckRegister.Count(),
                                     Latest = db.Main_CheckRegister.Where(Function(c) c.IdCheckingAccount = a.Id).Max(Function(c) c.CheckDate)).ToList()
            ' First Bank has checks 1 to 3, the latest dated 2/20; Second Bank has check 4 alone,
            ' dated 3/5.
            Assert.Equal({"First Bank:3:2026-02-20", "Second Bank:1:2026-03-05"},
                         perAccount.Select(Function(a) a.BankName & ":" & a.Count & ":" & a.Latest.Value.ToString("yyyy-MM-dd")).ToArray())
            ' Only Second Bank holds a check above 350 (400.4); First Bank's largest is 300.3.
            Assert.Equal({"Second Bank"}, db.Main_CheckingAccounts.Where(Function(a) a.Main_CheckRegister.Any(Function(c) c.CheckTotalAmount > 350)).
                                                Select(Function(a) a.BankName).ToArray())
            ' Check 5 has no account, so it alone has no matching checking account.
            Assert.Equal({"5"}, checks.Where(Function(c) Not db.Main_CheckingAccounts.Any(Function(a) a.Id = c.IdCheckingAccount)).
                                   Select(Function(c) c.CheckNumber).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub BulkCopy_LandsEntityListAndDataTableRows()
        ' As AP and GL write their ledgers: a list of entities, over a connection string.
        Dim ledgers As New List(Of GL_Ledger) From {
            New GL_Ledger With {.Id = 500, .CheckNumber = "A1", .TotalAmount = 10.5D, .EntryDate = #1/2/2026#},
            New GL_Ledger With {.CheckNumber = "A2", .TotalAmount = 20.25D}}
        ' A list of entities is written to a table named by string, over the bulk copy's own
        ' connection string.
        Using bulk As New ErikEJ.SqlCe.SqlCeBulkCopy(connectionString, ErikEJ.SqlCe.SqlCeBulkCopyOptions.Default)
            bulk.DestinationTableName = "GL_Ledger"
            bulk.WriteToServer(ledgers)
            bulk.Close()
        End Using

        ' As AR and PR post to GL: a DataTable over a connection opened by the caller, in one batch.
        Dim details As New DataTable()
        ' The column names match those of GL_LedgerDetails.
        details.Columns.Add("Id", GetType(Long))
        details.Columns.Add("Amount", GetType(Decimal))
        details.Columns.Add("Credit", GetType(Boolean))
        details.Columns.Add("IdLedger", GetType(Long))
        details.Rows.Add(7, 10.5D, False, 1)
        details.Rows.Add(8, 10.5D, True, 1)
        ' 20.255 is finer than the column keeps, and below it reads back as 20.26.
        details.Rows.Add(9, 20.255D, True, 2)
        Using connection As New SqlCeConnection(connectionString)
            With New ErikEJ.SqlCe.SqlCeBulkCopy(connection, ErikEJ.SqlCe.SqlCeBulkCopyOptions.Default, Nothing)
                .DestinationTableName = "GL_LedgerDetails"
                ' BatchSize equals the row count, so all three rows go in one batch; a timeout of
                ' 0 sets no limit.
                .BatchSize = details.Rows.Count
                .BulkCopyTimeout = 0
                ' The connection is opened after the bulk copy is built on it but before the
                ' write.
                connection.Open()
                .WriteToServer(details)
                .Close()
            End With
        End Using

        Using db As New MyDatabaseContext(connectionString)
            ' The table numbers the rows; the ids in the source are not kept.
            Assert.Equal({"1:A1:10.50:2026-01-02", "2:A2:20.25:"},
                         db.GL_Ledger.OrderBy(Function(l) l.Id).ToList().Select(Function(l) l.Id & ":" & l.CheckNumber & ":" & l.TotalAmount &
                             ":" & If(l.EntryDate.HasValue, l.EntryDate.Value.ToString("yyyy-MM-dd"), "")).ToArray())
            ' Source ids 7, 8 and 9 come back as 1, 2 and 3, and every amount shows two decimals.
            Assert.Equal({"1:1:10.50:False", "2:1:10.50:True", "3:2:20.26:True"},
                         db.GL_LedgerDetails.OrderBy(Function(d) d.Id).ToList().Select(Function(d) d.Id & ":" & d.IdLedger & ":" & d.Amount & ":" & d.Credit).ToArray())
            ' Ledger 1's only credit detail is the 10.5 row.
            Assert.Equal(10.5D, db.GL_Ledger.Single(Function(l) l.Id = 1).GL_LedgerDetails.Where(Function(d) d.Credit = True).Sum(Function(d) d.Amount).Value)
        End Using
    End Sub

    <Fact>
    Public Sub UpgradeStatements_AddColumns_WidenAColumn_AndRestartAnIdentity()
        Using db As New MyDatabaseContext(connectionString)
            ' A detail row with quantity 2 and amount 9.99 exists before the column is widened,
            ' and three AP ledger rows take ids 1 to 3.
            db.AR_InvoiceDetails.InsertOnSubmit(New AR_InvoiceDetails With {.EntryType = "I", .Quantity = 2, .Amount = 9.99D})
            For i = 1 To 3
                db.AP_Ledger.InsertOnSubmit(New AP_Ledger With {.InvoiceNum = "OLD" & i, .Balance = i})
            Next
            db.SubmitChanges()

            ' AR's and PR's upgrades: columns added one or several at a time, one with a default, and a
            ' column widened with its rows kept.
            db.ExecuteCommand("ALTER TABLE AR_Invoices ADD PriceLevelID int NULL DEFAULT ((1))")
            ' Two columns are added in one statement, neither with a default.
            db.ExecuteCommand("ALTER TABLE AR_Invoices ADD ReportAllocatedTip BIT, Box14Other1Code nvarchar(255)")
            ' Quantity is widened to three decimal places, and the existing row is kept.
            db.ExecuteCommand("ALTER TABLE AR_InvoiceDetails ALTER COLUMN Quantity decimal(18, 3) NULL")
            ' This invoice is inserted after the columns are added, so PriceLevelID takes its
            ' default.
            db.AR_Invoices.InsertOnSubmit(New AR_Invoices With {.InvoiceNumber = "INV-1", .InvoiceDate = #12/14/2026#})
            ' ToList reads the rows so each can be deleted, which leaves the table empty before
            ' its identity restarts.
            db.AP_Ledger.DeleteAllOnSubmit(db.AP_Ledger.ToList())
            db.SubmitChanges()
        End Using

        Using connection As New SqlCeConnection(connectionString)
            connection.Open()
            ' AP's reset before it writes its ledger again: numbering starts over at 1.
            Call New SqlCeCommand("Alter Table AP_Ledger Alter Column Id Int Identity(1,1)", connection).ExecuteNonQuery()

            Dim invoices As New DataTable()
            Dim command As New SqlCeCommand("SELECT PriceLevelID, ReportAllocatedTip, Box14Other1Code, InvoiceDate FROM AR_Invoices WHERE InvoiceNumber = @number", connection)
            ' The lower-case "inv-1" still finds "INV-1", so the comparison ignores case.
            command.Parameters.AddWithValue("@number", "inv-1")
            invoices.Load(command.ExecuteReader())
            Assert.Equal(1, invoices.Rows.Count)
            ' The default of 1 filled the column, ReportAllocatedTip stayed null and the date
            ' reads back unchanged.
            Assert.Equal(Of Object)(1, invoices.Rows(0)("PriceLevelID"))
            Assert.True(IsDBNull(invoices.Rows(0)("ReportAllocatedTip")))
            Assert.Equal(Of Object)(#12/14/2026#, invoices.Rows(0)("InvoiceDate"))

            Dim reader = New SqlCeCommand("SELECT Quantity, Amount FROM AR_InvoiceDetails", connection).ExecuteReader()
            Assert.True(reader.Read())
            ' Quantity 2 survives the change to decimal(18, 3) and reads back as a decimal.
            Assert.Equal(Of Object)(2D, reader("Quantity"))
            Assert.Equal(Of Object)(9.99D, reader("Amount"))
            reader.Close()
        End Using

        Using db As New MyDatabaseContext(connectionString)
            Dim ledger As New AP_Ledger With {.InvoiceNum = "NEW1"}
            db.AP_Ledger.InsertOnSubmit(ledger)
            db.SubmitChanges()
            ' The first row written after the reset gets Id 1, even though ids 1 to 3 were used
            ' before.
            Assert.Equal(1L, ledger.Id)
        End Using
        Using connection As New SqlCeConnection(connectionString)
            connection.Open()
            ' IDENT_CURRENT agrees that the last identity given out is 1.
            Assert.Equal(Of Object)(1L, New SqlCeCommand("select CAST(IDENT_CURRENT('AP_Ledger') as bigint);", connection).ExecuteScalar())
        End Using
    End Sub

End Class
