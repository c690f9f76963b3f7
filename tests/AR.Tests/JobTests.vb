' Runs each Accounts Receivable job end to end on a new company. A test seeds rows through the
' Company helpers or a data context. Company.Driving then presses a ribbon button of the main
' window and hands each window that comes on top to the next of its steps, in the order given.
' Steps made by Company.On, or by Closing built on it, fill in fields and press buttons on the
' window's own message loop, and a step that reads a list screen also closes it. After Driving
' returns, the test checks the company database, the message box texts in Messages, or the text of
' a report preview or printed PDF. Some tests set shared globals of Utility and Module_Invoice,
' and the Collection attribute keeps these tests from running in parallel with each other under
' xUnit.
Imports System.IO
Imports System.Reflection
Imports C1.Win.C1FlexGrid

''' <summary>
''' Each job of Accounts Receivable once, opened from the main window's ribbon on a throw-away
''' company started as the program starts: typed input in, the company database, the report or
''' the printed PDF read back.
''' </summary>
<Collection("AR")>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own company
    ''' folder, its own database and the main window that Company's constructor shows.
    ''' </summary>
    Private ReadOnly co As New Company

    ''' <summary>
    ''' Runs after each test: Company closes every open window, disposes the main window and deletes
    ''' the company folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A step closing a list screen once look has read it.</summary>
    Private Shared Function Closing(Of T As Form)(Optional ByVal look As Action(Of T) = Nothing) As Func(Of Form, Boolean)
        ' Because this is built on Company.On, the step is passed over while the window on top is
        ' not a T or an earlier action on it is still running. look runs before Close, while the
        ' screen's grid and fields are still filled; with no look, the screen is only closed.
        Return Company.On(Of T)(Sub(f)
                                    If look IsNot Nothing Then look(f)
                                    f.Close()
                                End Sub)
    End Function

    ''' <summary>
    ''' handler names a protected method declared on Control that takes one EventArgs, such as
    ''' "OnValidated". Invoking it raises that event as the user's input would, and an override in
    ''' the control's own class still runs because the call is virtual. A name with no such method
    ''' makes GetMethod return Nothing, and the Invoke then throws.
    ''' </summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal handler As String)
        GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Calls the grid's non-public ToggleCheck on one cell, flipping its check box as a click does;
    ''' row and col are grid indexes with the fixed rows counted. It is Friend so other test classes
    ''' of the assembly can tick grids too.
    ''' </summary>
    Friend Shared Sub Check(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer)
        GetType(C1FlexGrid).GetMethod("ToggleCheck", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {row, col})
    End Sub

    <Fact>
    Public Sub Start_CreatesTheCompanyDatabaseAndOptionsFile_AndShowsTheCompany()
        ' The database is created where the connection string passed at start points, inside the
        ' folder named by business id 01.
        Assert.True(File.Exists(Path.Combine(co.Folder, "01", "MyDatabase.sdf")))
        ' The options file written at start leaves the default posting method element empty.
        Assert.Contains("<post_default_index_posting_method></post_default_index_posting_method>", File.ReadAllText(Path.Combine(co.Folder, "01", "Setup_Options.xml")))
        ' The label joins the business name passed at start, the business id and the module name
        ' AR.
        Assert.Equal("Test Company - Company ID: 01 - AR", co.Main.RibbonLabel2.Text)
        ' With the element empty, the global for the default posting method holds -1.
        Assert.Equal(-1, Utility.g_intDefaultIndexPostingMethod_Setup)
        ' Posting to GL is offered as soon as the company starts.
        Assert.True(co.Main.rbtnPostToGL.Enabled)
    End Sub

    <Fact>
    Public Sub Customers_Add_SavesTheCustomerWithItsAddressAndContact()
        ' Filled by the last step with column 3 of each data row of the list screen, read before
        ' the screen closes.
        Dim listed As New List(Of String)
        ' Three steps run in order: Add on the list screen, then the entry screen filled and
        ' saved, then the list read and closed. Each step waits until a window of its type is on
        ' top.
        co.Driving(Sub() co.Press(co.Main.rbtnCustomers),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_CustomerInformation)(Sub(f)
                                                             ' Fields are set directly. The address and contact
                                                             ' are stored in a Main_AddressInfo row linked to the
                                                             ' customer, checked below.
                                                             f.txtCustomerCode.Text = "C300"
                                                             f.txtCustomerName.Text = "Cedar Shop"
                                                             f.txtAddress1.Text = "3 Pine Rd"
                                                             f.txtCity.Text = "Joliet"
                                                             f.cmbState.SelectedItem = "IL"
                                                             f.txtZip.Text = "60431"
                                                             f.mtxtPhone.Text = "8155550123"
                                                             f.txtContactPerson.Text = "Ann Lee"
                                                             f.btnSave.PerformClick()
                                                         End Sub),
                   Closing(Of AR_ActivitiesForm)(Sub(f) listed.AddRange(Enumerable.Range(1, f.fgActivities.Rows.Count - 1).Select(Function(r) CStr(f.fgActivities(r, 3))))))
        Using db = co.Db()
            Dim c = db.AR_Customers.Single(Function(x) x.CustomerCode = "C300")
            Assert.Equal("Cedar Shop", c.CustomerName)
            ' City and contact come back in upper case while the customer name is kept as typed.
            Assert.Equal("JOLIET", c.Main_AddressInfo.City)
            Assert.Equal("ANN LEE", c.Main_AddressInfo.ContactPerson)
        End Using
        ' Range(1, Count - 1) skips header row 0. With the header and the one new customer, Count
        ' is 2 and only row 1 is read.
        Assert.Contains("C300", listed)
    End Sub

    <Fact>
    Public Sub CustomerCredit_Add_GivesTheCustomerACreditBalance()
        ' The credit screen picks its customer by code, so the customer must exist before the
        ' screen opens.
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.Driving(Sub() co.Press(co.Main.rbtnCustomerCredit),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_CustomerCreditInformation)(Sub(f)
                                                                   ' Pick sets the text, then opens and closes the
                                                                   ' drop-down, so row C100 is chosen as a user's pick
                                                                   ' from the list would choose it.
                                                                   Company.Pick(f.cmbCustomerCode, "C100")
                                                                   f.txtAmount.Text = "25"
                                                                   f.btnSave.PerformClick()
                                                               End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Using db = co.Db()
            ' Single shows the save wrote exactly one credit. A new credit starts with its current
            ' balance equal to its amount, 25.
            Dim credit = db.AR_Credits.Single()
            Assert.Equal(id, credit.CustomerID)
            Assert.Equal(25D, CDec(credit.CreditAmount))
            Assert.Equal(25D, CDec(credit.CreditCurrentBalance))
        End Using
    End Sub

    ''' <summary>
    ''' Types Enter in the field; the keys it sends on are taken by the window's own message loop
    ''' once the step is over, as a key the user types is.
    ''' </summary>
    Private Shared Sub PressEnter(ByVal f As Form, ByVal field As Control)
        ' No window manager runs under Xvfb, so no window is active and keys sent to the active
        ' window would go nowhere; the form is given the input focus as a window manager would.
        Process.Start(New ProcessStartInfo("xdotool", "windowfocus " & f.Handle.ToInt64) With {.UseShellExecute = False}).WaitForExit()
        ' Focus moves to the field once the window has input focus, so the Enter queued next
        ' reaches this field.
        field.Focus()
        ' SendKeys.Send only queues the key and returns. The window's loop handles the key after
        ' this action ends, which is why the tests read ActiveControl in a later step.
        SendKeys.Send("{ENTER}")
    End Sub

    <Fact>
    Public Sub CustomerCredit_Enter_MovesToTheNextFieldOnly()
        co.AddCustomer("C100", "Acme Corp")
        Dim landed As New List(Of String)
        co.Driving(Sub() co.Press(co.Main.rbtnCustomerCredit),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_CustomerCreditInformation)(Sub(f) PressEnter(f, f.txtAmount)),
                   Company.On(Of AR_CustomerCreditInformation)(Sub(f)
                                                                   ' This step runs only after the previous action has
                                                                   ' ended and a later timer tick has come, so the
                                                                   ' Enter sent from txtAmount has been handled by
                                                                   ' then.
                                                                   landed.Add(f.ActiveControl.Name)
                                                                   PressEnter(f, f.cmbCustomerName)
                                                               End Sub),
                   Company.On(Of AR_CustomerCreditInformation)(Sub(f)
                                                                   landed.Add(f.ActiveControl.Name)
                                                                   ' Closed without saving, so the list screen is on
                                                                   ' top for the last step.
                                                                   f.Close()
                                                               End Sub),
                   Closing(Of AR_ActivitiesForm)())
        ' Enter from txtAmount lands on cmbCreditTypes and Enter from cmbCustomerName lands on
        ' dpDate, in the order the two steps read them.
        Assert.Equal({"cmbCreditTypes", "dpDate"}, landed.ToArray)
    End Sub

    <Fact>
    Public Sub SalesItems_Add_SavesTheItemWithItsPrice()
        co.Driving(Sub() co.Press(co.Main.rbtnSalesItems),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_SalesItemInformation)(Sub(f)
                                                              f.txtSalesItemNumber.Text = "BOLT"
                                                              f.txtDescription.Text = "Steel bolt"
                                                              ' Under the en-US culture the Company constructor
                                                              ' sets, "1.25" reads as one and a quarter.
                                                              f.txtUnitPrice.Text = "1.25"
                                                              ' This radio button sets the item's Taxable flag,
                                                              ' checked below.
                                                              f.rbIsTaxableItem.Checked = True
                                                              f.btnSave.PerformClick()
                                                          End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Using db = co.Db()
            Dim item = db.AR_SalesItems.Single(Function(x) x.SalesItemID = "BOLT")
            Assert.Equal("Steel bolt", item.Description)
            Assert.Equal(1.25D, CDec(item.UnitPrice))
            Assert.True(item.Taxable)
        End Using
    End Sub

    <Fact>
    Public Sub SalesItems_Add_WithANumberAlreadyUsed_KeepsTheScreenOpen_AndSavesNothing()
        ' Starts as OK, so the check for None shows the refused save set no result.
        Dim result As DialogResult = DialogResult.OK
        co.Driving(Sub() co.Press(co.Main.rbtnSalesItems),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_SalesItemInformation)(Sub(f)
                                                              ' WIDGET is already an item of the test company, so
                                                              ' the save meets a number already in use.
                                                              f.txtSalesItemNumber.Text = "WIDGET"
                                                              f.txtDescription.Text = "Red widget"
                                                              f.txtUnitPrice.Text = "3"
                                                              ' Driving answers the warning box this raises with
                                                              ' OK and keeps its text in Messages.
                                                              f.btnSave.PerformClick()
                                                              ' Read after the save returns: None means the screen
                                                              ' did not close itself with a result.
                                                              result = f.DialogResult
                                                              ' The screen is still open after the refused save,
                                                              ' so the step closes it.
                                                              f.Close()
                                                          End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Assert.Equal({"This Item  # is already used in the Sales Items table."}, co.Messages.ToArray)
        Assert.Equal(DialogResult.None, result)
        Using db = co.Db()
            ' The existing item keeps its description, so the refused save wrote nothing.
            Assert.Equal("Blue widget", db.AR_SalesItems.Single(Function(x) x.SalesItemID = "WIDGET").Description)
        End Using
    End Sub

    <Fact>
    Public Sub SalesTaxes_Update_ChangesTheRate()
        ' The company has one sales tax, TX1 at rate 8, so Update opens that row.
        co.Driving(Sub() co.Press(co.Main.rbtnSalesTaxes),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnUpdate.PerformClick()),
                   Company.On(Of AR_SalesTax)(Sub(f)
                                                  f.txtSalesTaxRate.Text = "6"
                                                  f.btnSave.PerformClick()
                                              End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Using db = co.Db()
            ' Single also shows the update changed the row instead of adding a second one.
            Assert.Equal(6D, CDec(db.AR_SalesTaxes.Single().SalesTaxRate))
        End Using
    End Sub

    <Fact>
    Public Sub SalesPeople_Add_KeepsTheSocialSecurityNumberEncrypted()
        co.Driving(Sub() co.Press(co.Main.rbtnSalesPeople),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_SalesPeopleInformation)(Sub(f)
                                                                f.txtSalesPersonID.Text = "SP1"
                                                                f.txtFirstName.Text = "Sally"
                                                                f.txtLastName.Text = "Seller"
                                                                ' Nine digits are typed into the masked box; what is
                                                                ' stored is checked below.
                                                                f.mtxtSSN.Text = "123456789"
                                                                f.txtAddress1.Text = "9 Market St"
                                                                f.txtCity.Text = "Peoria"
                                                                f.cmbState.SelectedItem = "IL"
                                                                f.txtZip.Text = "61602"
                                                                f.mtxtPhone.Text = "3095550111"
                                                                f.btnSave.PerformClick()
                                                            End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Using db = co.Db()
            Dim p = db.AR_SalesPeople.Single()
            Assert.Equal("Sally", p.FName)
            ' The last four digits do not appear in the stored text, so the number is not kept as
            ' typed.
            Assert.DoesNotContain("6789", p.SSN)
            ' Decrypting with MainSecurityManager and Module_MSG.g_MSGText gives the masked text,
            ' spaces and dashes included, so the mask's layout is saved along with the digits.
            Assert.Equal("123 - 45- 6789", New WELSANOR.MainSecurityManager().StringDecrypt(p.SSN, Module_MSG.g_MSGText))
        End Using
    End Sub

    <Fact>
    Public Sub Shippers_Delete_AfterBothConfirmations_RemovesTheShipper()
        Using db = co.Db()
            ' Inserted straight into the database, so the list screen opens with one shipper to
            ' delete.
            db.AR_Shippers.InsertOnSubmit(New AR_Shippers With {.ShipperID = "UPS", .Name = "UNITED PARCEL", .Main_AddressInfo = New Main_AddressInfo With {.Address1 = "1 Ship Way", .City = "Atlanta", .State = "GA", .Zip = "30301"}})
            db.SubmitChanges()
        End Using
        ' Delete acts on the shipper in the list and opens no entry screen, so the next step only
        ' closes the list.
        co.Driving(Sub() co.Press(co.Main.rbtnShippers),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnDelete.PerformClick()),
                   Closing(Of AR_ActivitiesForm)())
        ' Two confirmation boxes were shown, and each was answered with Reply, OK, which presses
        ' its first button.
        Assert.Equal(2, co.Messages.Count)
        Using db = co.Db()
            Assert.Empty(db.AR_Shippers)
        End Using
    End Sub

    <Fact>
    Public Sub RecurringCharges_Add_SavesTheChargeAndItsLines_TaxingOnlyTheTaxableItem()
        ' One taxable line and one non-taxable line show that tax is charged on the taxable line
        ' alone.
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Dim shown As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnRecurringCharges),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_RecurringCharges)(Sub(f)
                                                          f.txtDescription.Text = "Monthly service"
                                                          Company.Pick(f.cmbCustomerCode, "C100")
                                                          ' Column 0 takes the quantity and column 1 the item
                                                          ' code; row 1 is the first line below the header.
                                                          Company.Type(f.fgRecChargesDetails, 1, 0, "2")
                                                          Company.Type(f.fgRecChargesDetails, 1, 1, "WIDGET")
                                                          ' Read after the first line only: 2 WIDGET at 25 is
                                                          ' 50, and TX1's 8% on it is 4.00. The subtotal box
                                                          ' shows 54.00, the line plus its tax.
                                                          shown = f.txtSubtotal.Text & " " & f.txtSalesTax.Text
                                                          ' The line menu's Create Line.
                                                          f.fgRecChargesDetails.Rows.Add()
                                                          ' The second line goes into the row just added: 3
                                                          ' SVC at 40 is 120, with no tax.
                                                          Company.Type(f.fgRecChargesDetails, 2, 0, "3")
                                                          Company.Type(f.fgRecChargesDetails, 2, 1, "SVC")
                                                          f.btnSave.PerformClick()
                                                      End Sub),
                   Closing(Of AR_ActivitiesForm)())
        Assert.Empty(co.Messages)
        ' Both values were read before the second line was typed.
        Assert.Equal("54.00 4.00", shown)
        Using db = co.Db()
            Dim charge = db.AR_RecurringChargesInfo.Single()
            Assert.Equal(id, charge.CustomerID)
            Assert.Equal("Monthly service", charge.RecurringDescription)
            ' The tax stays 4 because SVC is not taxable, and the total is 50 + 120 + 4 = 174.
            Assert.Equal(4D, CDec(charge.TaxSalesAmount))
            Assert.Equal(174D, CDec(charge.TotalAmount))
            Dim lines = db.AR_RecurringChargesDetails.OrderBy(Function(l) l.Id).ToList
            Assert.All(lines, Sub(l) Assert.Equal(charge.Id, l.RecurringChargesID))
            ' Ids 1 and 2 are WIDGET and SVC, in the order Company inserted them.
            Assert.Equal({1L, 2L}, lines.Select(Function(l) l.SalesItemID.Value).ToArray)
            Assert.Equal({50D, 120D}, lines.Select(Function(l) CDec(l.Amount)).ToArray)
            ' Entry type "1" marks both lines as charges, as AddInvoice does for its one line.
            Assert.Equal({"1", "1"}, lines.Select(Function(l) l.EntryType).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub RecurringCharges_PercentDiscount_TakesThePercentOfTheTotal()
        co.AddCustomer("C100", "Acme Corp")
        Dim discount As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnRecurringCharges),
                   Company.On(Of AR_ActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_RecurringCharges)(Sub(f)
                                                          f.txtDescription.Text = "Monthly service"
                                                          Company.Pick(f.cmbCustomerCode, "C100")
                                                          Company.Type(f.fgRecChargesDetails, 1, 0, "2")
                                                          ' One line of 2 SVC at 40, so the total before the
                                                          ' discount is 80.
                                                          Company.Type(f.fgRecChargesDetails, 1, 1, "SVC")
                                                          ' The line menu's Create Discount.
                                                          GetType(AR_RecurringCharges).GetMethod("AddDiscount_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, Nothing)
                                                          ' AddDiscount_Click shows the input box and returns
                                                          ' only after the box closes. This action is
                                                          ' therefore still running, with the window in Busy,
                                                          ' while the next step answers the box, and the grid
                                                          ' is read after that.
                                                          Dim grid = f.fgRecChargesDetails
                                                          ' The discount is added as the last row.
                                                          Dim row = grid.Rows.Count - 1
                                                          ' Column 2 holds the description and column 4 the
                                                          ' amount: 10% of 80 is 8, shown as -8.00.
                                                          discount = grid.GetDataDisplay(row, 2) & " " & CDec(grid(row, 4)).ToString("0.00")
                                                          ' Closed without saving, since the discount was only
                                                          ' read.
                                                          f.Close()
                                                      End Sub),
                   Function(box)
                       ' The discount's input box: "10%" typed and OK pressed.
                       If TypeOf box Is AR_RecurringCharges OrElse TypeOf box Is AR_ActivitiesForm Then Return False
                       ' Every control under the box is gathered by walking nested Controls, so
                       ' its text box and OK button are found at any depth.
                       Dim all As New List(Of Control)
                       Dim walk As Action(Of Control) = Nothing
                       walk = Sub(c)
                                  all.Add(c)
                                  For Each child As Control In c.Controls
                                      walk(child)
                                  Next
                              End Sub
                       walk(box)
                       ' Single needs exactly one text box in the box.
                       all.OfType(Of TextBox).Single().Text = "10%"
                       ' The OK button is matched by its text with any mnemonic & removed, and
                       ' Later clicks it after this tick.
                       Company.Later(box, all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK"))
                       Return True
                   End Function,
                   Closing(Of AR_ActivitiesForm)())
        ' The description names the percent, and the amount is 10% of the 80 total, taken off.
        Assert.Equal("Discounted Account @ 10% -8.00", discount)
    End Sub

    <Fact>
    Public Sub Invoices_Add_SavesTheLinesTaxAndCustomerBalance()
        ' AddCustomer gives the customer tax status 1 and sales tax 1, TX1, so the widget line is
        ' taxed.
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.Driving(Sub() co.Press(co.Main.rbtnInvoices),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_Invoice)(Sub(f)
                                                 Company.Pick(f.cmbCustomerCode, "C100")
                                                 f.txtInvoiceNumber.Text = "5001"
                                                 ' 2 WIDGET at 25 is 50; 8% tax adds 4, for an
                                                 ' invoice total of 54.
                                                 Company.Type(f.fgInvoiceDetails, 1, 0, "2")
                                                 Company.Type(f.fgInvoiceDetails, 1, 1, "WIDGET")
                                                 f.btnSave.PerformClick()
                                             End Sub),
                   Closing(Of AR_InvoiceActivitiesForm)())
        Using db = co.Db()
            Dim inv = db.AR_Invoices.Single(Function(i) i.InvoiceNumber = "5001")
            Assert.Equal(id, inv.CustomerID)
            Assert.Equal(4D, CDec(inv.TaxSalesAmount))
            Assert.Equal(54D, CDec(inv.TotalAmount))
            Assert.Equal(54D, CDec(inv.BalanceDue))
            Assert.Equal("1", inv.AR_InvoiceDetails.Single().EntryType)
            ' The customer's balance goes from 0 to the invoice total, 54.
            Assert.Equal(54D, CDec(db.AR_Customers.Single().CurrentBalance))
        End Using
    End Sub

    <Fact>
    Public Sub Invoices_Delete_RemovesTheTickedInvoiceOnly()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' Two open invoices, of 80 and 30; AddInvoice adds each to the customer's balance.
        co.AddInvoice(id, "1001", Today.AddDays(-1), 80D)
        co.AddInvoice(id, "1002", Today, 30D)
        Dim caption As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnInvoices),
                   Company.On(Of AR_InvoiceActivitiesForm)(Sub(f)
                                                               Dim grid = f.fgInvoices
                                                               ' Column 3 holds the invoice number. Its caption is
                                                               ' read as the screen sets it and compared below with
                                                               ' a fixed text.
                                                               caption = grid.Cols(3).Caption
                                                               ' Data rows run from Rows.Fixed to the last row.
                                                               ' Single finds the one row whose column 3 shows
                                                               ' 1002, and its column 2 box is ticked.
                                                               Check(grid, Enumerable.Range(grid.Rows.Fixed, grid.Rows.Count - grid.Rows.Fixed).Single(Function(r) grid.GetDataDisplay(r, 3) = "1002"), 2)
                                                               f.btnDelete.PerformClick()
                                                           End Sub),
                   Closing(Of AR_InvoiceActivitiesForm)())
        ' Two boxes were shown and both were answered with OK.
        Assert.Equal(2, co.Messages.Count)
        Assert.Equal("เลขที่ใบแจ้งหนี้", caption)
        Using db = co.Db()
            ' Only the ticked invoice is gone; 1001 remains.
            Assert.Equal("1001", db.AR_Invoices.Single().InvoiceNumber)
        End Using
    End Sub

    <Fact>
    Public Sub PaymentList_ShowsAUsedUnpostedPaymentUnderItsCaptions_AndOpensItForUpdate()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Using db = co.Db()
            ' A payment marked used and not posted, inserted directly with no payment lines.
            db.AR_Payments.InsertOnSubmit(New AR_Payments With {.CustomerID = id, .PaymentAmount = 80D, .PaymentDate = Today, .PaymentCheckNumber = "777", .PaymentUsed = True, .GLPosted = False})
            db.SubmitChanges()
        End Using
        Dim shown As New List(Of String)
        Dim status As AME_Status = AME_Status._View
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f)
                                                               ' Show All is ticked before the grid is read.
                                                               f.rbShowAll.Checked = True
                                                               Dim grid = f.fgrPayments
                                                               ' The payment is read from the last row of the grid.
                                                               Dim row = grid.Rows.Count - 1
                                                               ' Columns 7 and 8 are read with their captions,
                                                               ' expected as Payment Used YES and GL Posted NO.
                                                               For c = 7 To 8
                                                                   shown.Add(grid.Cols(c).Caption & " " & grid.GetDataDisplay(row, c))
                                                               Next
                                                               ' The selected row is the payment that View/Apply
                                                               ' opens.
                                                               grid.Select(row, 2)
                                                               f.btnViewApply.PerformClick()
                                                           End Sub),
                   Company.On(Of AR_Payment)(Sub(f)
                                                 ' m_MyStatus is the mode the payment screen was
                                                 ' opened in; the test needs a mode other than _View.
                                                 status = f.m_MyStatus
                                                 f.Close()
                                             End Sub),
                   Closing(Of AR_PaymentActivitiesForm)())
        Assert.Equal({"Payment Used YES", "GL Posted NO"}, shown.ToArray)
        Assert.NotEqual(AME_Status._View, status)
    End Sub

    <Fact>
    Public Sub Payments_Add_AppliedToAnInvoice_ClosesIt()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' One open invoice of 80, which the payment pays in full.
        Dim invoice = co.AddInvoice(id, "1001", Today, 80D)
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_AddPayment)(Sub(f)
                                                    Company.Pick(f.cmbCustomerCode, "C100")
                                                    f.txtCheckNumber.Text = "777"
                                                    f.txtPaymentAmount.Text = "80"
                                                    ' The amount's Validated handler runs when focus
                                                    ' leaves the field. It is raised here because the
                                                    ' text was set without focus moving.
                                                    Raise(f.txtPaymentAmount, "OnValidated")
                                                    ' Ticks the first row of the customer's open
                                                    ' invoices, the 80 invoice, to apply the payment to
                                                    ' it.
                                                    Check(f.fgInvoices, 1, 1)
                                                    f.btnSave.PerformClick()
                                                    ' The screen is still open after the save, so the
                                                    ' step closes it.
                                                    f.Close()
                                                End Sub),
                   Closing(Of AR_PaymentActivitiesForm)())
        Using db = co.Db()
            Dim inv = db.AR_Invoices.Single()
            Assert.Equal(0D, CDec(inv.BalanceDue))
            Assert.True(inv.Closed)
            Assert.Equal(80D, CDec(db.AR_Payments.Single().PaymentAmount))
            ' 80 invoiced less 80 paid leaves the customer at 0.
            Assert.Equal(0D, CDec(db.AR_Customers.Single().CurrentBalance))
        End Using
    End Sub

    <Fact>
    Public Sub Payments_Add_EnterInTheCustomerCode_MovesToTheCustomerName()
        Dim landed As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnPayments),
                   Company.On(Of AR_PaymentActivitiesForm)(Sub(f) f.btnAdd.PerformClick()),
                   Company.On(Of AR_AddPayment)(Sub(f) PressEnter(f, f.cmbCustomerCode)),
                   Company.On(Of AR_AddPayment)(Sub(f)
                                                    ' Read in a later step, once the queued Enter has
                                                    ' been handled.
                                                    landed = f.ActiveControl.Name
                                                    f.Close()
                                                End Sub),
                   Closing(Of AR_PaymentActivitiesForm)())
        ' Enter in the code field lands on the name field.
        Assert.Equal("cmbCustomerName", landed)
    End Sub

    <Fact>
    Public Sub Statements_Print_ShowsEachCustomersOpenInvoices()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' One open invoice of 80, dated today.
        co.AddInvoice(id, "1001", Today, 80D)
        Dim text As String = Nothing
        co.Driving(Sub() co.Press(co.Main.RibbonButton29),
                   Company.On(Of AR_Statements)(Sub(f)
                                                    ' A from date a month back puts today's invoice
                                                    ' inside the statement's dates.
                                                    f.dpFromDate.Value = Today.AddMonths(-1)
                                                    f.txtMsgLine1.Text = "Thank you"
                                                    ' Print writes a PDF and opens the view screen that
                                                    ' the next step reads and closes.
                                                    f.btnPrint.PerformClick()
                                                End Sub),
                   Closing(Of AR_PdfView)(Sub(f) text = Company.PdfText(f.fileName.Replace("\", "/"))),
                   Closing(Of AR_Statements)())
        ' The PDF text, read with its printed layout, holds the customer, the invoice, its amount
        ' and the message line.
        Assert.Contains("Acme Corp", text)
        Assert.Contains("1001", text)
        Assert.Contains("80.00", text)
        Assert.Contains("Thank you", text)
    End Sub

    <Fact>
    Public Sub PostRecurringCharges_MakesAnInvoiceFromTheCharge()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        Using db = co.Db()
            ' A charge with one non-taxable line of 40, as the recurring charge screen saves one.
            Dim charge As New AR_RecurringChargesInfo With {.CustomerID = id, .RecurringDescription = "Monthly service", .TotalAmount = 40D, .TaxRate = 0,
                                                              .TaxSalesAmount = 0, .FreightAmount = 0, .SalesTaxStatus = 0, .CreateDate = Today}
            charge.AR_RecurringChargesDetails.Add(New AR_RecurringChargesDetails With {.EntryType = "1", .SalesItemID = 2, .Description = "Service hour", .QtyDecimal = 1, .UnitPrice = 40D, .Amount = 40D, .Taxable = False})
            db.AR_RecurringChargesInfo.InsertOnSubmit(charge)
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.RibbonButton30),
                   Company.On(Of AR_PostRecurringCharges)(Sub(f)
                                                              ' The invoice made from the charge takes this
                                                              ' number.
                                                              f.txtStartingInvoiceNum.Text = "3001"
                                                              ' Ticks the charge's row so that it is posted.
                                                              Check(f.fgRecCharges, 1, 1)
                                                              f.btnPost.PerformClick()
                                                          End Sub))
        ' Exactly one box was shown, reporting that the posting ended.
        Assert.Equal({"Recurring charges have been posted."}, co.Messages.ToArray)
        Using db = co.Db()
            Dim inv = db.AR_Invoices.Single()
            Assert.Equal("3001", inv.InvoiceNumber)
            Assert.Equal(40D, CDec(inv.TotalAmount))
            Assert.Equal("Service hour", inv.AR_InvoiceDetails.Single().Description)
            ' Posting stamps the charge with a last posted date and adds the invoice total to the
            ' customer's balance: 0 + 40 = 40.
            Assert.NotNull(db.AR_RecurringChargesInfo.Single().LastPostedDate)
            Assert.Equal(40D, CDec(db.AR_Customers.Single().CurrentBalance))
        End Using
    End Sub

    <Fact>
    Public Sub LateCharges_ChargeOverdueInvoicesTheirRate()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' The invoice is 60 days old, past the 30 days set below.
        co.AddInvoice(id, "1001", Today.AddDays(-60), 200D)
        co.Driving(Sub() co.Press(co.Main.rbtnCalculateLateCharges),
                   Company.On(Of AR_CalculateLateCharges)(Sub(f)
                                                              f.nudAfterDaysNumber.Value = 30
                                                              ' 1.5% of 200 is 3.
                                                              f.txtLateChargeRate.Text = "1.5"
                                                              f.txtNextInvoiceNumber.Text = "9001"
                                                              f.btnAdd.PerformClick()
                                                          End Sub),
                   Closing(Of AR_CalculateLateCharges)())
        ' One customer was charged; the text is compared exactly as the program shows it.
        Assert.Equal({"1 customers have received/recieved late charges."}, co.Messages.ToArray)
        Using db = co.Db()
            ' A late charge is saved as an invoice of type LC.
            Dim charge = db.AR_Invoices.Single(Function(i) i.InvoiceType = "LC")
            Assert.Equal("9001", charge.InvoiceNumber)
            Assert.Equal(3D, CDec(charge.TotalAmount))
            ' 200 + 3 = 203.
            Assert.Equal(203D, CDec(db.AR_Customers.Single().CurrentBalance))
        End Using
    End Sub

    <Fact>
    Public Sub LateCharges_WithAutomaticNumbering_NumberTheChargesOneAfterAnother()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today.AddDays(-60), 200D)
        ' Two overdue invoices, 60 and 50 days old, so two late charges are made.
        co.AddInvoice(id, "1002", Today.AddDays(-50), 100D)
        ' Stored in the setup table, from which the program takes its next number.
        Module_Invoice.SaveNextInvoiceNumberToUse(7001)
        ' A shared global, set directly as a save on the setup screen would set it. No number is
        ' typed on the late charges screen.
        Utility.g_blnUseAutoInvoiceNumbering_Setup = True
        co.Driving(Sub() co.Press(co.Main.rbtnCalculateLateCharges),
                   Company.On(Of AR_CalculateLateCharges)(Sub(f)
                                                              f.nudAfterDaysNumber.Value = 30
                                                              f.txtLateChargeRate.Text = "1.5"
                                                              f.btnAdd.PerformClick()
                                                          End Sub),
                   Closing(Of AR_CalculateLateCharges)())
        Using db = co.Db()
            ' The charges take numbers one after another, starting at 7001.
            Assert.Equal({"7001", "7002"}, db.AR_Invoices.Where(Function(i) i.InvoiceType = "LC").Select(Function(i) i.InvoiceNumber).OrderBy(Function(n) n).ToArray)
        End Using
        ' The stored next number moves past the last one used, to 7003.
        Assert.Equal(7003, Module_Invoice.GetNextInvoiceNumberToUseFromSetupDBTable())
    End Sub

    <Fact>
    Public Sub GLAccountMapping_SavesTheChosenAccountsById()
        co.Driving(Sub() co.Press(co.Main.rbtnGLPostingAccountNumbers),
                   Company.On(Of AR_GL_Accounts)(Sub(f)
                                                     ' "2-" in column 2 and "4-" in column 3 of row 1
                                                     ' choose the debit and credit accounts.
                                                     Company.Type(f.fgAccuralReceivables, 1, 2, "2-")
                                                     Company.Type(f.fgAccuralReceivables, 1, 3, "4-")
                                                     f.btnSave.PerformClick()
                                                 End Sub))
        Using db = co.Db()
            ' The first row of the mapping is saved with Id 1.
            Dim first = db.AR_AccountsGL.Single(Function(a) a.Id = 1)
            ' The typed numbers are kept as chart of accounts Ids: Id 2 is 1200 Accounts
            ' Receivable and Id 4 is 4000 Sales, in Company's insert order.
            Assert.Equal(2L, first.Debit)
            Assert.Equal(4L, first.Credit)
            ' Id 4 maps to account 4000 only because of that insert order. 2200, inserted fifth,
            ' shows that an Id does not follow the account number.
            Assert.Equal("4000", db.GL_ChartOfAccounts.Single(Function(a) a.Id = first.Credit.Value).AccountNumber.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub PostToGL_WritesBalancedLedgerEntriesAndMarksTheInvoicePosted()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today, 80D)
        Using db = co.Db()
            ' Every mapping row, Ids 1 to 10, debits Id 2 (1200 Accounts Receivable) and credits
            ' Id 4 (4000 Sales).
            For i = 1 To 10
                db.AR_AccountsGL.InsertOnSubmit(New AR_AccountsGL With {.Id = i, .Debit = 2, .Credit = 4})
            Next
            db.SubmitChanges()
        End Using
        ' Posting method 0 is set through the global, which is -1 on a new company.
        Utility.g_intDefaultIndexPostingMethod_Setup = 0
        Dim report As String = Nothing
        co.Driving(Sub() co.Press(co.Main.rbtnPostToGL),
                   Company.On(Of AR_PostingToGL)(Sub(f)
                                                     ' Load fills the entries from the unposted invoice.
                                                     ' Post writes them and opens the report preview read
                                                     ' in the next step.
                                                     f.btnLoadEntries.PerformClick()
                                                     f.btnPost.PerformClick()
                                                 End Sub),
                   Closing(Of AR_ReportC1PrintDocument)(Sub(f) report = Company.DocumentText(f.C1PrintDocument1)),
                   Closing(Of AR_PostingToGL)())
        Using db = co.Db()
            ' The invoice is marked as posted.
            Assert.True(db.AR_Invoices.Single().GLPosted)
            Dim lines = db.GL_LedgerDetails.ToList
            ' There is one line on each account, both of 80, so debits equal credits.
            Assert.Equal({2L, 4L}, lines.Select(Function(l) l.idAccount.Value).OrderBy(Function(a) a).ToArray)
            Assert.All(lines, Sub(l) Assert.Equal(80D, CDec(l.Amount)))
        End Using
        ' The report names the credited account by number and name.
        Assert.Contains("4000 Sales", report)
    End Sub

    <Fact>
    Public Sub Purge_RemovesTheCustomersClosedInvoicesAndTheirPayments()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        ' An invoice of 80, ten days old. The next block closes it and adds a payment of 80
        ' applied to it through one line.
        Dim invoice = co.AddInvoice(id, "1001", Today.AddDays(-10), 80D)
        Using db = co.Db()
            Dim inv = db.AR_Invoices.Single()
            inv.BalanceDue = 0
            inv.Closed = True
            Dim pay As New AR_Payments With {.CustomerID = id, .PaymentAmount = 80D, .PaymentDate = Today.AddDays(-5), .PaymentCheckNumber = "777", .GLPosted = False}
            ' The line is tied to the closed invoice through InvoiceID.
            pay.AR_PaymentDetails.Add(New AR_PaymentDetails With {.InvoiceID = invoice, .PaymentAmount = 80D, .PaymentType = 0})
            db.AR_Payments.InsertOnSubmit(pay)
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.RibbonButton35),
                   Company.On(Of AR_Purge)(Sub(f)
                                               Company.Pick(f.cmbCustomerCode, "C100")
                                               ' The customer is chosen first; Driving answers each
                                               ' box the purge shows with OK.
                                               f.btnPurge.PerformClick()
                                           End Sub),
                   Closing(Of AR_Purge)())
        ' Two boxes were shown.
        Assert.Equal(2, co.Messages.Count)
        Using db = co.Db()
            Assert.Empty(db.AR_Invoices)
            Assert.Empty(db.AR_Payments)
            Assert.Empty(db.AR_PaymentDetails)
            ' The customer remains; only its closed invoice and that invoice's payment are
            ' removed.
            Assert.Single(db.AR_Customers)
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseMaintenance_Process_RecalculatesTheCustomerBalance()
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today, 80D)
        Using db = co.Db()
            ' A wrong balance of 999 stands against one open invoice of 80.
            db.AR_Customers.Single().CurrentBalance = 999D
            db.SubmitChanges()
        End Using
        co.Driving(Sub() co.Press(co.Main.RibbonButton34),
                   Company.On(Of AR_DatabaseMaintenance)(Sub(f)
                                                             ' Update recalculates balances. The step then closes
                                                             ' the screen itself, since no other step follows.
                                                             f.btnUpdate.PerformClick()
                                                             f.Close()
                                                         End Sub))
        Using db = co.Db()
            ' The balance is back to the one open invoice, 80.
            Assert.Equal(80D, CDec(db.AR_Customers.Single().CurrentBalance))
        End Using
    End Sub

    <Fact>
    Public Sub Setup_Save_WritesTheOptionsTheProgramReadsBack()
        co.Driving(Sub() co.Press(co.Main.rbtnARSetup),
                   Company.On(Of AR_SetupInformation)(Sub(f)
                                                          ' Index 1 is saved as posting method 1, both in the
                                                          ' global and in the options file.
                                                          f.cmbCurrentPostingMethod.SelectedIndex = 1
                                                          f.chkUseAutomaticInvoiceNumbering.Checked = True
                                                          ' The number box is enabled directly before its text
                                                          ' is set.
                                                          f.txtNextInvoiceNumberToUse.Enabled = True
                                                          f.txtNextInvoiceNumberToUse.Text = "7001"
                                                          f.chkWarnIfCreditLimitIsExceeded.Checked = True
                                                          f.btnSave.PerformClick()
                                                      End Sub))
        ' The globals hold the saved options as soon as Save returns.
        Assert.Equal(1, Utility.g_intDefaultIndexPostingMethod_Setup)
        Assert.True(Utility.g_blnUseAutoInvoiceNumbering_Setup)
        Assert.True(Utility.g_blnCreditLimitExceeded_Setup)
        ' The next invoice number is kept in the setup table.
        Assert.Equal(7001, Module_Invoice.GetNextInvoiceNumberToUseFromSetupDBTable())
        ' The options file in the business id folder holds the same values.
        Dim xml = File.ReadAllText(Path.Combine(co.Folder, "01", "Setup_Options.xml"))
        Assert.Contains("<post_default_index_posting_method>1</post_default_index_posting_method>", xml)
        Assert.Contains("<post_auto_invoice_number>True</post_auto_invoice_number>", xml)
    End Sub

    <Theory>
    <InlineData("RibbonButton19", "Customer Inquiry", "1001")>
    <InlineData("RibbonButton20", "Aging Report", "1001")>
    <InlineData("RibbonButton21", "Sales by Sales Item", "Service hour")>
    <InlineData("RibbonButton22", "Sales by Customer", "Acme Corp")>
    <InlineData("RibbonButton24", "Credit Balance Reconciliation", "Acme Corp")>
    <InlineData("RibbonButton41", "Discount Report", "Total")>
    <InlineData("RibbonButton23", "Sales Tax Report", "80.00")>
    <InlineData("RibbonButton25", "Payment Report", "777")>
    <InlineData("RibbonButton26", "Sales Person Report", "1001")>
    <InlineData("RibbonButton27", "Activity History", "1001")>
    <InlineData("RibbonButton28", "Purchase Order Report", "PO-9")>
    Public Sub Reports_PrintTheirRowsToThePreview(ByVal button As String, ByVal title As String, ByVal row As String)
        ' The seed serves every report: an invoice of 80 with a sales person and a PO number, a
        ' credit of 25, and a payment of 10 with check 777.
        Dim id = co.AddCustomer("C100", "Acme Corp")
        co.AddInvoice(id, "1001", Today, 80D)
        Using db = co.Db()
            db.AR_SalesPeople.InsertOnSubmit(New AR_SalesPeople With {.SalesPersonID = "SP1", .FName = "Sally", .LName = "Seller"})
            db.AR_Credits.InsertOnSubmit(New AR_Credits With {.CustomerID = id, .CreditAmount = 25D, .CreditCurrentBalance = 25D, .CreditDate = Today, .CreditTypeInfo = 0})
            db.AR_Payments.InsertOnSubmit(New AR_Payments With {.CustomerID = id, .PaymentAmount = 10D, .PaymentDate = Today, .PaymentCheckNumber = "777"})
            db.SubmitChanges()
            ' The invoice is loaded after the first save so the sales person's new Id can be set
            ' on it.
            Dim inv = db.AR_Invoices.Single()
            inv.SalesPersonID = db.AR_SalesPeople.Single().Id
            inv.PONumber = "PO-9"
            db.SubmitChanges()
        End Using
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        ' The theory passes the button's name as text, so the button is read as a property of
        ' MainFormAR through reflection.
        Dim item = DirectCast(GetType(MainFormAR).GetProperty(button, flags).GetValue(co.Main), C1.Win.C1Ribbon.RibbonItem)
        Dim text As String = Nothing
        ' Kept so the preview step can close the options window after reading the preview.
        Dim dialog As Form = Nothing
        co.Driving(Sub() co.Press(item),
                   Function(f)
                       ' Each report has an options window of its own type, so the window is
                       ' recognized by having a btnPrint property.
                       Dim print = f.GetType.GetProperty("btnPrint", flags)
                       ' A window without btnPrint is left for a later tick.
                       If print Is Nothing Then Return False
                       dialog = f
                       ' Print is clicked after this tick, on the window's own loop.
                       Company.Later(f, DirectCast(print.GetValue(f), Button))
                       Return True
                   End Function,
                   Closing(Of AR_ReportC1PrintDocument)(Sub(f)
                                                            ' The preview's document text, table rows included,
                                                            ' one per line.
                                                            text = Company.DocumentText(f.C1PrintDocument1)
                                                            ' Queued on the options window's loop, so it runs
                                                            ' after this step has closed the preview.
                                                            dialog.BeginInvoke(New Action(AddressOf dialog.Close))
                                                        End Sub))
        ' Each report shows its title and a row from the seeded data.
        Assert.Contains(title, text)
        Assert.Contains(row, text)
    End Sub

    <Fact>
    Public Sub AgingReport_EnterInTheCustomerCode_MovesToTheCustomerName()
        Dim landed As String = Nothing
        ' On the aging report's options window, Enter is pressed in the customer code field.
        co.Driving(Sub() co.Press(co.Main.RibbonButton20),
                   Company.On(Of AR_AgingReport)(Sub(f) PressEnter(f, f.cmbCustomerCode)),
                   Closing(Of AR_AgingReport)(Sub(f) landed = f.ActiveControl.Name))
        ' Read in the closing step, after the Enter has been handled: focus lands on the name
        ' field.
        Assert.Equal("cmbCustomerName", landed)
    End Sub
End Class
