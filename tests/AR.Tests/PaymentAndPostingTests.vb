' Drives the accounts receivable forms end to end against a fresh company database and checks what
' they store. Each test first seeds rows directly through a db context. It then hands co.Driving a
' starting action plus handlers for the forms that open, which press buttons, fill fields and tick
' grid cells as a user would. Finally it reopens the database, or reads co.Messages, to assert
' balances, ledger lines and stored values. ClickLine sends a real left mouse-down to a payment
' grid row, where selecting the row in code is not used.
Imports System.Reflection

''' <summary>
''' Amounts a payment applies and posts, a customer's credit limit, and a recurring
''' charge posted after a refused first try.
''' </summary>
<Collection("AR")>
Public Class PaymentAndPostingTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test works on its own Company,
    ''' which Dispose releases afterwards.
    ''' </summary>
    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A left click on a payment line, which picks it for applying.</summary>
    Private Shared Sub ClickLine(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer)
        ' Scans every pixel of the grid until HitTest lands in the given row and column 2. First
        ' throws if no such point exists, so the row must be visible in the grid's current area.
        Dim at = (From y In Enumerable.Range(0, grid.Height) From x In Enumerable.Range(0, grid.Width)
                  Let hit = grid.HitTest(x, y) Where hit.Row = row AndAlso hit.Column = 2).First()
        ' OnMouseDown is protected, so it is reached through reflection. Invoking Control's method
        ' on the grid still runs the grid's own override, with a single left click at the found
        ' point.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, at.x, at.y, 0)})
    End Sub

    <Fact>
    Public Sub Payment_PickingAnotherPrepaymentLine_GivesBackWhatTheFirstApplied()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today.AddDays(-1), 80D)
        Dim second = co.AddInvoice(id, "1002", Today, 80D)
        Using db = co.Db()
            ' A payment of 100 split into two open lines of 50 with PaymentType 2. Neither line is
            ' tied to an invoice yet; these are the prepayment lines the form applies.
            Dim payment As New AR_Payments With {.CustomerID = id, .PaymentAmount = 100D, .PaymentDate = Today, .PaymentCheckNumber = "888", .PaymentUsed = False, .GLPosted = False}
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 2, .PaymentAmount = 50D, .OpenPayment = True})
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 2, .PaymentAmount = 50D, .OpenPayment = True})
            db.AR_Payments.InsertOnSubmit(payment)
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f)
                                                               ' Rows.Count - 1 is the last row, which holds the
                                                               ' one payment inserted above.
                                                               f.fgrPayments.Select(f.fgrPayments.Rows.Count - 1, 2)
                                                               f.btnViewApply.PerformClick()
                                                           End Sub),
                   Company.On(Of AR_Payment)(Sub(f)
                                                 ' The first line's 50 goes on invoice 1001; then the second line is picked
                                                 ' and its 50 goes on invoice 1002 alone.
                                                 ClickLine(f.fgPayments, 1)
                                                 JobTests.Check(f.fgInvoices, 1, 1)
                                                 ClickLine(f.fgPayments, 2)
                                                 JobTests.Check(f.fgInvoices, 2, 1)
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f) f.Close()))
        Using db = co.Db()
            Assert.Equal(30D, CDec(db.AR_Invoices.Single(Function(i) i.Id = second).BalanceDue))
            Assert.Equal(80D, CDec(db.AR_Invoices.Single(Function(i) i.InvoiceNumber = "1001").BalanceDue))
            Assert.Equal(50D, CDec(db.AR_PaymentDetails.Single(Function(d) d.InvoiceID = second).PaymentAmount))
        End Using
    End Sub

    <Fact>
    Public Sub PostToGL_DetailPosting_PostsEachInvoiceLineOfAPaymentOnce()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Dim first = co.AddInvoice(id, "1001", Today, 60D)
        Dim second = co.AddInvoice(id, "1002", Today, 40D)
        Using db = co.Db()
            ' Both lines are already tied to invoices, 60 + 40 = 100, with GLPosted False so the
            ' test can see posting set it.
            Dim payment As New AR_Payments With {.CustomerID = id, .PaymentAmount = 100D, .PaymentDate = Today, .PaymentCheckNumber = "777", .PaymentUsed = True, .GLPosted = False}
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 0, .PaymentAmount = 60D, .InvoiceID = first})
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 0, .PaymentAmount = 40D, .InvoiceID = second})
            db.AR_Payments.InsertOnSubmit(payment)
            ' Every AR_AccountsGL row carries the same debit 1 and credit 2 pair. The account
            ' assertion therefore holds whichever of Ids 1 to 10 the posting reads.
            For i = 1 To 10
                db.AR_AccountsGL.InsertOnSubmit(New AR_AccountsGL With {.Id = i, .Debit = 1, .Credit = 2})
            Next
            db.SubmitChanges()
        End Using
        ' Shared settings read by the posting form, set before it opens: index posting method 1,
        ' and deposits not posted separately.
        Utility.g_intDefaultIndexPostingMethod_Setup = 1
        Utility.g_blnPostDepositsSeparate_Setup = False
        co.Driving(Sub() co.Press(co.Main.rbtnPostToGL),
                   Company.On(Of AR_PostingToGL)(Sub(f)
                                                     f.btnLoadEntries.PerformClick()
                                                     f.btnPost.PerformClick()
                                                 End Sub),
                   Company.On(Of AR_ReportC1PrintDocument)(Sub(f) f.Close()),
                   Company.On(Of AR_PostingToGL)(Sub(f) f.Close()))
        Using db = co.Db()
            Assert.True(db.AR_Payments.Single().GLPosted)
            Dim lines = db.GL_LedgerDetails.ToList
            ' Exactly two ledger lines are expected, for accounts 1 and 2, each of 100. The 60 and
            ' 40 invoice lines add up once per side; posting them twice would give 200 or four
            ' lines.
            Assert.Equal({1L, 2L}, lines.Select(Function(l) l.idAccount.Value).OrderBy(Function(a) a).ToArray)
            Assert.All(lines, Sub(l) Assert.Equal(100D, CDec(l.Amount)))
        End Using
    End Sub

    <Fact>
    Public Sub Customers_Add_KeepsACreditLimitTypedAsCurrency()
        co.Driving(Sub() co.Press(co.Main.rbtnCustomers),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_CustomerInformation)(Sub(f)
                                                             f.txtCustomerCode.Text = "C300"
                                                             f.txtCustomerName.Text = "Cedar Shop"
                                                             f.txtAddress1.Text = "3 Pine Rd"
                                                             f.txtCity.Text = "Joliet"
                                                             f.cmbState.SelectedItem = "IL"
                                                             f.txtZip.Text = "60431"
                                                             f.mtxtPhone.Text = "8155550123"
                                                             ' The limit is typed with a currency sign and a
                                                             ' thousands separator, and the assertion below
                                                             ' expects it stored as the number 1500.
                                                             f.txtCreditLimit.Text = "$1,500.00"
                                                             f.btnSave.PerformClick()
                                                         End Sub),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.Close()))
        Using db = co.Db()
            Assert.Equal(1500D, CDec(db.AR_Customers.Single(Function(x) x.CustomerCode = "C300").CreditLimit))
        End Using
    End Sub

    <Fact>
    Public Sub PostRecurringCharges_AfterARefusedTryAndUnticking_AsksAndPostsEveryCharge()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Using db = co.Db()
            Dim charge As New AR_RecurringChargesInfo With {.CustomerID = id, .RecurringDescription = "Monthly service", .TotalAmount = 40D, .TaxRate = 0,
                                                              .TaxSalesAmount = 0, .FreightAmount = 0, .SalesTaxStatus = 0, .CreateDate = Today}
            ' A single detail line of 1 x 40 = 40, matching TotalAmount with no tax or freight.
            charge.AR_RecurringChargesDetails.Add(New AR_RecurringChargesDetails With {.EntryType = "1", .SalesItemID = 2, .Description = "Service hour", .QtyDecimal = 1, .UnitPrice = 40D, .Amount = 40D, .Taxable = False})
            db.AR_RecurringChargesInfo.InsertOnSubmit(charge)
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.RibbonButton30),
                   Company.On(Of AR_PostRecurringCharges)(Sub(f)
                                                              ' Ticked, but refused for the missing starting number.
                                                              f.txtStartingInvoiceNum.Text = ""
                                                              JobTests.Check(f.fgRecCharges, 1, 1)
                                                              f.btnPost.PerformClick()
                                                              ' The same cell is checked a second time after the
                                                              ' refusal, which the test name calls unticking. The
                                                              ' second Post therefore finds no charge selected.
                                                              JobTests.Check(f.fgRecCharges, 1, 1)
                                                              f.txtStartingInvoiceNum.Text = "3001"
                                                              f.btnPost.PerformClick()
                                                          End Sub))
        ' Messages(1) must be this prompt about no selected charges. The run then posts the only
        ' listed charge as one invoice, numbered from the starting value 3001.
        Assert.Equal("No charges are selected. Do you want to post all listed charges?", co.Messages(1))
        Using db = co.Db()
            Assert.Equal("3001", db.AR_Invoices.Single().InvoiceNumber)
        End Using
    End Sub
End Class
