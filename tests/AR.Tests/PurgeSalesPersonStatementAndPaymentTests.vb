''' <summary>
''' The purge keeps invoices dated after its as-of date, a sales person's edits are saved
''' when the state was cleared, a statement carries its running balance to the next page, and a
''' deleted payment gives each credit it drew on back its own amount.
''' </summary>
<Collection("AR")>
Public Class PurgeSalesPersonStatementAndPaymentTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub Purge_AsOfADate_KeepsTheClosedInvoicesDatedAfterIt()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' Invoice 1001 is dated 30 days back and 1002 two days back, so with the as-of date set 10
        ' days back at the purge, only 1001 falls on or before that date.
        co.AddInvoice(id, "1001", Today.AddDays(-30), 80D)
        co.AddInvoice(id, "1002", Today.AddDays(-2), 50D)
        ' Both invoices are marked fully paid and closed, so the as-of date is the only thing that
        ' sets them apart for the purge.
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
            ' Only 1002, dated after the as-of date, may remain; an empty list would mean the date
            ' was ignored, and both numbers would mean nothing was purged.
            Assert.Equal({"1002"}, db.AR_Invoices.Select(Function(i) i.InvoiceNumber).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub SalesPeople_Update_WithTheStateCleared_SavesTheEdits()
        Using db = co.Db()
            ' The sales person is saved with State "IL", so the test can see the cleared state
            ' written over it.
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
                                                                ' The screen is closed here only if saving left it
                                                                ' open.
                                                                If f.Visible Then f.Close()
                                                            End Sub),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.Close()))
        ' The update failure message must not appear, and the reload below shows that both the new
        ' last name and the empty state reached the database.
        Assert.DoesNotContain("Can't Update Sales Person!", co.Messages)
        Using db = co.Db()
            Assert.Equal("Jones", db.AR_SalesPeople.Single().LName)
            ' The cleared combo box is stored as an empty string, not left as "IL".
            Assert.Equal("", db.AR_SalesPeople.Single().Main_AddressInfo.State)
        End Using
    End Sub

    <Fact>
    Public Sub Statements_Print_OfMoreRowsThanAPageHolds_CarriesTheRunningBalanceForward()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' Twenty-three invoices of 10.00, numbered 2000 to 2022 and dated from 22 days back up to
        ' today, come to 230.00 in all.
        For k = 0 To 22
            co.AddInvoice(id, CStr(2000 + k), Today.AddDays(k - 22), 10D)
        Next
        Dim text As String = Nothing
        co.Driving(Sub() co.Press(co.Main.RibbonButton29),
                   Company.On(Of AR_Statements)(Sub(f)
                                                    ' A from-date one month back takes in every invoice
                                                    ' added above.
                                                    f.dpFromDate.Value = Today.AddMonths(-1)
                                                    f.btnPrint.PerformClick()
                                                End Sub),
                   Company.On(Of AR_PdfView)(Sub(f)
                                                 ' Backslashes in the file path are turned into
                                                 ' forward slashes before the PDF text is read.
                                                 text = Company.PdfText(f.fileName.Replace("\", "/"))
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_Statements)(Sub(f) f.Close()))
        ' A page holds 21 rows of 10.00, so 210.00 is carried to the second page.
        Assert.Matches("BALANCE CARRIED FORWARD ===> +\$210\.00", text)
        ' The carried amount also appears as a plain dollar figure, with a space after the sign.
        Assert.Contains("$ 210.00", text)
    End Sub

    <Fact>
    Public Sub Payments_Delete_OfAPaymentDrawingOnTwoCredits_GivesEachCreditBackItsOwnAmount()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Using db = co.Db()
            ' Each credit has already been drawn down, 100 to 70 and 50 to 30, so 30 and 20 of
            ' them were used.
            Dim first As New AR_Credits With {.CustomerID = id, .CreditAmount = 100D, .CreditCurrentBalance = 70D, .CreditDate = Today, .CreditTypeInfo = 0}
            Dim second As New AR_Credits With {.CustomerID = id, .CreditAmount = 50D, .CreditCurrentBalance = 30D, .CreditDate = Today, .CreditTypeInfo = 0}
            Dim payment As New AR_Payments With {.CustomerID = id, .PaymentAmount = 50D, .PaymentDate = Today, .PaymentCheckNumber = "901", .PaymentUsed = False, .GLPosted = False}
            ' The payment's two type-3 details, 30 and 20, add up to its 50 and match what each
            ' credit lost.
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 3, .PaymentAmount = 30D})
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 3, .PaymentAmount = 20D})
            db.AR_Credits.InsertOnSubmit(first)
            db.AR_Credits.InsertOnSubmit(second)
            db.AR_Payments.InsertOnSubmit(payment)
            ' This first submit gives the payment its Id, which the credit details below need
            ' before they can refer to it.
            db.SubmitChanges()
            ' Each credit detail records the part drawn from that credit and names the payment by
            ' its Id as text, tying the draw back to the payment.
            first.AR_CreditDetails.Add(New AR_CreditDetails With {.Amount = 30D, .Date = Today, .PaymentPostID = CStr(payment.Id)})
            second.AR_CreditDetails.Add(New AR_CreditDetails With {.Amount = 20D, .Date = Today, .PaymentPostID = CStr(payment.Id)})
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f)
                                                               f.rbShowAll.Checked = True
                                                               ' With Show All checked, the last grid row, column
                                                               ' 2, is selected before Delete.
                                                               f.fgrPayments.Select(f.fgrPayments.Rows.Count - 1, 2)
                                                               f.btnDelete.PerformClick()
                                                               f.Close()
                                                           End Sub))
        Using db = co.Db()
            Assert.Empty(db.AR_Payments)
            Assert.Empty(db.AR_CreditDetails)
            ' Ordered by Id, the first credit goes 70 + 30 = 100 and the second 30 + 20 = 50;
            ' swapped amounts would give 90 and 60 and fail here.
            Assert.Equal({100D, 50D}, db.AR_Credits.OrderBy(Function(c) c.Id).Select(Function(c) CDec(c.CreditCurrentBalance)).ToArray)
        End Using
    End Sub
End Class
