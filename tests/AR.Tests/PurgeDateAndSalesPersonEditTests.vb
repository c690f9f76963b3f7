''' <summary>
''' Issue 51: the purge keeps invoices dated after its as-of date, and a sales person's edits are
''' saved when the state was cleared.
''' </summary>
<Collection("AR")>
Public Class PurgeDateAndSalesPersonEditTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub Purge_AsOfADate_KeepsTheClosedInvoicesDatedAfterIt()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today.AddDays(-30), 80D)
        co.AddInvoice(id, "1002", Today.AddDays(-2), 50D)
        Using db = co.Db()
            For Each inv In db.AR_Invoices
                inv.BalanceDue = 0
                inv.Closed = True
            Next
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.RibbonButton35),
                   Company.On(Of AR_Purge)(Sub(f)
                                               f.dpPurgeAsOfDate.Value = Today.AddDays(-10)
                                               Company.Pick(f.cmbCustomerCode, "C100")
                                               f.btnPurge.PerformClick()
                                               f.Close()
                                           End Sub))
        Using db = co.Db()
            Assert.Equal({"1002"}, db.AR_Invoices.Select(Function(i) i.InvoiceNumber).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub SalesPeople_Update_WithTheStateCleared_SavesTheEdits()
        Using db = co.Db()
            db.AR_SalesPeople.InsertOnSubmit(New AR_SalesPeople With {.SalesPersonID = "SP1", .FName = "Sally", .MName = "", .LName = "Seller", .CreateDate = Today,
                                                                      .Main_AddressInfo = New Main_AddressInfo With {.Address1 = "9 Market St", .Address2 = "", .City = "Peoria", .State = "IL", .Zip = "61602", .Phone = "", .Fax = "", .Email = ""}})
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.rbtnSalesPeople),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnUpdate.PerformClick()),
                   Company.On(Of AR_SalesPeopleInformation)(Sub(f)
                                                                ' The user clears the state, as a state not in the list is on loading.
                                                                f.cmbState.SelectedIndex = -1
                                                                f.txtLastName.Text = "Jones"
                                                                f.btnSave.PerformClick()
                                                                If f.Visible Then f.Close()
                                                            End Sub),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.Close()))
        Assert.DoesNotContain("Can't Update Sales Person!", co.Messages)
        Using db = co.Db()
            Assert.Equal("Jones", db.AR_SalesPeople.Single().LName)
            Assert.Equal("", db.AR_SalesPeople.Single().Main_AddressInfo.State)
        End Using
    End Sub
End Class
