' Two screen-level tests of receivables, each run on a new Company instance that is disposed after
' the test. The first builds a recurring charge with two item lines around a subtotal row. It
' records the three amount boxes and saves the charge, then posts it through the posting screen
' and compares the stored charge total with the total of the invoice the posting makes. The second
' seeds an open prepayment, opens it for applying and captures the customer block shown. It then
' applies the prepayment to an 80.00 invoice through a simulated click and checks the balances
' left in the database.
Imports System.Reflection

''' <summary>
''' A recurring charge's subtotal row is not counted again in its total, and the payment
''' screen lists a customer whose address has no second line.
''' </summary>
<Collection("AR")>
Public Class RecurringSubtotalAndPaymentAddressTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub RecurringCharges_Add_WithASubtotalRow_TotalsTheLinesOnce_AsDoesTheInvoiceItsPostingMakes()
        co.AddCustomer("C100", "Acme Corp")
        Dim shown As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnRecurringCharges),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_RecurringCharges)(Sub(f)
                                                          f.txtDescription.Text = "Monthly service"
                                                          Company.Pick(f.cmbCustomerCode, "C100")
                                                          ' Row 1 gets quantity 2 in column 0 and item WIDGET
                                                          ' in column 1; no price is typed for it.
                                                          Company.Type(f.fgRecChargesDetails, 1, 0, "2")
                                                          Company.Type(f.fgRecChargesDetails, 1, 1, "WIDGET")
                                                          ' The line menu's Create Subtotal, then Create Line.
                                                          GetType(AR_RecurringCharges).GetMethod("AddSubtotal_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)
                                                          f.fgRecChargesDetails.Rows.Add()
                                                          Company.Type(f.fgRecChargesDetails, 3, 0, "1")
                                                          Company.Type(f.fgRecChargesDetails, 3, 1, "SVC")
                                                          ' Row 3 is quantity 1 of SVC, with 10 typed in
                                                          ' column 3.
                                                          Company.Type(f.fgRecChargesDetails, 3, 3, "10")
                                                          ' The three boxes are read while the screen is still
                                                          ' open, before Save.
                                                          shown = f.txtTotalAmount.Text & " " & f.txtSalesTax.Text & " " & f.txtSubtotal.Text
                                                          f.btnSave.PerformClick()
                                                      End Sub),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.Close()))
        co.Driving(Sub() co.Press(co.Main.RibbonButton30),
                   Company.On(Of AR_PostRecurringCharges)(Sub(f)
                                                              f.txtStartingInvoiceNum.Text = "3001"
                                                              ' Ticks the first charge in the list so Post has one
                                                              ' to post, numbered from 3001.
                                                              JobTests.Check(f.fgRecCharges, 1, 1)
                                                              f.btnPost.PerformClick()
                                                          End Sub))
        ' Exactly one message, the success notice; any warning shown along the way would fail
        ' this.
        Assert.Equal({"Recurring charges have been posted."}, co.Messages.ToArray)
        ' The boxes read 60.00, 4.00 and 64.00 in that order, and 60 + 4 = 64 is also the stored
        ' total below; a subtotal row counted as another line would change these fixed figures.
        Assert.Equal("60.00 4.00 64.00", shown)
        Using db = co.Db()
            Assert.Equal(64D, CDec(db.AR_RecurringChargesInfo.Single().TotalAmount))
            ' The posted invoice carries the same 64 as the charge it came from.
            Assert.Equal(64D, CDec(db.AR_Invoices.Single().TotalAmount))
        End Using
    End Sub

    <Fact>
    Public Sub Payment_ForACustomerWithNoSecondAddressLine_ListsTheCustomer_AndAppliesThePayment()
        ' The customer helper gives only Address1 (Address2 stays null).
        Dim id = co.AddCustomer("C400", "Oak Farm")
        Dim invoice = co.AddInvoice(id, "1001", Today, 80D)
        Using db = co.Db()
            Dim payment As New AR_Payments With {.CustomerID = id, .PaymentAmount = 50D, .PaymentDate = Today, .PaymentCheckNumber = "888", .PaymentUsed = False, .GLPosted = False}
            ' A type-2 detail of 50.00, marked open and tied to no invoice, is the prepayment to
            ' apply.
            payment.AR_PaymentDetails.Add(New AR_PaymentDetails With {.PaymentType = 2, .PaymentAmount = 50D, .OpenPayment = True})
            db.AR_Payments.InsertOnSubmit(payment)
            db.SubmitChanges()
        End Using
        Dim listed As New List(Of String)
        Dim shown As String() = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f)
                                                               ' The last payment row is selected and opened for
                                                               ' viewing and applying.
                                                               f.fgrPayments.Select(f.fgrPayments.Rows.Count - 1, 2)
                                                               f.btnViewApply.PerformClick()
                                                           End Sub),
                   Company.On(Of AR_Payment)(Sub(f)
                                                 listed.Add(f.txtCustomerName.Text)
                                                 listed.AddRange(f.lbCustomerData.Items.Cast(Of String))
                                                 ' A click on the prepayment line picks it for applying.
                                                 Dim grid = f.fgPayments
                                                 ' Scans the grid's pixels one row at a time for the
                                                 ' first point whose hit test lands on row 1, column
                                                 ' 2, so the click reaches the prepayment line
                                                 ' whatever the grid's layout.
                                                 Dim at = (From y In Enumerable.Range(0, grid.Height) From x In Enumerable.Range(0, grid.Width)
                                                           Let hit = grid.HitTest(x, y) Where hit.Row = 1 AndAlso hit.Column = 2).First()
                                                 ' OnMouseDown is protected on Control, so reflection
                                                 ' raises it with a single left click at that point.
                                                 GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, at.x, at.y, 0)})
                                                 ' Ticks the invoice row to receive the payment.
                                                 JobTests.Check(f.fgInvoices, 1, 1)
                                                 f.btnSave.PerformClick()
                                                 ' (Closing the screen, under Mono, validates its empty Amount to Apply box.)
                                                 shown = co.Messages.ToArray
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f) f.Close()))
        Assert.Empty(shown)
        ' The fourth line is empty where Address2 would be, and the last line joins city, state
        ' and zip with spaces.
        Assert.Equal({"Oak Farm", "Mailing Address", "1 Elm St", "", "Peoria IL 61602"}, listed.Take(5).ToArray)
        Using db = co.Db()
            ' 80 - 50 = 30 is left on the invoice.
            Assert.Equal(30D, CDec(db.AR_Invoices.Single().BalanceDue))
            ' A detail now ties the full 50 to the invoice, and the payment is marked used.
            Assert.Equal(50D, CDec(db.AR_PaymentDetails.Single(Function(d) d.InvoiceID = invoice).PaymentAmount))
            Assert.True(db.AR_Payments.Single().PaymentUsed)
        End Using
    End Sub
End Class
