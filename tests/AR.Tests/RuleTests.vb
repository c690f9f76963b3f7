' Tests of refusals and guard rules in receivables, each run on a new Company instance. Most tests
' seed a customer or an invoice, press a button on the main form and handle each form that opens
' in turn. They then check both the messages collected and the rows left in the database, so a
' refusal is judged by what it says and by what it leaves behind. Answers to confirmation
' questions are set beforehand, as one reply or as a queue for several. Two tests bypass the
' screens: one calls the invoice number lookup directly, and one starts a second main form from an
' array of start-up arguments after editing the company's setup file.
Imports System.IO

''' <summary>
''' The rules and error paths the jobs rest on: what is refused and what a refusal leaves behind.
''' </summary>
<Collection("AR")>
Public Class RuleTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub Invoice_WithoutACustomer_IsRefusedAndNothingIsSaved()
        co.AddCustomer("C100", "Acme Corp")
        co.Driving(Sub() co.Press(co.Main.rbtnInvoices),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_Invoice)(Sub(f)
                                                 f.txtInvoiceNumber.Text = "5001"
                                                 ' Only an invoice number and one line item are
                                                 ' filled in; no customer is picked.
                                                 Company.Type(f.fgInvoiceDetails, 1, 1, "SVC")
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f) f.Close()))
        ' The single message is the customer refusal, and no row reaches AR_Invoices.
        Assert.Equal({"Select a valid customer code from the list."}, co.Messages.ToArray)
        Using db = co.Db()
            Assert.Empty(db.AR_Invoices)
        End Using
    End Sub

    <Fact>
    Public Sub InvoiceList_OpensAnInvoicePostedToGLReadOnly_AndAnOpenOneForUpdate()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Dim posted = co.AddInvoice(id, "1001", Today, 80D)
        ' The one invoice is marked as posted to G/L before the list is opened.
        Using db = co.Db()
            db.AR_Invoices.Single().GLPosted = True
            db.SubmitChanges()
        End Using
        Dim shown As New List(Of AME_Status)
        co.Driving(Sub() co.Press(co.Main.rbtnInvoices),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f)
                                                               ' Both opens select the same cell, row 2, column 2,
                                                               ' so only the posted flag differs between them.
                                                               f.fgInvoices.Select(2, 2)
                                                               f.btnUpdateView.PerformClick()
                                                           End Sub),
                   Company.On(Of AR_Invoice)(Sub(f)
                                                 shown.Add(f.m_MyStatus)
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f)
                                                               Using db = co.Db()
                                                                   db.AR_Invoices.Single().GLPosted = False
                                                                   db.SubmitChanges()
                                                               End Using
                                                               ' Switching to Unpaid and back to All has the list
                                                               ' read again after the flag was cleared in the
                                                               ' database.
                                                               f.rbShowUnpaid.Checked = True
                                                               f.rbShowAll.Checked = True
                                                               f.fgInvoices.Select(2, 2)
                                                               f.btnUpdateView.PerformClick()
                                                           End Sub),
                   Company.On(Of AR_Invoice)(Sub(f)
                                                 shown.Add(f.m_MyStatus)
                                                 f.Close()
                                             End Sub),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f) f.Close()))
        ' The posted invoice opened in View status and the unposted one in Update status, in that
        ' order.
        Assert.Equal({AME_Status._View, AME_Status._Update}, shown.ToArray)
    End Sub

    <Fact>
    Public Sub PostToGL_WithoutMappedAccounts_SendsTheUserToTheAccountMapping()
        co.AddInvoice(co.AddCustomer("C100", "Acme Corp"), "1001", Today, 80D)
        ' Posting method index 0 is set directly, and no AR_AccountsGL rows exist in this test, so
        ' the mapping check is what fails.
        Utility.g_intDefaultIndexPostingMethod_Setup = 0
        co.Driving(Sub() co.Press(co.Main.rbtnPostToGL),
                   Company.On(Of AR_GL_Accounts)(Sub(f) f.Close()))
        ' The refusal leaves no ledger entry and the invoice still unposted.
        Assert.Equal({"Some G/L accounts are not valid. Please check the G/L account mapping."}, co.Messages.ToArray)
        Using db = co.Db()
            Assert.Empty(db.GL_Ledger)
            Assert.False(db.AR_Invoices.Single().GLPosted)
        End Using
    End Sub

    <Fact>
    Public Sub PostToGL_AfterAnotherProgramsEntries_HangsItsLinesOnItsOwnEntry()
        co.AddInvoice(co.AddCustomer("C100", "Acme Corp"), "1001", Today, 80D)
        Using db = co.Db()
            ' A ledger entry with a total of 5 and one detail already exists, so the entry the
            ' posting makes does not get the first id.
            Dim other As New GL_Ledger With {.EntryDate = Today, .TotalAmount = 5D}
            other.GL_LedgerDetails.Add(New GL_LedgerDetails With {.Amount = 5D, .Credit = False, .idAccount = 1})
            db.GL_Ledger.InsertOnSubmit(other)
            ' Ten mapping rows, ids 1 to 10, each with debit 2 and credit 4.
            For i = 1 To 10
                db.AR_AccountsGL.InsertOnSubmit(New AR_AccountsGL With {.Id = i, .Debit = 2, .Credit = 4})
            Next
            db.SubmitChanges()
        End Using
        Utility.g_intDefaultIndexPostingMethod_Setup = 0
        co.Driving(Sub() co.Press(co.Main.rbtnPostToGL),
                   Company.On(Of AR_PostingToGL)(Sub(f)
                                                     f.btnLoadEntries.PerformClick()
                                                     f.btnPost.PerformClick()
                                                 End Sub),
                   Company.On(Of AR_ReportC1PrintDocument)(Sub(f) f.Close()),
                   Company.On(Of AR_PostingToGL)(Sub(f) f.Close()))
        Using db = co.Db()
            ' The new entry is found by its 80 total, which the existing entry of 5 can't match.
            Dim posted = db.GL_Ledger.Single(Function(l) l.TotalAmount = 80D)
            ' Exactly two detail lines must point at the new entry's own id.
            Assert.Equal(2, db.GL_LedgerDetails.Count(Function(d) d.IdLedger = posted.Id))
        End Using
    End Sub

    <Fact>
    Public Sub PostToGL_BeforeAPostingMethodIsChosen_SendsTheUserToSetup()
        ' Nothing is set up in this test, so posting stops before any account check and opens the
        ' setup screen.
        co.Driving(Sub() co.Press(co.Main.rbtnPostToGL),
                   Company.On(Of AR_SetupInformation)(Sub(f) f.Close()))
        Assert.Equal({"The G/L accounts for posting do not exist. Please set them up first."}, co.Messages.ToArray)
    End Sub

    <Fact>
    Public Sub LateCharges_WithoutADayCount_AreRefused()
        ' A 200.00 invoice dated 60 days back is seeded.
        co.AddInvoice(co.AddCustomer("C100", "Acme Corp"), "1001", Today.AddDays(-60), 200D)
        co.Driving(Sub() co.Press(co.Main.rbtnCalculateLateCharges),
                   Company.On(Of AR_CalculateLateCharges)(Sub(f)
                                                              f.txtNextInvoiceNumber.Text = "9001"
                                                              ' A rate and a next invoice number are given, but no
                                                              ' day count.
                                                              f.txtLateChargeRate.Text = "1.5"
                                                              f.btnAdd.PerformClick()
                                                              f.Close()
                                                          End Sub))
        Assert.Single(co.Messages)
        ' The one message starts with the day-count refusal, and no late-charge invoice is added
        ' beside the seeded one.
        Assert.StartsWith("You would have to select number of days", co.Messages(0))
        Using db = co.Db()
            Assert.Single(db.AR_Invoices)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_CancelledAtTheConfirmation_KeepsTheRecord()
        co.AddCustomer("C100", "Acme Corp")
        ' Every confirmation is answered with Cancel.
        co.Reply = DialogResult.Cancel
        co.Driving(Sub() co.Press(co.Main.rbtnCustomers),
                   Company.On(Of AR_ActivitiesForm)(Sub(f)
                                                        f.btnDelete.PerformClick()
                                                        f.Close()
                                                    End Sub))
        ' The single message is the confirmation itself, and the customer row stays.
        Assert.Single(co.Messages)
        Using db = co.Db()
            Assert.Single(db.AR_Customers)
        End Using
    End Sub

    <Fact>
    Public Sub Purge_DeclinedAtTheSecondQuestion_RemovesNothing()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today, 80D)
        Using db = co.Db()
            Dim inv = db.AR_Invoices.Single()
            inv.BalanceDue = 0
            inv.Closed = True
            db.SubmitChanges()
        End Using
        ' The queued replies answer the two questions in order: OK to the first, Cancel to the
        ' second.
        co.Replies.Enqueue(DialogResult.OK)
        co.Replies.Enqueue(DialogResult.Cancel)
        co.Driving(Sub() co.Press(co.Main.RibbonButton35),
                   Company.On(Of AR_Purge)(Sub(f)
                                               Company.Pick(f.cmbCustomerCode, "C100")
                                               f.btnPurge.PerformClick()
                                               f.Close()
                                           End Sub))
        ' Both questions were asked, in this order, and nothing else was shown.
        Assert.Equal({"PURGE Customer Info?", "ARE YOU SURE to PURGE?"}, co.Messages.ToArray)
        Using db = co.Db()
            ' The closed, paid invoice dated today survives the cancelled purge.
            Assert.Single(db.AR_Invoices)
        End Using
    End Sub

    <Fact>
    Public Sub FixIt_MergesTheTickedCustomersThatShareACode()
        Dim first = co.AddCustomer("C100", "Acme Corp")
        ' Two customers share code C100, and the invoice belongs to the second.
        Dim second = co.AddCustomer("C100", "Acme Corporation")
        co.AddInvoice(second, "1001", Today, 80D)
        co.Driving(Sub() co.Press(co.Main.RibbonButton34),
                   Company.On(Of AR_DatabaseMaintenance)(Sub(f)
                                                             ' The tab is made enabled, visible and selected, so
                                                             ' its search button and grid can be used.
                                                             f.tabDuplicateCustomerCodes.Enabled = True
                                                             f.tabDuplicateCustomerCodes.TabVisible = True
                                                             f.tabDuplicateCustomerCodes.Visible = True
                                                             f.C1DockingTab1.SelectedTab = f.tabDuplicateCustomerCodes
                                                             f.btnSearch.PerformClick()
                                                             Dim grid = f.fgCustomersWithDupCodes
                                                             ' Column 2 is ticked on every data row, starting
                                                             ' after the fixed rows.
                                                             For r = grid.Rows.Fixed To grid.Rows.Count - 1
                                                                 grid(r, 2) = True
                                                             Next
                                                             f.btnFixIt.PerformClick()
                                                             f.Close()
                                                         End Sub))
        Using db = co.Db()
            Assert.Single(db.AR_Customers)
            ' One customer is left and the invoice now points at it, whichever of the two was
            ' kept.
            Assert.Equal(db.AR_Customers.Single().Id, db.AR_Invoices.Single().CustomerID)
        End Using
    End Sub

    <Fact>
    Public Sub NextInvoiceNumber_FollowsTheLargestNumericNumberUsed()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' The numbers 1009, 20000-A and 1010 are used, out of order.
        co.AddInvoice(id, "1009", Today, 10D)
        co.AddInvoice(id, "20000-A", Today, 10D)
        co.AddInvoice(id, "1010", Today, 10D)
        ' With True the suffixed number is passed over and 1010 is the largest; with False its
        ' leading digits count and 20000 wins.
        Assert.Equal(1010, Module_Invoice.GetMaxInvoiceNumberThatWasUsed(True))
        Assert.Equal(20000, Module_Invoice.GetMaxInvoiceNumberThatWasUsed(False))
    End Sub

    <Fact>
    Public Sub Start_KeepsACompanysOwnSetupOptions()
        ' The setup file sits in the "01" subfolder of the test's folder.
        Dim file = Path.Combine(co.Folder, "01", "Setup_Options.xml")
        ' The empty posting-method element is given the value 1 before the main form starts.
        IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace("<post_default_index_posting_method></post_default_index_posting_method>", "<post_default_index_posting_method>1</post_default_index_posting_method>"))
        ' A second main form is started with the same connection string and folder as the test, so
        ' it reads the edited file.
        Using again = Program.CreateMainForm({"01", co.ConnectionString, "0", co.Folder & Path.DirectorySeparatorChar, Today.AddYears(1).ToString("MM/dd/yyyy"),
                                              Utility.g_strMainDefaultAmeVersion, "C001", "N", "Test Company", "1"})
            again.Show()
            ' Show and DoEvents let the form's load run before the setting is read.
            Application.DoEvents()
            ' The value 1 from the file must survive start-up rather than be replaced.
            Assert.Equal(1, Utility.g_intDefaultIndexPostingMethod_Setup)
        End Using
    End Sub
End Class
