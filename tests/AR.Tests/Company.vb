Imports System.IO
Imports System.Reflection
Imports C1.Win.C1FlexGrid

''' <summary>
''' A throw-away company started as the program starts it (Program.CreateMainForm with the host's
''' arguments), with the rows the host program keeps (business, chart of accounts, bank account)
''' and two sales items and a sales tax. Driving runs a job while the windows it opens are
''' answered step by step.
''' </summary>
Public Class Company
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ar-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly ConnectionString As String
    Public ReadOnly Main As MainFormAR
    ''' <summary>Texts of the message boxes shown while Driving ran.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button a message box is answered with: OK or Yes press its first button, anything else its second.</summary>
    Public Reply As DialogResult = DialogResult.OK
    ''' <summary>Answers for the next message boxes, in order, before Reply.</summary>
    Public ReadOnly Replies As New Queue(Of DialogResult)

    Public Sub New()
        ' The program is run in a US locale (README: LANG=en_US.UTF-8); its amounts are shown as
        ' currency text and read back with US rules.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Directory.CreateDirectory(Folder)
        ConnectionString = "Data Source=" & Path.Combine(Folder, "01", "MyDatabase.sdf")
        Main = Program.CreateMainForm({"01", ConnectionString, "0", Folder & Path.DirectorySeparatorChar, Today.AddYears(1).ToString("MM/dd/yyyy"),
                                       Utility.g_strMainDefaultAmeVersion, "C001", "N", "Test Company", "1"})
        Using db As New MyDatabaseContext(ConnectionString)
            Dim address As New Main_AddressInfo With {.Address1 = "100 Main Street", .City = "Springfield", .State = "IL", .Zip = "62701", .Phone = "217-555-0100"}
            db.Main_BusinessInfo.InsertOnSubmit(New Main_BusinessInfo With {.Id = 1, .BusinessID = "01", .BusinessName = "Test Company", .Status = True, .Main_AddressInfo = address})
            ' Ids 1..5 in this order; 2200 comes after 4000, so an account's Id is not its place by number.
            For Each a In {"1000 Cash in Bank", "1200 Accounts Receivable", "2100 Deposits", "4000 Sales", "2200 Sales Tax Payable"}
                db.GL_ChartOfAccounts.InsertOnSubmit(New GL_ChartOfAccounts With {.AccountActive = True, .AccountNumber = CDbl(a.Substring(0, 4)), .AccountName = a.Substring(5)})
            Next
            db.Main_CheckingAccounts.InsertOnSubmit(New Main_CheckingAccounts With {.BankName = "First Bank", .IdChartOfAccounts = 1})
            db.AR_SalesTaxes.InsertOnSubmit(New AR_SalesTaxes With {.SalesTaxID = "TX1", .Description = "State Sales Tax", .SalesTaxRate = 8})
            db.AR_SalesItems.InsertOnSubmit(New AR_SalesItems With {.SalesItemID = "WIDGET", .Description = "Blue widget", .UnitPrice = 25D, .Taxable = True})
            db.AR_SalesItems.InsertOnSubmit(New AR_SalesItems With {.SalesItemID = "SVC", .Description = "Service hour", .UnitPrice = 40D, .Taxable = False})
            db.SubmitChanges()
        End Using
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A customer with an address, as the customer screen saves one.</summary>
    Public Function AddCustomer(ByVal code As String, ByVal name As String) As Long
        Using db As New MyDatabaseContext(ConnectionString)
            Dim c As New AR_Customers With {.CustomerCode = code, .CustomerName = name, .CustomerActive = True, .CurrentBalance = 0, .CreditLimit = 0,
                                            .Terms = "Net 30", .BillingCycle = 2, .SalesTaxStatus = 1, .IdSalesTaxes = 1, .SuppressStatements = False,
                                            .Main_AddressInfo = New Main_AddressInfo With {.Address1 = "1 Elm St", .City = "Peoria", .State = "IL", .Zip = "61602", .Phone = "3095550100"}}
            db.AR_Customers.InsertOnSubmit(c)
            db.SubmitChanges()
            Return c.Id
        End Using
    End Function

    ''' <summary>An open invoice of one charge line (entry type 1), as the invoice screen saves one.</summary>
    Public Function AddInvoice(ByVal customerId As Long, ByVal number As String, ByVal day As Date, ByVal amount As Decimal) As Long
        Using db As New MyDatabaseContext(ConnectionString)
            Dim inv As New AR_Invoices With {.InvoiceType = "INV", .InvoiceNumber = number, .CustomerID = customerId, .InvoiceDate = day, .TotalAmount = amount,
                                             .BalanceDue = amount, .TaxSalesAmount = 0, .FreightAmount = 0, .Closed = False, .GLPosted = False, .CreateDate = day}
            inv.AR_InvoiceDetails.Add(New AR_InvoiceDetails With {.EntryType = "1", .SalesItemID = 2, .Description = "Service hour", .QtyDecimal = 1, .UnitPrice = amount, .Amount = amount, .Taxable = False})
            db.AR_Invoices.InsertOnSubmit(inv)
            db.AR_Customers.First(Function(c) c.Id = customerId).CurrentBalance += amount
            db.SubmitChanges()
            Return inv.Id
        End Using
    End Function

    Public Function Db() As MyDatabaseContext
        Return New MyDatabaseContext(ConnectionString)
    End Function

    ''' <summary>Clicks a ribbon button of the main window, as a click on its view does.</summary>
    Public Sub Press(ByVal item As C1.Win.C1Ribbon.RibbonItem)
        Assert.True(item.Enabled)
        GetType(C1.Win.C1Ribbon.RibbonItem).GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(item, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs job while a timer answers what it opens: a message box is recorded in Messages and
    ''' answered with the next of Replies, else with Reply; any other window on top is handed to the next step, which returns True
    ''' once it has acted on it. Windows still open a minute on are closed and the test fails.
    ''' </summary>
    Public Sub Driving(ByVal job As Action, ParamArray steps() As Func(Of Form, Boolean))
        Dim stepNo As Integer = 0
        Dim answered As New HashSet(Of Form)
        Dim settled As New HashSet(Of Form)
        Dim started = Date.Now
        Dim failure As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f IsNot Main)
                If top Is Nothing Then Return
                If (Date.Now - started).TotalSeconds > 60 Then
                    failure = "still open: " & top.GetType.Name & " after step " & stepNo & "; messages: " & String.Join(" / ", Messages)
                    top.Close()
                    Return
                End If
                Dim box = TryCast(top, ErrorForm)
                If box IsNot Nothing Then
                    If answered.Add(box) Then
                        Messages.Add(box.C1TextBox1.Text)
                        Dim answer = If(Replies.Count > 0, Replies.Dequeue(), Reply)
                        ' A box with one button shows only its second one.
                        Later(box, If(Not box.btnButton1.Visible OrElse answer = DialogResult.OK OrElse answer = DialogResult.Yes, If(box.btnButton1.Visible, box.btnButton1, box.btnButton2), box.btnButton2))
                    End If
                ElseIf settled.Add(top) Then
                    ' A window is first left a tick to finish showing.
                ElseIf stepNo < steps.Length AndAlso steps(stepNo)(top) Then
                    stepNo += 1
                End If
            End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Assert.True(failure Is Nothing, failure)
        Assert.Equal(steps.Length, stepNo)
    End Sub

    ''' <summary>Windows whose step action is still running (a window it opened may be on top).</summary>
    Private Shared ReadOnly Busy As New HashSet(Of Form)

    ''' <summary>A step that acts on the window of type T on top once no earlier action on it is running.</summary>
    Public Shared Function [On](Of T As Form)(ByVal action As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T OrElse Busy.Contains(f) Then Return False
                   Busy.Add(f)
                   f.BeginInvoke(Sub()
                                     Try
                                         action(DirectCast(f, T))
                                     Finally
                                         Busy.Remove(f)
                                     End Try
                                 End Sub)
                   Return True
               End Function
    End Function

    ''' <summary>Clicks a button once the window's current event is over.</summary>
    Public Shared Sub Later(ByVal f As Form, ByVal button As Button)
        f.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    ''' <summary>Types text into a grid cell through the grid's editor, as the user does (the edit events follow).</summary>
    Public Shared Sub Type(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Assert.True(CBool(GetType(C1FlexGrid).GetMethod("StartEditing", flags).Invoke(grid, {row, col, text, False})))
        GetType(C1FlexGrid).GetMethod("FinishEditing", flags).Invoke(grid, {False})
    End Sub

    ''' <summary>Picks a row of a customer list by its code, as choosing it from the drop-down does.</summary>
    Public Shared Sub Pick(ByVal combo As C1.Win.C1List.C1Combo, ByVal text As String)
        combo.Text = text
        combo.OpenCombo()
        combo.CloseCombo()
    End Sub

    ''' <summary>The texts a report document holds, its table cells included, one a line.</summary>
    Public Shared Function DocumentText(ByVal doc As C1.C1Preview.C1PrintDocument) As String
        Dim lines As New List(Of String)
        Dim walk As Action(Of IEnumerable(Of C1.C1Preview.RenderObject)) = Nothing
        walk = Sub(items)
                   For Each o In items
                       If TypeOf o Is C1.C1Preview.RenderText Then lines.Add(DirectCast(o, C1.C1Preview.RenderText).Text)
                       If TypeOf o Is C1.C1Preview.RenderParagraph Then lines.Add(DirectCast(o, C1.C1Preview.RenderParagraph).Text)
                       If TypeOf o Is C1.C1Preview.RenderArea Then walk(DirectCast(o, C1.C1Preview.RenderArea).Children)
                       Dim table = TryCast(o, C1.C1Preview.RenderTable)
                       If table IsNot Nothing Then
                           For r = 0 To table.Rows.Count - 1
                               lines.Add(String.Join(" | ", Enumerable.Range(0, table.Cols.Count).Select(Function(c) table.Cells(r, c).Text)))
                           Next
                       End If
                   Next
               End Sub
        walk(doc.Body.Children)
        Return String.Join(vbLf, lines)
    End Function

    ''' <summary>The text of a PDF file, laid out as printed.</summary>
    Public Shared Function PdfText(ByVal file As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Main.Dispose()
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
