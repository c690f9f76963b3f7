' Builds the selected receivables report into one print document and shows it in the preview. On
' load the form reads the preparer details and sets up the page frame. It then picks one builder
' by g_ReportIndex. Each builder parses its own parameter layout, queries a new database context
' and turns the results into object rows for AddTable, sometimes under AddSectionHeading lines.
' AddTable formats and totals only raw Decimal values, so builders pass preformatted strings for
' lines that must stay out of the totals. ComposeDocument runs last even when a builder throws, so
' the preview shows whatever was added before the error.
Imports C1.C1Preview

''' <summary>
''' The receivables report viewer (the shared ReportC1PrintDocumentForm). The screen that opens it
''' sets g_ReportIndex and the report's parameters in g_ReportParameters (each report reads its own
''' layout of them), and hands over a grid in fgTemp1, a list of selected Ids in m_lstSelectedIDs
''' or a period text in m_ReportTimePeriod where the report uses one. The report is laid out under
''' the company header, its title and the preparer footer, and shown in the preview, from which it
''' prints or is saved as PDF.
''' </summary>
Partial Friend Class AR_ReportC1PrintDocument
    ''' <summary>
    ''' Ids of the records to print; Nothing or an empty list prints every record.
    ''' </summary>
    Friend m_lstSelectedIDs As List(Of Long) = Nothing
    ''' <summary>
    ''' Used as the subtitle of the grid reports 4 and 22 and of the full payments list; the &amp;
    ''' "" at each use turns Nothing into an empty subtitle.
    ''' </summary>
    Friend m_ReportTimePeriod As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub AR_ReportC1PrintDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The preparer details arrive in a hashtable; only the value under key 13 is used, and
            ' a missing key or a Nothing value both become an empty string for SetupDocument.
            Dim hshPreparerInfo As New Hashtable
            GetPreparerInformation(hshPreparerInfo)
            SetupDocument(g_strMyCompanyName, g_strMyCompanyID, If(hshPreparerInfo.ContainsKey(13), hshPreparerInfo.Item(13) & "", ""))

            ' Any other index produces pages with only the header and footer.
            Select Case g_ReportIndex
                Case 0 : PrintReport_Customers(C1PrintDocument1, "Customer List")
                Case 1 : PrintReport_SalesPeople(C1PrintDocument1)
                Case 2 : PrintReport_SalesTaxes(C1PrintDocument1)
                Case 3 : PrintReport_SalesItems(C1PrintDocument1)
                Case 4 : PrintReport_Grid(C1PrintDocument1, "Invoice List", m_ReportTimePeriod)
                Case 6 : PrintReport_CustomerCredits(C1PrintDocument1)
                Case 7 : PrintReport_RecurringCharges(C1PrintDocument1)
                Case 8 : PrintReport_Shippers(C1PrintDocument1)
                Case 9 : PrintReport_CustomerInquiry(C1PrintDocument1)
                Case 10 : PrintReport_Aging(C1PrintDocument1)
                Case 11 : PrintReport_SalesBySalesItem(C1PrintDocument1)
                Case 12 : PrintReport_SalesByCustomer(C1PrintDocument1)
                Case 13 : PrintReport_SalesTax(C1PrintDocument1)
                Case 15 : PrintReport_Payments(C1PrintDocument1)
                Case 18 : PrintReport_PurchaseOrders(C1PrintDocument1)
                Case 21 : PrintReport_PostToGL(C1PrintDocument1)
                Case 22 : PrintReport_Grid(C1PrintDocument1, "Payments", m_ReportTimePeriod)
                Case 23 : PrintReport_Grid(C1PrintDocument1, "Customers with Duplicate Codes", "")
                Case 24 : PrintReport_Discounts(C1PrintDocument1)
                ' Both indexes share one builder; the comparison passes True only for 25, which
                ' adds a line for each use of each credit.
                Case 25, 26 : PrintReport_CreditBalance(C1PrintDocument1, g_ReportIndex = 25)
                ' Both indexes share one builder; the comparison passes True only for 28, which
                ' prints each sales person under a heading of their own.
                Case 27, 28 : PrintReport_SalesPerson(C1PrintDocument1, g_ReportIndex = 28)
                Case 29 : PrintReport_Customers(C1PrintDocument1, "Customer List - Basic")
                Case 30 : PrintReport_Customers(C1PrintDocument1, "Customer List - Complete")
                Case 31 : PrintReport_PaymentsFullList(C1PrintDocument1)
                Case eReportIndex._AR_ActivityHistoryReport : PrintReport_ActivityHistory(C1PrintDocument1)
            End Select
        Catch ex As Exception
            ' Most parameter-parsing failures land here: a date that will not parse or a part that
            ' is not there raises an exception, and the user gets this message instead of a crash.
            AMEMessageBoxShow(0, AME_Message_Type._Error, "The report could not be prepared." & vbCrLf & ex.Message)
        Finally
            ' The Finally block runs after the message box, so the cursor is always restored and
            ' the document is always composed, even when the body was left half built.
            Me.Cursor = Cursors.Default
            ComposeDocument()
        End Try
    End Sub

#Region "Page parts"
    ''' <summary>
    ''' A bold line that heads the table after it, such as a customer's name.
    ''' </summary>
    Private Sub AddSectionHeading(ByVal doc As C1PrintDocument, ByVal strText As String)
        Dim rt As New RenderText(strText)
        rt.Style.FontBold = True
        ' The top spacing sets the heading apart from the table above it when several sections
        ' follow each other.
        rt.Style.Spacing.Top = "0.1"
        doc.Body.Children.Add(rt)
    End Sub

    ''' <summary>
    ''' Lays out rows under a heading row: decimals as amounts, dates as short dates. The columns
    ''' in sumCols get a total row.
    ''' </summary>
    Private Sub AddTable(ByVal doc As C1PrintDocument, ByVal captions As String(), ByVal rows As IEnumerable(Of Object()), Optional ByVal sumCols As Integer() = Nothing)
        Dim rt As New RenderTable
        ' A fixed-pitch font keeps digits in the same column lined up from row to row.
        rt.CellStyle.Font = New Font("Consolas", 8)
        For c As Integer = 0 To captions.Length - 1
            rt.Cells(0, c).Text = captions(c)
        Next
        rt.Rows(0).Style.FontBold = True
        rt.Rows(0).Style.BackColor = Color.LightGray
        ' Marking row 0 as a page header repeats the captions at the top of every page the table
        ' spills onto.
        rt.RowGroups(0, 1).PageHeader = True
        ' There is one total slot per caption. Only Decimal cells add to it, so an integer count,
        ' a formatted string or a blank never changes a total. For example, 1.50D and 2.25D in one
        ' column give a total of 3.75.
        Dim totals(captions.Length - 1) As Decimal
        Dim intRow As Integer = 1
        For Each values In rows
            ' Math.Min lets a row be shorter or longer than the captions. A two-value customer
            ' heading row fills only the first two cells and leaves the rest blank, and values
            ' past the last caption are dropped.
            For c As Integer = 0 To Math.Min(values.Length, captions.Length) - 1
                Dim v As Object = values(c)
                If TypeOf v Is Decimal Then
                    rt.Cells(intRow, c).Text = Format(v, "#,##0.00")
                    rt.Cells(intRow, c).Style.TextAlignHorz = AlignHorzEnum.Right
                    totals(c) += CDec(v)
                ElseIf TypeOf v Is Date Then
                    ' A Nullable date that has a value boxes as Date and is handled here. A null
                    ' one boxes as Nothing, falls to the Else branch and prints as an empty
                    ' string.
                    rt.Cells(intRow, c).Text = CDate(v).ToShortDateString
                Else
                    ' Everything else, including integer counts, is printed as text with its
                    ' default alignment and is never totalled.
                    rt.Cells(intRow, c).Text = v & ""
                End If
            Next
            intRow += 1
        Next
        ' The total row goes at intRow, one past the last data row. With no data rows it becomes
        ' row 1 and shows zeros.
        If sumCols IsNot Nothing AndAlso sumCols.Length > 0 Then
            rt.Cells(intRow, 0).Text = "Total"
            For Each c In sumCols
                ' Each index in sumCols must be below captions.Length, because totals has no slot
                ' beyond that.
                rt.Cells(intRow, c).Text = Format(totals(c), "#,##0.00")
                rt.Cells(intRow, c).Style.TextAlignHorz = AlignHorzEnum.Right
            Next
            rt.Rows(intRow).Style.FontBold = True
        End If
        doc.Body.Children.Add(rt)
        ' This blank block keeps the next heading or table from touching this one.
        doc.Body.Children.Add(New RenderEmpty("0.15"))
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Wraps its arguments in an Object array so a table row can be written as one expression
    ''' inside a lambda.
    ''' </summary>
    Private Shared Function R(ByVal ParamArray values() As Object) As Object()
        Return values
    End Function

    Private Function IsSelected(ByVal id As Long) As Boolean
        ' A Nothing or empty list selects every record. Otherwise only listed Ids pass: with {5,
        ' 9}, Id 9 prints and Id 7 does not.
        Return m_lstSelectedIDs Is Nothing OrElse m_lstSelectedIDs.Count = 0 OrElse m_lstSelectedIDs.Contains(id)
    End Function

    Private Shared Function Amount(ByVal value As Decimal?) As Decimal
        ' A null amount becomes zero, so sums and differences never meet Nothing. The Decimal
        ' result also tells AddTable to format and total the cell.
        Return If(value, 0D)
    End Function

    ''' <summary>
    ''' Blank parts are left out so that no separator is doubled or left hanging. City, state and
    ''' zip are joined by spaces and trimmed into one part, which drops out when all three are
    ''' empty. A Nothing address gives an empty string.
    ''' </summary>
    Private Shared Function AddressText(ByVal a As Main_AddressInfo, Optional ByVal separator As String = ", ") As String
        If a Is Nothing Then Return ""
        Dim parts = {a.Address1, a.Address2, (a.City & " " & a.State & " " & a.Zip).Trim}
        Return String.Join(separator, parts.Where(Function(p) Not String.IsNullOrWhiteSpace(p)))
    End Function

    Private Shared Function PhoneText(ByVal a As Main_AddressInfo) As String
        Return If(a Is Nothing, "", a.Phone & "")
    End Function

    ''' <summary>
    ''' The report parameters split at separator, each part trimmed.
    ''' </summary>
    Private Shared Function Params(ByVal separator As String) As String()
        ' StringSplitOptions.None keeps empty parts, so positions stay fixed: "a;b;" split at ";"
        ' gives "a", "b" and a final "". A Nothing parameter string yields one empty part.
        Return (g_ReportParameters & "").Split({separator}, StringSplitOptions.None).Select(Function(p) p.Trim).ToArray
    End Function

    ''' <summary>
    ''' "All", "ALL", "0" and "" stand for no filter.
    ''' </summary>
    Private Shared Function IsAll(ByVal value As String) As Boolean
        ' The check ignores case and treats whitespace as empty, so "all", "ALL", " " and "0" all
        ' mean no filter.
        Return String.IsNullOrWhiteSpace(value) OrElse value.Equals("All", StringComparison.OrdinalIgnoreCase) OrElse value = "0"
    End Function

    Private Shared Function PeriodText(ByVal datFrom As Date, ByVal datTo As Date) As String
        Return "From " & datFrom.ToShortDateString & " To " & datTo.ToShortDateString
    End Function
#End Region

#Region "Lists"
    ' 0, 29, 30: customers (the selected ones)
    Private Sub PrintReport_Customers(ByVal doc As C1PrintDocument, ByVal strTitle As String)
        SetupReportTitle(doc, strTitle)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Rows are ordered by code in the query. IsSelected then runs on the loaded list, and
        ' Where keeps that order.
        Dim customers = (From c In db.AR_Customers Order By c.CustomerCode Select c).ToList.Where(Function(c) IsSelected(c.Id)).ToList
        ' Index 0 has no case of its own and takes the Case Else layout.
        Select Case g_ReportIndex
            Case 29
                AddTable(doc, {"Code", "Name", "Phone", "Contact", "E-mail"},
                         customers.Select(Function(c) R(c.CustomerCode, c.CustomerName, PhoneText(c.Main_AddressInfo),
                                                        If(c.Main_AddressInfo Is Nothing, "", c.Main_AddressInfo.ContactPerson),
                                                        If(c.Main_AddressInfo Is Nothing, "", c.Main_AddressInfo.Email))))
            Case 30
                ' The ten-column layout is turned landscape so it fits across the page.
                doc.PageLayout.PageSettings.Landscape = True
                ' Only column 7, Balance, is totalled. Credit Limit is a Decimal, so it is
                ' formatted and right-aligned, but it gets no total. A null CustomerActive prints
                ' as "Inactive".
                AddTable(doc, {"Code", "Name", "Address", "Phone / E-mail", "Terms", "Tax Code", "Credit Limit", "Balance", "Last Activity", "Status"},
                         customers.Select(Function(c) R(c.CustomerCode, c.CustomerName, AddressText(c.Main_AddressInfo, vbCrLf),
                                                        PhoneText(c.Main_AddressInfo) & vbCrLf & If(c.Main_AddressInfo Is Nothing, "", c.Main_AddressInfo.Email),
                                                        c.Terms, If(c.AR_SalesTaxes Is Nothing, "", c.AR_SalesTaxes.SalesTaxID),
                                                        Amount(c.CreditLimit), Amount(c.CurrentBalance), c.LastActivityDate,
                                                        If(If(c.CustomerActive, False), "Active", "Inactive"))), {7})
            Case Else
                ' Column 4, Balance, gets the total row.
                AddTable(doc, {"Code", "Name", "Address", "Phone", "Balance", "Status"},
                         customers.Select(Function(c) R(c.CustomerCode, c.CustomerName, AddressText(c.Main_AddressInfo), PhoneText(c.Main_AddressInfo),
                                                        Amount(c.CurrentBalance), If(If(c.CustomerActive, False), "Active", "Inactive"))), {4})
        End Select
    End Sub

    ' 1: sales people
    Private Sub PrintReport_SalesPeople(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Sales People")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        AddTable(doc, {"ID", "Name", "Address", "Phone"},
                 (From s In db.AR_SalesPeople Order By s.SalesPersonID Select s).ToList.Select(
                    Function(s) R(s.SalesPersonID, (s.FName & " " & s.MName & " " & s.LName).Replace("  ", " ").Trim, AddressText(s.Main_AddressInfo), PhoneText(s.Main_AddressInfo))))
    End Sub

    ' 2: sales taxes
    Private Sub PrintReport_SalesTaxes(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Sales Taxes")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        AddTable(doc, {"Code", "Description", "Rate (%)"},
                 (From s In db.AR_SalesTaxes Order By s.SalesTaxID Select s).ToList.Select(Function(s) R(s.SalesTaxID, s.Description, Format(s.SalesTaxRate, "0.000"))))
    End Sub

    ' 3: sales items
    Private Sub PrintReport_SalesItems(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Sales Items")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Unit Price is a Decimal and is formatted as an amount, but no sumCols are given, so it
        ' gets no total row. A null Taxable prints "No".
        AddTable(doc, {"Item #", "Description", "Unit Price", "Taxable", "G/L Account"},
                 (From s In db.AR_SalesItems Order By s.SalesItemID Select s).ToList.Select(
                    Function(s) R(s.SalesItemID, s.Description, Amount(s.UnitPrice), If(If(s.Taxable, False), "Yes", "No"),
                                  If(s.GL_ChartOfAccounts Is Nothing, "", s.GL_ChartOfAccounts.AccountNumber & " " & s.GL_ChartOfAccounts.AccountName))))
    End Sub

    ' 6: customer credits
    Private Sub PrintReport_CustomerCredits(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Customer Credits")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Amount and Balance, columns 4 and 5, are totalled.
        AddTable(doc, {"Code", "Customer", "Date", "Type", "Amount", "Balance"},
                 (From c In db.AR_Credits Order By c.AR_Customers.CustomerCode, c.CreditDate Select c).ToList.Select(
                    Function(c) R(c.AR_Customers.CustomerCode, c.AR_Customers.CustomerName, c.CreditDate, c.CreditTypeInfo, Amount(c.CreditAmount), Amount(c.CreditCurrentBalance))), {4, 5})
    End Sub

    ' 7: recurring charges
    Private Sub PrintReport_RecurringCharges(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Recurring Charges")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Only Total, column 4, is totalled.
        AddTable(doc, {"Code", "Customer", "Description", "P.O. #", "Total", "Last Posted"},
                 (From c In db.AR_RecurringChargesInfo Order By c.AR_Customers.CustomerCode Select c).ToList.Select(
                    Function(c) R(c.AR_Customers.CustomerCode, c.AR_Customers.CustomerName, c.RecurringDescription, c.PONumber, Amount(c.TotalAmount), c.LastPostedDate)), {4})
    End Sub

    ' 8: shippers
    Private Sub PrintReport_Shippers(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Shippers")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        AddTable(doc, {"ID", "Name", "Address", "Phone", "Web Site"},
                 (From s In db.AR_Shippers Order By s.ShipperID Select s).ToList.Select(
                    Function(s) R(s.ShipperID, s.Name, AddressText(s.Main_AddressInfo), PhoneText(s.Main_AddressInfo), s.Website)))
    End Sub

    ' 4, 22, 23: the grid the screen shows
    Private Sub PrintReport_Grid(ByVal doc As C1PrintDocument, ByVal strTitle As String, ByVal strSubTitle As String)
        SetupReportTitle(doc, strTitle, strSubTitle & "")
        ' Without a handed-over grid, only the title and subtitle appear.
        If fgTemp1 IsNot Nothing Then AddGridTable(doc, fgTemp1)
    End Sub

    ' 31: payments (the selected ones) with the invoices they paid
    Private Sub PrintReport_PaymentsFullList(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Payments - Full List", m_ReportTimePeriod & "")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Payments are ordered by date in the query and then narrowed by IsSelected in memory.
        Dim payments = (From p In db.AR_Payments Order By p.PaymentDate Select p).ToList.Where(Function(p) IsSelected(p.Id))
        ' Applied counts only detail lines linked to an invoice. A payment of 100 with a 60 line
        ' on an invoice and a 40 line without one shows Applied 60. The Invoices column joins the
        ' numbers of the linked invoices.
        AddTable(doc, {"Date", "Code", "Customer", "Check #", "Amount", "Applied", "Invoices"},
                 payments.Select(Function(p) R(p.PaymentDate, p.AR_Customers.CustomerCode, p.AR_Customers.CustomerName, p.PaymentCheckNumber, Amount(p.PaymentAmount),
                                               p.AR_PaymentDetails.Where(Function(d) d.InvoiceID.HasValue).Sum(Function(d) Amount(d.PaymentAmount)),
                                               String.Join(", ", p.AR_PaymentDetails.Where(Function(d) d.AR_Invoices IsNot Nothing).Select(Function(d) d.AR_Invoices.InvoiceNumber)))), {4, 5})
    End Sub
#End Region

#Region "Report dialogs"
    ' 9: customer inquiry. Parameters "as of;code;YES|NO split;YES|NO itemize".
    Private Sub PrintReport_CustomerInquiry(ByVal doc As C1PrintDocument)
        Dim p = Params(";")
        ' DateTime.Parse reads the as-of date in the current culture.
        Dim datAsOf As Date = DateTime.Parse(p(0))
        Dim strCode As String = p(1)
        Dim blnSplit As Boolean = p(2).StartsWith("YES")
        Dim blnItemize As Boolean = p(3).StartsWith("YES")
        SetupReportTitle(doc, "Customer Inquiry", "As of " & datAsOf.ToShortDateString & If(IsAll(strCode), "", "  Customer " & strCode))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Invoices with any nonzero balance are kept, negative ones included. The customer filter
        ' is skipped only when the code part is empty.
        Dim invoices = (From i In db.AR_Invoices
                        Where i.InvoiceDate <= datAsOf AndAlso i.BalanceDue <> 0 AndAlso (strCode = "" OrElse i.AR_Customers.CustomerCode = strCode)
                        Order By i.AR_Customers.CustomerCode, i.InvoiceDate Select i).ToList
        ' Without the split option, every invoice falls into one group with an empty key, so the
        ' report is a single table with one total row.
        Dim groups = If(blnSplit, invoices.GroupBy(Function(i) i.AR_Customers.CustomerCode & " - " & i.AR_Customers.CustomerName).ToList,
                                  invoices.GroupBy(Function(i) "").ToList)
        For Each g In groups
            If blnSplit Then AddSectionHeading(doc, g.Key)
            Dim rows As New List(Of Object())
            For Each i In g
                ' Paid is total minus balance: a total of 500 with a balance of 120 shows Paid
                ' 380.
                rows.Add(R(i.AR_Customers.CustomerCode, i.InvoiceNumber, i.InvoiceDate, i.InvoiceDueDate, Amount(i.TotalAmount), Amount(i.TotalAmount) - Amount(i.BalanceDue), Amount(i.BalanceDue)))
                If blnItemize Then
                    For Each d In i.AR_InvoiceDetails
                        ' Item lines go in the Due Date column, indented. Their amount is
                        ' preformatted text, so it is not added to the Total column's sum.
                        rows.Add(R("", "", "", "   " & d.Description, Format(Amount(d.Amount), "#,##0.00"), "", ""))
                    Next
                End If
            Next
            ' Each group gets its own table and its own totals.
            AddTable(doc, {"Code", "Invoice #", "Date", "Due Date", "Total", "Paid", "Balance"}, rows, {4, 5, 6})
        Next
    End Sub

    ' 10: aging. The parameters are the header text the dialog builds.
    Private Sub PrintReport_Aging(ByVal doc As C1PrintDocument)
        Dim strParams As String = g_ReportParameters & ""
        ' The as-of date is the text before the first " As of".
        Dim datAsOf As Date = DateTime.Parse(strParams.Substring(0, strParams.IndexOf(" As of")))
        ' The lazy match takes the shortest text between " From " and " to ". A placeholder
        ' starting with "Customer Code from" means there is no lower bound.
        Dim mFrom = System.Text.RegularExpressions.Regex.Match(strParams, " From (.*?) to ")
        Dim strFromCode As String = If(mFrom.Success AndAlso Not mFrom.Groups(1).Value.StartsWith("Customer Code from"), mFrom.Groups(1).Value, "")
        Dim mTo = System.Text.RegularExpressions.Regex.Match(strParams, " to (.*?) With Currency Code")
        ' Text containing "Last Customer Code" means there is no upper bound.
        Dim strToCode As String = If(mTo.Success AndAlso Not mTo.Groups(1).Value.Contains("Last Customer Code"), mTo.Groups(1).Value.Trim, "")
        ' Every "<n> Days" in the text is read in order. At least three are needed, since
        ' intervals(0) to intervals(2) set both the buckets and the captions.
        Dim intervals = System.Text.RegularExpressions.Regex.Matches(strParams, "(\d+) Days").Cast(Of System.Text.RegularExpressions.Match).Select(Function(m) CInt(m.Groups(1).Value)).ToArray
        Dim blnTotalsOnly As Boolean = strParams.Contains(", Total Only")
        Dim blnSuppressZero As Boolean = strParams.Contains(", Suppress Where")
        Dim blnByName As Boolean = strParams.Contains("Sorted by Customer Name")
        Dim blnCreditInline As Boolean = strParams.Contains("Credit inline")
        SetupReportTitle(doc, "Aging Report", "As of " & datAsOf.ToShortDateString & "  (" & String.Join(" / ", intervals) & " days)")

        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' The code bounds are inclusive and ignore case. Suppressing zero balances tests
        ' CurrentBalance, not the open invoices found below.
        Dim customers = (From c In db.AR_Customers Select c).ToList.Where(Function(c) (strFromCode = "" OrElse String.Compare(c.CustomerCode, strFromCode, True) >= 0) AndAlso
                                                                              (strToCode = "" OrElse String.Compare(c.CustomerCode, strToCode, True) <= 0) AndAlso
                                                                              (Not blnSuppressZero OrElse Amount(c.CurrentBalance) <> 0))
        customers = If(blnByName, customers.OrderBy(Function(c) c.CustomerName), customers.OrderBy(Function(c) c.CustomerCode))
        Dim rows As New List(Of Object())
        Dim creditRows As New List(Of Object())
        For Each c In customers
            ' Five slots are declared but only 0 to 3 are filled. Slot 4 stays zero, so
            ' buckets.Sum equals the sum of the four buckets.
            Dim buckets(4) As Decimal
            Dim lines As New List(Of Object())
            ' Only invoices that are not closed, are dated on or before the as-of date and have a
            ' nonzero balance are aged, oldest first.
            For Each i In c.AR_Invoices.Where(Function(x) Not x.Closed AndAlso x.InvoiceDate.HasValue AndAlso x.InvoiceDate.Value <= datAsOf AndAlso Amount(x.BalanceDue) <> 0).OrderBy(Function(x) x.InvoiceDate)
                ' CInt rounds TotalDays to a whole number. An invoice dated 30 days before the
                ' as-of date gives 30.
                Dim intDays As Integer = CInt((datAsOf - i.InvoiceDate.Value).TotalDays)
                ' Each bound is inclusive. With intervals {30, 60, 90}: 30 days goes to bucket 0,
                ' 31 to bucket 1, 75 to bucket 2, and 91 to bucket 3.
                Dim intBucket As Integer = If(intDays <= intervals(0), 0, If(intDays <= intervals(1), 1, If(intDays <= intervals(2), 2, 3)))
                Dim values = R(c.CustomerCode, i.InvoiceNumber, i.InvoiceDate, 0D, 0D, 0D, 0D, Amount(i.BalanceDue))
                ' The balance lands in column 3 plus the bucket, so bucket 1 fills column 4,
                ' "31-60". The last column always repeats the balance.
                values(3 + intBucket) = Amount(i.BalanceDue)
                buckets(intBucket) += Amount(i.BalanceDue)
                lines.Add(values)
            Next
            Dim decCredit As Decimal = c.AR_Credits.Sum(Function(x) Amount(x.CreditCurrentBalance))
            ' A customer is skipped when it has no aged invoices and no credit.
            If lines.Count = 0 AndAlso decCredit = 0 Then Continue For
            If blnTotalsOnly Then
                ' In totals-only mode each customer gets one row of bucket sums, and the second
                ' column shows the name.
                rows.Add(R(c.CustomerCode, c.CustomerName, "", buckets(0), buckets(1), buckets(2), buckets(3), buckets.Sum))
            Else
                ' In detail mode a two-value row heads the customer's invoice lines, with the name
                ' in the Invoice # column.
                rows.Add(R(c.CustomerCode, c.CustomerName))
                rows.AddRange(lines)
            End If
            If decCredit <> 0 Then
                ' An inline credit is a negative amount in the first bucket and in the balance, so
                ' a credit of 50 lowers both totals by 50. Otherwise the credit goes to a separate
                ' table after the aging table.
                If blnCreditInline Then rows.Add(R(c.CustomerCode, "Credit", "", -decCredit, 0D, 0D, 0D, -decCredit)) Else creditRows.Add(R(c.CustomerCode, c.CustomerName, decCredit))
            End If
        Next
        ' The captions follow the intervals: {30, 60, 90} gives "0-30", "31-60", "61-90" and "Over
        ' 90".
        AddTable(doc, {"Code", If(blnTotalsOnly, "Name", "Invoice #"), "Date", "0-" & intervals(0), (intervals(0) + 1) & "-" & intervals(1), (intervals(1) + 1) & "-" & intervals(2), "Over " & intervals(2), "Balance"}, rows, {3, 4, 5, 6, 7})
        If creditRows.Count > 0 Then
            AddSectionHeading(doc, "Customer Credits")
            AddTable(doc, {"Code", "Name", "Credit"}, creditRows, {2})
        End If
    End Sub

    ' 11: sales by sales item. Parameters "from-to~item Id|ALL~sales person Id|ALL~1 suppress zero|0".
    Private Sub PrintReport_SalesBySalesItem(ByVal doc As C1PrintDocument)
        Dim p = Params("~")
        ' The date range is split at every hyphen, and only the first two pieces are read as
        ' dates.
        Dim dates = p(0).Split("-"c)
        Dim datFrom As Date = DateTime.Parse(dates(0)), datTo As Date = DateTime.Parse(dates(1))
        Dim strItem As String = p(1), strPerson As String = p(2)
        ' Suppression is on only when the fourth part is exactly "1".
        Dim blnSuppressZero As Boolean = p(3) = "1"
        SetupReportTitle(doc, "Sales by Sales Item", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Lines without a sales item are dropped in the query. The item and sales person filters
        ' compare Id text in memory.
        Dim details = (From d In db.AR_InvoiceDetails Where d.AR_Invoices.InvoiceDate >= datFrom AndAlso d.AR_Invoices.InvoiceDate <= datTo AndAlso d.SalesItemID IsNot Nothing Select d).ToList.Where(
            Function(d) (IsAll(strItem) OrElse d.SalesItemID.Value.ToString = strItem) AndAlso (IsAll(strPerson) OrElse d.AR_Invoices.SalesPersonID.ToString = strPerson))
        ' Quantity uses QtyDecimal when it is set, else Quantity, else 0. Quantity is a Decimal,
        ' so it is totalled, while the line count is an integer and is not.
        Dim rows = details.GroupBy(Function(d) d.AR_SalesItems).OrderBy(Function(g) g.Key.SalesItemID).Select(
            Function(g) R(g.Key.SalesItemID, g.Key.Description, g.Sum(Function(d) If(d.QtyDecimal, CDec(If(d.Quantity, 0)))), g.Count, g.Sum(Function(d) Amount(d.Amount)))).Where(
            Function(x) Not blnSuppressZero OrElse CDec(x(4)) <> 0)
        AddTable(doc, {"Item #", "Description", "Quantity", "Lines", "Amount"}, rows, {2, 4})
    End Sub

    ' 12: sales by customer. Parameters "from|to|code|0|sales person Id|0|other|1 by name|0|".
    Private Sub PrintReport_SalesByCustomer(ByVal doc As C1PrintDocument)
        Dim p = Params("|")
        ' Parts 0, 1, 2 and 3 and the flag in part 5 are read; part 5 must be exactly "1" to sort
        ' by name.
        Dim datFrom As Date = DateTime.Parse(p(0)), datTo As Date = DateTime.Parse(p(1))
        Dim strCode As String = p(2), strPerson As String = p(3)
        Dim blnByName As Boolean = p(5) = "1"
        SetupReportTitle(doc, "Sales by Customer", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim invoices = (From i In db.AR_Invoices Where i.InvoiceDate >= datFrom AndAlso i.InvoiceDate <= datTo Select i).ToList.Where(
            Function(i) (IsAll(strCode) OrElse i.AR_Customers.CustomerCode = strCode) AndAlso (IsAll(strPerson) OrElse i.SalesPersonID.ToString = strPerson))
        ' Grouping is by the customer entity, so each customer gets one row whatever order its
        ' invoices load in.
        Dim groups = invoices.GroupBy(Function(i) i.AR_Customers)
        groups = If(blnByName, groups.OrderBy(Function(g) g.Key.CustomerName), groups.OrderBy(Function(g) g.Key.CustomerCode))
        AddTable(doc, {"Code", "Customer", "Invoices", "Sales", "Sales Tax", "Shipping", "Total"},
                 groups.Select(Function(g) R(g.Key.CustomerCode, g.Key.CustomerName, g.Count,
                                             g.Sum(Function(i) Amount(i.TotalAmount) - Amount(i.TaxSalesAmount) - Amount(i.FreightAmount)),
                                             g.Sum(Function(i) Amount(i.TaxSalesAmount)), g.Sum(Function(i) Amount(i.FreightAmount)), g.Sum(Function(i) Amount(i.TotalAmount)))), {3, 4, 5, 6})
    End Sub

    ' 13: sales tax. Parameters "from,to,tax Id," or "from,to, " for every tax code.
    Private Sub PrintReport_SalesTax(ByVal doc As C1PrintDocument)
        Dim p = Params(",")
        Dim datFrom As Date = DateTime.Parse(p(0)), datTo As Date = DateTime.Parse(p(1))
        ' A blank third part is trimmed to "", which IsAll treats as every tax code.
        Dim strTaxID As String = p(2)
        SetupReportTitle(doc, "Sales Tax Report", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim invoices = (From i In db.AR_Invoices Where i.InvoiceDate >= datFrom AndAlso i.InvoiceDate <= datTo Select i).ToList.Where(
            Function(i) IsAll(strTaxID) OrElse i.TaxCodeID.ToString = strTaxID)
        ' The tax codes are loaded once and looked up in memory for each group.
        Dim taxes = (From t In db.AR_SalesTaxes Select t).ToList
        AddTable(doc, {"Tax Code", "Description", "Rate (%)", "Invoices", "Taxable Sales", "Non-Taxable Sales", "Sales Tax"},
                 invoices.GroupBy(Function(i) If(i.TaxCodeID, 0L)).OrderBy(Function(g) g.Key).Select(
                    Function(g)
                        Dim t = taxes.FirstOrDefault(Function(x) x.Id = g.Key)
                        Dim decTaxable As Decimal = g.Sum(Function(i) i.AR_InvoiceDetails.Where(Function(d) If(d.Taxable, False)).Sum(Function(d) Amount(d.Amount)))
                        ' Non-taxable sales is all detail amounts minus the taxable ones: 100
                        ' taxable plus 40 other gives 100 and 40.
                        Dim decAll As Decimal = g.Sum(Function(i) i.AR_InvoiceDetails.Sum(Function(d) Amount(d.Amount)))
                        Return R(If(t Is Nothing, "(none)", t.SalesTaxID), If(t Is Nothing, "", t.Description), If(t Is Nothing, "", Format(t.SalesTaxRate, "0.000")),
                                 g.Count, decTaxable, decAll - decTaxable, g.Sum(Function(i) Amount(i.TaxSalesAmount)))
                    End Function), {4, 5, 6})
    End Sub

    ' 15: payments. The parts of the parameters are joined by the dialog's separator texts.
    Private Sub PrintReport_Payments(ByVal doc As C1PrintDocument)
        Dim s As String = g_ReportParameters & ""
        ' The text before the first String135162 is the from date. The remainder after it is cut
        ' the same way at String135168 for the to date.
        Dim datFrom As Date = DateTime.Parse(s.Substring(0, s.IndexOf(LocalizedString.String135162)))
        s = s.Substring(s.IndexOf(LocalizedString.String135162) + LocalizedString.String135162.Length)
        Dim datTo As Date = DateTime.Parse(s.Substring(0, s.IndexOf(LocalizedString.String135168)))
        s = s.Substring(s.IndexOf(LocalizedString.String135168) + LocalizedString.String135168.Length)
        Dim strCode As String = ""
        ' A remainder starting with String135174 means every customer. Otherwise the code is the
        ' text up to String135180.
        If Not s.StartsWith(LocalizedString.String135174) Then strCode = s.Substring(0, s.IndexOf(LocalizedString.String135180))
        Dim blnByName As Boolean = s.EndsWith(LocalizedString.String135186)
        SetupReportTitle(doc, "Payment Report", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim payments = (From p In db.AR_Payments Where p.PaymentDate >= datFrom AndAlso p.PaymentDate <= datTo Select p).ToList.Where(
            Function(p) strCode = "" OrElse p.AR_Customers.CustomerCode = strCode)
        payments = If(blnByName, payments.OrderBy(Function(p) p.AR_Customers.CustomerName).ThenBy(Function(p) p.PaymentDate),
                                 payments.OrderBy(Function(p) p.AR_Customers.CustomerCode).ThenBy(Function(p) p.PaymentDate))
        AddTable(doc, {"Date", "Code", "Customer", "Check #", "Amount", "Applied", "Unapplied"},
                 payments.Select(Function(p)
                                     ' Applied counts only detail lines linked to an invoice.
                                     ' Unapplied is the rest: a payment of 100 with 70 applied
                                     ' shows 30.
                                     Dim decApplied As Decimal = p.AR_PaymentDetails.Where(Function(d) d.InvoiceID.HasValue).Sum(Function(d) Amount(d.PaymentAmount))
                                     Return R(p.PaymentDate, p.AR_Customers.CustomerCode, p.AR_Customers.CustomerName, p.PaymentCheckNumber, Amount(p.PaymentAmount), decApplied, Amount(p.PaymentAmount) - decApplied)
                                 End Function), {4, 5, 6})
    End Sub

    ' 18: purchase orders. Parameters "from;to;code|All;PO|ALL;Y|N;".
    Private Sub PrintReport_PurchaseOrders(ByVal doc As C1PrintDocument)
        Dim p = Params(";")
        Dim datFrom As Date = DateTime.Parse(p(0)), datTo As Date = DateTime.Parse(p(1))
        Dim strCode As String = p(2), strPO As String = p(3)
        ' Sorting is by name only when the fifth part is exactly "Y". Either way rows are ordered
        ' by P.O. number within each customer.
        Dim blnByName As Boolean = p(4) = "Y"
        SetupReportTitle(doc, "Purchase Order Report", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Only invoices with a nonblank P.O. number are read. The customer and P.O. filters then
        ' run in memory.
        Dim invoices = (From i In db.AR_Invoices Where i.InvoiceDate >= datFrom AndAlso i.InvoiceDate <= datTo AndAlso i.PONumber <> "" Select i).ToList.Where(
            Function(i) (IsAll(strCode) OrElse i.AR_Customers.CustomerCode = strCode) AndAlso (IsAll(strPO) OrElse i.PONumber = strPO))
        invoices = If(blnByName, invoices.OrderBy(Function(i) i.AR_Customers.CustomerName).ThenBy(Function(i) i.PONumber),
                                 invoices.OrderBy(Function(i) i.AR_Customers.CustomerCode).ThenBy(Function(i) i.PONumber))
        AddTable(doc, {"P.O. #", "Code", "Customer", "Invoice #", "Date", "Total", "Balance"},
                 invoices.Select(Function(i) R(i.PONumber, i.AR_Customers.CustomerCode, i.AR_Customers.CustomerName, i.InvoiceNumber, i.InvoiceDate, Amount(i.TotalAmount), Amount(i.BalanceDue))), {5, 6})
    End Sub

    ' 21: one posting to the G/L. Parameters "posting Id|".
    Private Sub PrintReport_PostToGL(ByVal doc As C1PrintDocument)
        ' The first part is the posting Id. CLng raises an exception on text that is not a number.
        Dim lngPostID As Long = CLng(Params("|")(0))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim post = (From p In db.Main_PostToGL Where p.Id = lngPostID).FirstOrDefault
        ' The period and entry date are added only when the posting row is found. A missing start
        ' or end date prints as Date.MinValue.
        SetupReportTitle(doc, "Accounts Receivable Posted to G/L", "Posting #" & lngPostID &
                         If(post Is Nothing, "", "  " & PeriodText(If(post.StartDate, Date.MinValue), If(post.EndDate, Date.MinValue)) & "  Entry Date " & If(post.EntryDate.HasValue, post.EntryDate.Value.ToShortDateString, "")))
        Dim accounts = (From a In db.GL_ChartOfAccounts Select a).ToList
        Dim rows As New List(Of Object())
        ' Ledger entries print in Id order, and each of their detail lines becomes one row.
        For Each l In (From g In db.GL_Ledger Where g.PostID = lngPostID Order By g.Id Select g).ToList
            For Each d In l.GL_LedgerDetails
                Dim acc = accounts.FirstOrDefault(Function(a) a.Id = If(d.IdAccount, 0L))
                ' A detail flagged as a credit goes in the Credit column, and any other, including
                ' a null flag, goes in Debit. An amount of 25 with Credit True prints 0 and 25.
                rows.Add(R(l.EntryDate, l.InvoiceNumber, l.AdditionalEntryDesc, If(acc Is Nothing, "", acc.AccountNumber & " " & acc.AccountName),
                           If(If(d.Credit, False), 0D, Amount(d.Amount)), If(If(d.Credit, False), Amount(d.Amount), 0D)))
            Next
        Next
        AddTable(doc, {"Date", "Invoice #", "Description", "G/L Account", "Debit", "Credit"}, rows, {4, 5})
    End Sub

    ' 24: discounts. Parameters "from&to&code&Y|N&", or "from&to&0Y|N&" for every customer.
    Private Sub PrintReport_Discounts(ByVal doc As C1PrintDocument)
        Dim p = Params(g_strReportParamSeparator)
        Dim datFrom As Date = DateTime.Parse(p(0)), datTo As Date = DateTime.Parse(p(1))
        ' The parameters come in two shapes. "F, T, C, Y, ''" has five parts, with the code in
        ' part 2 and the flag in part 3. "F, T, 0Y, ''" has four, so the code is empty and the
        ' flag is part 2 without its first character.
        Dim strCode As String = If(p.Length > 4, p(2), "")
        Dim blnByName As Boolean = If(p.Length > 4, p(3), p(2).Substring(1)) = "Y"
        SetupReportTitle(doc, "Discount Report", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' A negative detail amount counts as a discount.
        Dim details = (From d In db.AR_InvoiceDetails Where d.Amount < 0 AndAlso d.AR_Invoices.InvoiceDate >= datFrom AndAlso d.AR_Invoices.InvoiceDate <= datTo Select d).ToList.Where(
            Function(d) strCode = "" OrElse d.AR_Invoices.AR_Customers.CustomerCode = strCode)
        details = If(blnByName, details.OrderBy(Function(d) d.AR_Invoices.AR_Customers.CustomerName), details.OrderBy(Function(d) d.AR_Invoices.AR_Customers.CustomerCode))
        AddTable(doc, {"Code", "Customer", "Invoice #", "Date", "Description", "Discount"},
                 details.Select(Function(d) R(d.AR_Invoices.AR_Customers.CustomerCode, d.AR_Invoices.AR_Customers.CustomerName, d.AR_Invoices.InvoiceNumber, d.AR_Invoices.InvoiceDate, d.Description, Amount(d.Amount))), {5})
    End Sub

    ' 25 (with the credits' uses), 26 (one line a customer). Parameters "as of:code:1 by name|0:".
    Private Sub PrintReport_CreditBalance(ByVal doc As C1PrintDocument, ByVal blnDetails As Boolean)
        Dim p = Params(":")
        Dim n As Integer = p.Length
        ' The date may itself contain colons, so everything before the last three parts is joined
        ' back. "D 10:30:00:C1:1:" gives the date "D 10:30:00", the code "C1" and the flag "1".
        Dim datAsOf As Date = DateTime.Parse(String.Join(":", p.Take(n - 3)))
        Dim strCode As String = p(n - 3)
        Dim blnByName As Boolean = p(n - 2) = "1"
        SetupReportTitle(doc, If(blnDetails, "Credit Balance Details", "Credit Balance Reconciliation"), "As of " & datAsOf.ToShortDateString)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Only an empty code means every customer.
        Dim credits = (From c In db.AR_Credits Where c.CreditDate <= datAsOf Select c).ToList.Where(Function(c) strCode = "" OrElse c.AR_Customers.CustomerCode = strCode)
        Dim groups = credits.GroupBy(Function(c) c.AR_Customers)
        groups = If(blnByName, groups.OrderBy(Function(g) g.Key.CustomerName), groups.OrderBy(Function(g) g.Key.CustomerCode))
        If blnDetails Then
            Dim rows As New List(Of Object())
            For Each g In groups
                For Each c In g.OrderBy(Function(x) x.CreditDate)
                    ' Used is the credit amount minus its current balance: a credit of 200 with 50
                    ' left shows 150 used.
                    rows.Add(R(g.Key.CustomerCode, g.Key.CustomerName, c.CreditDate, c.CreditTypeInfo, Amount(c.CreditAmount), Amount(c.CreditAmount) - Amount(c.CreditCurrentBalance), Amount(c.CreditCurrentBalance)))
                    For Each u In c.AR_CreditDetails
                        ' Usage lines put their amount in the Used column as text, so the Used
                        ' total comes only from the credit rows.
                        rows.Add(R("", "   used", u.Date, "Invoice " & GetInvoiceNumberByInvoiceId(u.InvoicePostID), "", Format(Amount(u.Amount), "#,##0.00"), ""))
                    Next
                Next
            Next
            AddTable(doc, {"Code", "Customer", "Date", "Type", "Credit", "Used", "Balance"}, rows, {4, 5, 6})
        Else
            ' The summary mode gives one row per customer with its credit count and summed
            ' amounts.
            AddTable(doc, {"Code", "Customer", "Credits", "Credit Amount", "Used", "Balance"},
                     groups.Select(Function(g) R(g.Key.CustomerCode, g.Key.CustomerName, g.Count, g.Sum(Function(c) Amount(c.CreditAmount)),
                                                 g.Sum(Function(c) Amount(c.CreditAmount) - Amount(c.CreditCurrentBalance)), g.Sum(Function(c) Amount(c.CreditCurrentBalance)))), {3, 4, 5})
        End If
    End Sub

    ' 27 (together), 28 (each sales person on its own). Parameters
    ' "from*to*person Id|All#item Id|All#1 paid only|0#Y totals only|N#1|0#".
    Private Sub PrintReport_SalesPerson(ByVal doc As C1PrintDocument, ByVal blnSeparately As Boolean)
        ' The text is split at "*" first. The third part then holds the "#"-separated filters.
        Dim parts = (g_ReportParameters & "").Split("*"c)
        Dim datFrom As Date = DateTime.Parse(parts(0)), datTo As Date = DateTime.Parse(parts(1))
        Dim p = parts(2).Split("#"c)
        Dim strPerson As String = p(0), strItem As String = p(1)
        Dim blnPaidOnly As Boolean = p(2) = "1", blnTotalsOnly As Boolean = p(3) = "Y"
        SetupReportTitle(doc, "Sales Person Report", PeriodText(datFrom, datTo))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Only invoices with a sales person are read. Paid-only keeps closed invoices, and the
        ' item filter keeps invoices with at least one detail line for that item.
        Dim invoices = (From i In db.AR_Invoices Where i.InvoiceDate >= datFrom AndAlso i.InvoiceDate <= datTo AndAlso i.SalesPersonID IsNot Nothing Select i).ToList.Where(
            Function(i) (IsAll(strPerson) OrElse i.SalesPersonID.Value.ToString = strPerson) AndAlso (Not blnPaidOnly OrElse i.Closed) AndAlso
                        (IsAll(strItem) OrElse i.AR_InvoiceDetails.Any(Function(d) d.SalesItemID.ToString = strItem)))
        Dim groups = invoices.GroupBy(Function(i) i.AR_SalesPeople).OrderBy(Function(g) g.Key.SalesPersonID).ToList
        ' Builds the label used both for headings and for the Sales Person column.
        Dim PersonName = Function(s As AR_SalesPeople) s.SalesPersonID & " - " & (s.FName & " " & s.LName).Trim
        ' Totals-only is checked first, so it wins over the separate-headings option.
        If blnTotalsOnly Then
            AddTable(doc, {"Sales Person", "Invoices", "Sales", "Balance"},
                     groups.Select(Function(g) R(PersonName(g.Key), g.Count, g.Sum(Function(i) Amount(i.TotalAmount)), g.Sum(Function(i) Amount(i.BalanceDue)))), {2, 3})
        ElseIf blnSeparately Then
            For Each g In groups
                AddSectionHeading(doc, PersonName(g.Key))
                AddTable(doc, {"Invoice #", "Date", "Code", "Customer", "Total", "Balance"},
                         g.OrderBy(Function(i) i.InvoiceDate).Select(Function(i) R(i.InvoiceNumber, i.InvoiceDate, i.AR_Customers.CustomerCode, i.AR_Customers.CustomerName, Amount(i.TotalAmount), Amount(i.BalanceDue))), {4, 5})
            Next
        Else
            ' In the combined layout, every person's invoices run in one table with one total row,
            ' ordered by person Id and then by date.
            AddTable(doc, {"Sales Person", "Invoice #", "Date", "Customer", "Total", "Balance"},
                     groups.SelectMany(Function(g) g.OrderBy(Function(i) i.InvoiceDate).Select(Function(i) R(PersonName(g.Key), i.InvoiceNumber, i.InvoiceDate, i.AR_Customers.CustomerName, Amount(i.TotalAmount), Amount(i.BalanceDue)))), {4, 5})
        End If
    End Sub

    ' Activity history. Parameters "from to to   code|All Customers Sort(Customer Name)|    kind".
    Private Sub PrintReport_ActivityHistory(ByVal doc As C1PrintDocument)
        ' The groups are the from date, the to date (up to three spaces), the code text, then
        ' either "Sort(Customer Name)" or a single space, then the kind after three more spaces.
        ' When the text does not match, every group is empty and the date parse below fails.
        Dim m = System.Text.RegularExpressions.Regex.Match(g_ReportParameters & "", "^(.+?) to (.+?)   (.*?) (Sort\(Customer Name\)| )   (.*)$")
        Dim datFrom As Date = DateTime.Parse(m.Groups(1).Value), datTo As Date = DateTime.Parse(m.Groups(2).Value)
        Dim strCode As String = m.Groups(3).Value.Trim
        ' "All Customers" becomes an empty code, which the filters treat as every customer.
        If strCode = "All Customers" Then strCode = ""
        Dim blnByName As Boolean = m.Groups(4).Value.StartsWith("Sort")
        Dim strKind As String = m.Groups(5).Value
        SetupReportTitle(doc, "Activity History", PeriodText(datFrom, datTo) & "  " & strKind)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim rows As New List(Of Object())
        ' Invoices appear unless the kind is "Payments Only", and payments unless it is "Charges
        ' Only". Any other kind lists both.
        If strKind <> "Payments Only" Then
            rows.AddRange((From i In db.AR_Invoices Where i.InvoiceDate >= datFrom AndAlso i.InvoiceDate <= datTo Select i).ToList.Where(Function(i) strCode = "" OrElse i.AR_Customers.CustomerCode = strCode).Select(
                          Function(i) R(i.AR_Customers.CustomerCode, i.AR_Customers.CustomerName, i.InvoiceDate, "Invoice", i.InvoiceNumber, Amount(i.TotalAmount), 0D)))
        End If
        If strKind <> "Charges Only" Then
            rows.AddRange((From p In db.AR_Payments Where p.PaymentDate >= datFrom AndAlso p.PaymentDate <= datTo Select p).ToList.Where(Function(p) strCode = "" OrElse p.AR_Customers.CustomerCode = strCode).Select(
                          Function(p) R(p.AR_Customers.CustomerCode, p.AR_Customers.CustomerName, p.PaymentDate, "Payment", "Chk# " & p.PaymentCheckNumber, 0D, Amount(p.PaymentAmount))))
        End If
        ' Rows are sorted by name (element 1) or code (element 0), then by date, so invoices and
        ' payments interleave per customer.
        Dim sorted = If(blnByName, rows.OrderBy(Function(x) CStr(x(1))), rows.OrderBy(Function(x) CStr(x(0)))).ThenBy(Function(x) CDate(x(2)))
        ' Charges and Payments, columns 5 and 6, are totalled.
        AddTable(doc, {"Code", "Customer", "Date", "Activity", "Number", "Charges", "Payments"}, sorted, {5, 6})
    End Sub
#End Region

End Class
