' Runs the invoice entry form. Load fills the pick lists and the sales-item map of the lines grid,
' reads the stored invoice when m_MyInvoiceID is above 0, and then sets up the screen for
' m_MyStatus. After that, any change to a line, the tax choice, shipping, payment, deposit or an
' applied credit ends in RecalculateInvoiceAmounts, which works out subtotal, tax, total, amount
' paid and balance due again from the grids and boxes. m_blnIsLoaded stops the tax handler from
' doing this during Load. Save recalculates and validates, then either inserts the invoice and
' applies payment, deposit, credits and unused payments, or updates the header and replaces the
' lines.
Imports C1.Win.C1FlexGrid

''' <summary>
''' One invoice: entered new (_Add), entered from a copy of another invoice (_CopyInvoice, from
''' m_MyInvoiceID), changed (_Update) or only shown (_View). Its lines are quantity, sales item,
''' description, unit price, amount and taxable. A new invoice may take a payment (part of which may
''' be kept as a deposit), the customer's credits and the customer's unused payments; the saving
''' goes through Module_Invoice.
''' </summary>
Friend Class AR_Invoice
    ''' <summary>
    ''' Set by the caller before the form loads; a value above 0 makes Load read that invoice, the
    ''' copy case resets it to 0 afterwards, and SaveNewInvoice stores the new invoice's Id here for
    ''' the payment calls that follow.
    ''' </summary>
    Public m_MyInvoiceID As Long = 0
    ''' <summary>
    ''' Decides which controls stay enabled, whether Save inserts or updates, and whether the amount
    ''' paid is worked out from the payment boxes or kept as read from the stored invoice.
    ''' </summary>
    Public m_MyStatus As AME_Status = AME_Status._Add
    ''' <summary>
    ''' 0 means no customer is chosen yet; ValidateEntries refuses to save while it is 0 or less.
    ''' </summary>
    Private m_CustomerID As Long = 0
    ''' <summary>
    ''' A percentage, so 8.25 means 8.25 %; RecalculateInvoiceAmounts divides it by 100.
    ''' </summary>
    Private m_SalesRate As Decimal = 0
    ''' <summary>
    ''' The total of the invoice as read from the database, and 0 when none was read; the update
    ''' path moves the customer's balance only by the difference from it, and the credit-limit check
    ''' subtracts it.
    ''' </summary>
    Private m_OldTotalAmount As Decimal = 0
    ''' <summary>
    ''' False until Load has finished, so the tax handler ignores the SelectedValue changes Load
    ''' itself makes and the rate read from a stored invoice is not replaced by the tax code's
    ''' current rate.
    ''' </summary>
    Private m_blnIsLoaded As Boolean = False

#Region "Load"
    Private Sub AR_Invoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        Call GetCustomersList(cmbCustomerCode, SelectCustomersInfo._SelectActiveCustomers, False)
        Call GetCustomersList(cmbCustomerName, SelectCustomersInfo._SelectActiveCustomers, True)
        Call CreateStateList(cmbShipToState)
        Call CreateTaxStatusList(cmbTaxStatus)
        Call GetSalesTaxes(cmbTaxCode)
        Call GetShippedInfo(cmbShippedVia)
        Call GetSalesPersonInfo(cmbSalesman)
        ' Cleared before the setup defaults are applied, so a default of 0 leaves these combos
        ' with no selection.
        cmbTaxCode.SelectedIndex = -1
        cmbShippedVia.SelectedIndex = -1
        cmbSalesman.SelectedIndex = -1
        If g_intSalesPersonDefault_Setup > 0 Then cmbSalesman.SelectedValue = g_intSalesPersonDefault_Setup
        If g_intSalesTaxCodeDefault_Setup > 0 Then cmbTaxCode.SelectedValue = g_intSalesTaxCodeDefault_Setup

        Dim col_GridDropList As New MultiColumnDictionary(String.Empty, 0, False)
        Call CreateSalesItemsMap(col_GridDropList)
        ' Column 1 of the lines shows sales items through this map.
        fgInvoiceDetails.Cols(1).DataMap = col_GridDropList

        dpInvoiceDate.Value = Date.Today
        ' A new invoice falls due 30 days after today, e.g. the 1st gives the 31st of a 30-day
        ' month's next day count.
        dpDueDate.Value = Date.Today.AddDays(30)
        txtShipping.Text = String.Format("{0:F}", 0)

        ' Read before the status switch, so the copy branch can then clear the Id, dates and
        ' number while keeping the customer, addresses and lines of the copied invoice.
        If m_MyInvoiceID > 0 Then Invoice_RetrieveInfomation()

        Select Case m_MyStatus
            Case AME_Status._Add, AME_Status._CopyInvoice
                If m_MyStatus = AME_Status._CopyInvoice Then
                    ' The copy becomes a new invoice of today, with nothing paid yet.
                    m_MyInvoiceID = 0
                    dpInvoiceDate.Value = Date.Today
                    dpDueDate.Value = Date.Today.AddDays(30)
                    txtInvoiceNumber.Text = ""
                End If
                ' With auto numbering, the number shown is replaced by the next number from the
                ' setup table, also for a copy.
                If g_blnUseAutoInvoiceNumbering_Setup Then txtInvoiceNumber.Text = GetNextInvoiceNumberToUseFromSetupDBTable()
            Case AME_Status._Update
                ' Payments go through the payment screens once the invoice is saved.
                grpPayment.Enabled = False
            Case AME_Status._View
                ' Only controls placed directly on the form are walked; anything inside a
                ' container is disabled through its disabled parent.
                For Each ctl As Control In Me.Controls
                    If ctl IsNot btnClose Then ctl.Enabled = False
                Next
                btnSave.Visible = False
        End Select
        ' Runs after the lines are loaded so the totals match them; for update and view the amount
        ' paid read from the stored invoice is kept.
        RecalculateInvoiceAmounts()
        m_blnIsLoaded = True
    End Sub

    ''' <summary>
    ''' Fills the screen from the invoice m_MyInvoiceID and its lines.
    ''' </summary>
    Private Sub Invoice_RetrieveInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim inv = (From i In db.AR_Invoices Where i.Id = m_MyInvoiceID).FirstOrDefault
            If inv Is Nothing Then Return

            ' Called with blnNewInvoice False, so the terms and tax settings come from the invoice
            ' below and not from the customer's current record.
            m_CustomerID = If(inv.CustomerID, 0)
            Customer_RetrieveInfomation(m_CustomerID, False)
            With inv
                txtInvoiceNumber.Text = .InvoiceNumber
                If .InvoiceDate.HasValue Then dpInvoiceDate.Value = .InvoiceDate.Value
                If .InvoiceDueDate.HasValue Then dpDueDate.Value = .InvoiceDueDate.Value
                txtPONum.Text = .PONumber
                txtTerms.Text = .TermsInfo
                ' A null status gives -1, which leaves the combo with no selection.
                cmbTaxStatus.SelectedIndex = If(.SalesTaxStatus, -1)
                If .TaxCodeID.HasValue Then cmbTaxCode.SelectedValue = .TaxCodeID.Value
                ' The rate saved on the invoice is used, not the current rate of its tax code, so
                ' reopening an old invoice does not change its tax.
                m_SalesRate = CDec(If(.TaxRate, 0))
                cmbSalesman.SelectedIndex = -1
                If .SalesPersonID.HasValue Then cmbSalesman.SelectedValue = .SalesPersonID.Value
                cmbShippedVia.SelectedIndex = -1
                If .ShippedInfoID.HasValue Then cmbShippedVia.SelectedValue = .ShippedInfoID.Value
                txtShippedVia.Text = .ShipperName
                If .SecondAddressID.HasValue Then cmbShipTo.SelectedValue = .SecondAddressID.Value
                txtShipToName.Text = .ShipToName
                txtShipToAddress1.Text = .ShipToAddress1
                txtShipToAddress2.Text = .ShipToAddress2
                txtShipToCity.Text = .ShipToCity
                cmbShipToState.Text = .ShipToState
                txtShipToZip.Text = .ShipToZip
                txtShipping.Text = String.Format("{0:F}", If(.FreightAmount, 0D))
                m_OldTotalAmount = If(.TotalAmount, 0D)
                ' The amount already paid is the total less the balance due, e.g. 500.00 - 320.00
                ' = 180.00; a copy leaves this box alone so the new invoice starts unpaid.
                If m_MyStatus <> AME_Status._CopyInvoice Then
                    txtPaymentCredit.Text = String.Format("{0:F}", If(.TotalAmount, 0D) - If(.BalanceDue, 0D))
                End If
            End With

            ' One row left means only the fixed header row remains; the stored lines are then
            ' added in Id order.
            fgInvoiceDetails.Rows.Count = 1
            For Each d In inv.AR_InvoiceDetails.OrderBy(Function(x) x.Id)
                fgInvoiceDetails.Rows.Add()
                Dim intRow As Integer = fgInvoiceDetails.Rows.Count - 1
                ' The decimal quantity is used when present, otherwise the older Quantity value
                ' converted to Decimal.
                Dim decQty As Decimal? = If(d.QtyDecimal, CType(d.Quantity, Decimal?))
                If decQty.HasValue Then fgInvoiceDetails(intRow, 0) = decQty.Value
                If d.SalesItemID.HasValue Then fgInvoiceDetails(intRow, 1) = CInt(d.SalesItemID.Value)
                fgInvoiceDetails(intRow, 2) = d.Description
                If d.UnitPrice.HasValue Then fgInvoiceDetails(intRow, 3) = d.UnitPrice.Value
                If d.Amount.HasValue Then fgInvoiceDetails(intRow, 4) = d.Amount.Value
                fgInvoiceDetails(intRow, 5) = If(d.Taxable, False)
                ' Column 7 keeps each line's entry type so InvoiceLines saves it back unchanged.
                fgInvoiceDetails(intRow, 7) = d.EntryType
            Next
            ' A blank row is left for typing new lines, except in view mode where nothing can be
            ' typed.
            If m_MyStatus <> AME_Status._View Then fgInvoiceDetails.Rows.Add()
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, "Error Trying To Retrieve The Invoice." & vbCrLf & "Try Again Later.")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the customer's address, terms and tax settings, fills the ship-to list and, for a new
    ''' invoice, the customer's credits and unused payments. blnNewInvoice also copies the address
    ''' as the ship-to address when the setup says so.
    ''' </summary>
    Private Sub Customer_RetrieveInfomation(ByVal CustomerID As Long, ByVal blnNewInvoice As Boolean)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim cus = (From c In db.AR_Customers Where c.Id = CustomerID).FirstOrDefault
                If cus Is Nothing Then Return
                ' When the customer has no address, an empty address object takes its place so the
                ' fields below can be read without a null check.
                Dim a As Main_AddressInfo = If(cus.Main_AddressInfo, New Main_AddressInfo)
                cmbCustomerCode.Text = cus.CustomerCode
                cmbCustomerName.Text = cus.CustomerName
                txtBillTo.Text = cus.CustomerName & vbCrLf & a.Address1 & vbCrLf & If(String.IsNullOrEmpty(a.Address2), "", a.Address2 & vbCrLf) & a.City & ", " & a.State & "  " & a.Zip
                ' Terms and tax settings are taken from the customer only when a customer is
                ' picked by hand; a stored invoice keeps its own.
                If blnNewInvoice Then
                    txtTerms.Text = cus.Terms
                    cmbTaxStatus.SelectedIndex = If(cus.SalesTaxStatus, -1)
                    If cus.IdSalesTaxes.HasValue Then cmbTaxCode.SelectedValue = cus.IdSalesTaxes.Value
                End If
                ' The ship-to list is rebuilt for this customer and left unselected, so nothing is
                ' copied from it until the user picks an entry.
                CreateSecondLocationList(cmbShipTo, CustomerID)
                cmbShipTo.SelectedIndex = -1
                If blnNewInvoice AndAlso g_blnPopulateShipToAsSoldTo_Setup Then
                    txtShipToName.Text = cus.CustomerName
                    txtShipToAddress1.Text = a.Address1
                    txtShipToAddress2.Text = a.Address2
                    txtShipToCity.Text = a.City
                    cmbShipToState.Text = a.State
                    txtShipToZip.Text = a.Zip
                End If
            End Using
            ' Only a new invoice can draw on credits and unused payments, so only add and copy
            ' load those grids.
            If m_MyStatus = AME_Status._Add OrElse m_MyStatus = AME_Status._CopyInvoice Then
                RetrieveInvoiceCustomerCredits(fgCredits, CustomerID)
                RetrieveInvoiceCustomerUnusedPayments(fgUnusedPayments, CustomerID)
            End If
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, "Error Trying To Retrieve The Customer." & vbCrLf & "Try Again Later.")
        End Try
    End Sub
#End Region

#Region "Customer, ship-to and tax"
    ''' <summary>
    ''' Checked when the drop-down closes; blank text is ignored, and a SelectedValue of Nothing
    ''' means the typed text matches no entry in the list.
    ''' </summary>
    Private Sub cmbCustomerCode_Close(sender As Object, e As System.EventArgs) Handles cmbCustomerCode.Close
        If Not String.IsNullOrWhiteSpace(cmbCustomerCode.Text) Then
            If cmbCustomerCode.SelectedValue IsNot Nothing Then
                m_CustomerID = GetCustomerID(cmbCustomerCode.Text, cmbCustomerCode.SelectedValue.ToString)
                Customer_RetrieveInfomation(m_CustomerID, True)
                RecalculateInvoiceAmounts()
            Else
                AMEMessageBoxShow(24, AME_Message_Type._Warning, "The customer code does not exist !")
            End If
        End If
    End Sub

    Private Sub cmbCustomerName_Close(sender As Object, e As System.EventArgs) Handles cmbCustomerName.Close
        If Not String.IsNullOrWhiteSpace(cmbCustomerName.Text) Then
            If cmbCustomerName.SelectedValue IsNot Nothing Then
                ' The name list's value goes in the first argument and its text in the second, the
                ' reverse of the code list's call.
                m_CustomerID = GetCustomerID(cmbCustomerName.SelectedValue.ToString, cmbCustomerName.Text)
                Customer_RetrieveInfomation(m_CustomerID, True)
                RecalculateInvoiceAmounts()
            Else
                AMEMessageBoxShow(24, AME_Message_Type._Warning, "The customer name does not exist !")
            End If
        End If
    End Sub

    Private Sub cmbShipTo_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbShipTo.SelectionChangeCommitted
        ' With no entry chosen, the ship-to fields keep whatever was typed or copied.
        If cmbShipTo.SelectedIndex < 0 Then Return
        Using db As New MyDatabaseContext(g_strConnectionString)
            Dim loc = (From l In db.AR_SecondLocation Where l.Id.Equals(cmbShipTo.SelectedValue)).FirstOrDefault
            If loc IsNot Nothing Then
                txtShipToName.Text = loc.ShipName
                ' A location without an address record changes only the ship-to name.
                If loc.Main_AddressInfo IsNot Nothing Then
                    txtShipToAddress1.Text = loc.Main_AddressInfo.Address1
                    txtShipToAddress2.Text = loc.Main_AddressInfo.Address2
                    txtShipToCity.Text = loc.Main_AddressInfo.City
                    cmbShipToState.Text = loc.Main_AddressInfo.State
                    txtShipToZip.Text = loc.Main_AddressInfo.Zip
                End If
            End If
        End Using
    End Sub

    Private Sub cmbShippedVia_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbShippedVia.SelectionChangeCommitted
        ' The shipper's name is copied into the text box, which can still be edited and is what
        ' FillInvoice saves.
        If cmbShippedVia.SelectedValue IsNot Nothing Then txtShippedVia.Text = GetShipperNameById(CLng(cmbShippedVia.SelectedValue))
    End Sub

    ''' <summary>
    ''' Handles both tax code and tax status; with no tax code selected the rate becomes 0, so no
    ''' tax is charged.
    ''' </summary>
    Private Sub cmbTaxCode_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbTaxCode.SelectedIndexChanged, cmbTaxStatus.SelectedIndexChanged
        If Not m_blnIsLoaded Then Return
        m_SalesRate = If(cmbTaxCode.SelectedValue IsNot Nothing, GetSalesTaxesRate(CLng(cmbTaxCode.SelectedValue)), 0)
        RecalculateInvoiceAmounts()
    End Sub
#End Region

#Region "Lines and amounts"
    ''' <summary>
    ''' After any cell edit: picking an item fills description, price and taxable; a price gives the
    ''' line amount; then all totals are worked out again.
    ''' </summary>
    Private Sub fgInvoiceDetails_AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs) Handles fgInvoiceDetails.AfterEdit
        If e.Col = 1 AndAlso fgInvoiceDetails(e.Row, 1) IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(fgInvoiceDetails(e.Row, 1).ToString) Then
            ' The item's map text holds its code, description, unit price and taxable flag,
            ' separated by the grid's separator.
            Dim arItemInfo() As String = fgInvoiceDetails.Cols(1).DataMap(fgInvoiceDetails(e.Row, 1)).ToString.Split(fgInvoiceDetails.ClipSeparators(0))
            ' With the fields code, description, price and flag, index 1 becomes the description,
            ' index 2 the unit price, and index 3 ticks taxable only when it reads "Yes".
            fgInvoiceDetails(e.Row, 2) = arItemInfo(1)
            fgInvoiceDetails(e.Row, 3) = ConvertStringToDecimal(arItemInfo(2))
            fgInvoiceDetails(e.Row, 5) = (arItemInfo(3) = "Yes")
        End If
        ' A line without a quantity is priced once.
        If fgInvoiceDetails(e.Row, 3) IsNot Nothing AndAlso IsNumeric(fgInvoiceDetails(e.Row, 3)) Then
            Dim decQty As Decimal = If(fgInvoiceDetails(e.Row, 0) IsNot Nothing AndAlso IsNumeric(fgInvoiceDetails(e.Row, 0)), CDec(fgInvoiceDetails(e.Row, 0)), 1D)
            ' Rounded to cents with Math.Round's default rounding of halves to the even cent, e.g.
            ' 3 x 12.345 = 37.035 gives 37.04, and 2 x 1.0125 = 2.025 gives 2.02.
            fgInvoiceDetails(e.Row, 4) = Math.Round(decQty * CDec(fgInvoiceDetails(e.Row, 3)), 2)
        End If
        ' Typing in the last line opens a new one below it.
        If e.Row = fgInvoiceDetails.Rows.Count - 1 AndAlso fgInvoiceDetails(e.Row, 4) IsNot Nothing Then fgInvoiceDetails.Rows.Add()
        RecalculateInvoiceAmounts()
    End Sub

    Private Sub fgInvoiceDetails_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fgInvoiceDetails.KeyDown
        ' Delete removes the current line; one empty line always stays.
        If e.KeyCode = Keys.Delete AndAlso fgInvoiceDetails.Row >= fgInvoiceDetails.Rows.Fixed AndAlso fgInvoiceDetails.AllowEditing Then
            fgInvoiceDetails.Rows.Remove(fgInvoiceDetails.Row)
            If fgInvoiceDetails.Rows.Count = fgInvoiceDetails.Rows.Fixed Then fgInvoiceDetails.Rows.Add()
            RecalculateInvoiceAmounts()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the credits and unused-payments grids: column 1 is the tick, column 4 the amount
    ''' available and the last column the amount applied to this invoice.
    ''' </summary>
    Private Sub PaymentGrid_AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs) Handles fgCredits.AfterEdit, fgUnusedPayments.AfterEdit
        Dim fg As C1FlexGrid = CType(sender, C1FlexGrid)
        Dim intApplyCol As Integer = fg.Cols.Count - 1
        ' Ticking a row applies as much of it as the invoice still owes; unticking takes it back.
        If e.Col = 1 Then
            If CBool(If(fg(e.Row, 1), False)) Then
                ' Applies the smaller of the amount available and the balance due, never below 0,
                ' e.g. 200.00 available and 150.00 due gives 150.00, and a due of -20.00 gives 0.
                ' Because the balance due already counts rows ticked earlier, ticked rows together
                ' do not exceed what is owed.
                fg(e.Row, intApplyCol) = Math.Max(0D, Math.Min(CDec(fg(e.Row, 4)), ConvertStringToDecimal(txtBalanceDue.Text)))
            Else
                fg(e.Row, intApplyCol) = 0D
            End If
        ElseIf e.Col = intApplyCol AndAlso ConvertStringToDecimal(fg(e.Row, intApplyCol) & "") > CDec(fg(e.Row, 4)) Then
            fg(e.Row, intApplyCol) = CDec(fg(e.Row, 4))
        End If
        RecalculateInvoiceAmounts()
    End Sub

    ''' <summary>
    ''' Validated fires once focus leaves the box, so the totals follow each typed amount.
    ''' </summary>
    Private Sub Amount_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtShipping.Validated, txtPaymentAmount.Validated, txtDepositAmount.Validated
        RecalculateInvoiceAmounts()
    End Sub

    ''' <summary>
    ''' Subtotal of the lines, sales tax on the taxable lines (none for a non-taxable or
    ''' out-of-state status), shipping, total, what is paid on it and the balance due.
    ''' </summary>
    Private Sub RecalculateInvoiceAmounts()
        ' Example: lines of 100.00 taxable and 50.00 not, a rate of 8 and shipping 10.00 give
        ' subtotal 150.00, tax 8.00 and total 168.00.
        Dim decSubtotal As Decimal = 0, decTaxable As Decimal = 0
        For intRow As Integer = fgInvoiceDetails.Rows.Fixed To fgInvoiceDetails.Rows.Count - 1
            Dim decAmount As Decimal = ConvertStringToDecimal(fgInvoiceDetails(intRow, 4) & "")
            decSubtotal += decAmount
            If CBool(If(fgInvoiceDetails(intRow, 5), False)) Then decTaxable += decAmount
        Next
        ' Status index 2 and above charges no tax; index -1, 0 or 1 charges the rate on the
        ' taxable lines only.
        Dim decSalesTax As Decimal = If(cmbTaxStatus.SelectedIndex > 1, 0D, Math.Round(decTaxable * m_SalesRate / 100, 2))
        ' Negative shipping counts as 0 and is written back to the box as 0.00.
        Dim decShipping As Decimal = Math.Max(0D, ConvertStringToDecimal(txtShipping.Text))
        Dim decTotal As Decimal = decSubtotal + decSalesTax + decShipping
        lblTaxRate.Text = "Tax Rate (%): " & m_SalesRate.ToString
        txtSubtotal.Text = String.Format("{0:F}", decSubtotal)
        txtSalesTax.Text = String.Format("{0:F}", decSalesTax)
        txtShipping.Text = String.Format("{0:F}", decShipping)
        txtTotalAmount.Text = String.Format("{0:F}", decTotal)
        If m_MyStatus = AME_Status._Add OrElse m_MyStatus = AME_Status._CopyInvoice Then
            ' For a new invoice, paid = payment - deposit + applied credits + applied unused
            ' payments, e.g. 100.00 - 30.00 + 20.00 + 0 = 90.00, so the balance due on 168.00 is
            ' 78.00.
            Dim decPaid As Decimal = ConvertStringToDecimal(txtPaymentAmount.Text) - ConvertStringToDecimal(txtDepositAmount.Text) +
                                     AppliedAmount(fgCredits) + AppliedAmount(fgUnusedPayments)
            txtPaymentCredit.Text = String.Format("{0:F}", decPaid)
        End If
        txtBalanceDue.Text = String.Format("{0:F}", decTotal - ConvertStringToDecimal(txtPaymentCredit.Text))
    End Sub

    ''' <summary>
    ''' Sums the last column of ticked rows only; an amount typed in an unticked row is not counted.
    ''' </summary>
    Private Shared Function AppliedAmount(ByVal fg As C1FlexGrid) As Decimal
        Dim decApplied As Decimal = 0
        For intRow As Integer = fg.Rows.Fixed To fg.Rows.Count - 1
            If CBool(If(fg(intRow, 1), False)) Then decApplied += ConvertStringToDecimal(fg(intRow, fg.Cols.Count - 1) & "")
        Next
        Return decApplied
    End Function
#End Region

#Region "Save"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Recalculates first because FillInvoice and the checks read the totals from the text
        ' boxes.
        RecalculateInvoiceAmounts()
        If Not ValidateEntries() Then
            ' DialogResult None keeps the form open when validation or saving fails.
            Me.DialogResult = DialogResult.None
            Return
        End If
        Dim blnSaved As Boolean = If(m_MyStatus = AME_Status._Update, UpdateExistingInvoice(), SaveNewInvoice())
        If blnSaved Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Me.DialogResult = DialogResult.None
        End If
    End Sub

    Private Function ValidateEntries() As Boolean
        If m_CustomerID <= 0 Then
            AMEMessageBoxShow(24, AME_Message_Type._Warning, "Select a valid customer code from the list.")
            cmbCustomerCode.Focus()
            Return False
        End If
        If String.IsNullOrWhiteSpace(txtInvoiceNumber.Text) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Please enter the invoice number.")
            txtInvoiceNumber.Focus()
            Return False
        End If
        ' An existing number is refused unless this is an update that keeps the invoice's own
        ' stored number.
        If Not g_blnAllowDuplicateInvoice_Setup AndAlso InvoiceNumberExists(txtInvoiceNumber.Text.Trim) <> 0 AndAlso
           (m_MyStatus <> AME_Status._Update OrElse GetInvoiceNumberByInvoiceId(m_MyInvoiceID) <> txtInvoiceNumber.Text.Trim) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "This invoice number is already used. Please enter another number.")
            txtInvoiceNumber.Focus()
            Return False
        End If
        ' Both checks must pass; the second one is CheckExpiryDate applied to the invoice date
        ' text.
        If Not IsDate(dpInvoiceDate.Text) OrElse Not CheckExpiryDate(dpInvoiceDate.Text) Then
            AMEMessageBoxShow(14, AME_Message_Type._Warning, "Invalid Invoice Date")
            dpInvoiceDate.Focus()
            Return False
        End If
        If Not InvoiceLines().Any Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Please enter at least one invoice line.")
            fgInvoiceDetails.Focus()
            Return False
        End If
        ' The deposit is taken out of the payment, so it cannot be larger than the payment.
        If ConvertStringToDecimal(txtDepositAmount.Text) > ConvertStringToDecimal(txtPaymentAmount.Text) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "The deposit cannot be larger than the payment.")
            txtDepositAmount.Focus()
            Return False
        End If
        ' Projected balance = current balance + new total - old total, e.g. 900.00 + 300.00 - 0 =
        ' 1,200.00 against a limit of 1,000.00; the question is asked only then, and any answer
        ' but Yes stops the save. A limit of 0 or none is never checked.
        If g_blnCreditLimitExceeded_Setup Then
            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim cus = (From c In db.AR_Customers Where c.Id = m_CustomerID).FirstOrDefault
                If cus IsNot Nothing AndAlso If(cus.CreditLimit, 0D) > 0 AndAlso
                   If(cus.CurrentBalance, 0D) + ConvertStringToDecimal(txtTotalAmount.Text) - m_OldTotalAmount > cus.CreditLimit AndAlso
                   AMEMessageBoxShow(0, AME_Message_Type._Question, Transaction_CausesCreditLimit & " Do you want to save the invoice?") <> DialogResult.Yes Then
                    Return False
                End If
            End Using
        End If
        Return True
    End Function

    ''' <summary>
    ''' The lines of the grid that hold an amount or a description.
    ''' </summary>
    Private Function InvoiceLines() As List(Of AR_InvoiceDetails)
        ' Rows with no amount and a blank description are skipped, so the trailing blank row is
        ' not saved, while a row with only a description is.
        Dim lst As New List(Of AR_InvoiceDetails)
        For intRow As Integer = fgInvoiceDetails.Rows.Fixed To fgInvoiceDetails.Rows.Count - 1
            If fgInvoiceDetails(intRow, 4) Is Nothing AndAlso String.IsNullOrWhiteSpace(fgInvoiceDetails(intRow, 2) & "") Then Continue For
            Dim d As New AR_InvoiceDetails
            If fgInvoiceDetails(intRow, 0) IsNot Nothing AndAlso IsNumeric(fgInvoiceDetails(intRow, 0)) Then d.QtyDecimal = CDec(fgInvoiceDetails(intRow, 0))
            If fgInvoiceDetails(intRow, 1) IsNot Nothing AndAlso IsNumeric(fgInvoiceDetails(intRow, 1)) Then d.SalesItemID = CLng(fgInvoiceDetails(intRow, 1))
            d.Description = fgInvoiceDetails(intRow, 2) & ""
            If fgInvoiceDetails(intRow, 3) IsNot Nothing AndAlso IsNumeric(fgInvoiceDetails(intRow, 3)) Then d.UnitPrice = CDec(fgInvoiceDetails(intRow, 3))
            d.Amount = ConvertStringToDecimal(fgInvoiceDetails(intRow, 4) & "")
            d.Taxable = CBool(If(fgInvoiceDetails(intRow, 5), False))
            ' A line typed on the screen is a charge, entry type "1", the type Post to G/L books.
            d.EntryType = If(String.IsNullOrEmpty(fgInvoiceDetails(intRow, 7) & ""), "1", fgInvoiceDetails(intRow, 7) & "")
            lst.Add(d)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Writes the header fields of the screen into the invoice.
    ''' </summary>
    Private Sub FillInvoice(ByVal inv As AR_Invoices)
        ' Used by both save paths; a combo with no selection stores Nothing, and a tax status of
        ' -1 is stored as 0.
        With inv
            .InvoiceNumber = txtInvoiceNumber.Text.Trim
            .CustomerID = m_CustomerID
            .InvoiceDate = CDate(dpInvoiceDate.Value)
            .InvoiceDueDate = If(IsDate(dpDueDate.Text), CType(CDate(dpDueDate.Value), Date?), Nothing)
            .PONumber = txtPONum.Text
            .TermsInfo = txtTerms.Text
            .SalesTaxStatus = CShort(Math.Max(cmbTaxStatus.SelectedIndex, 0))
            .TaxCodeID = If(cmbTaxCode.SelectedIndex >= 0, CType(CLng(cmbTaxCode.SelectedValue), Long?), Nothing)
            ' Stored as Single, so the rate loses precision beyond what Single holds.
            .TaxRate = CSng(m_SalesRate)
            .SalesPersonID = If(cmbSalesman.SelectedIndex >= 0, CType(CLng(cmbSalesman.SelectedValue), Long?), Nothing)
            .ShippedInfoID = If(cmbShippedVia.SelectedIndex >= 0, CType(CLng(cmbShippedVia.SelectedValue), Long?), Nothing)
            .ShipperName = txtShippedVia.Text
            .SecondAddressID = If(cmbShipTo.SelectedIndex >= 0, CType(CLng(cmbShipTo.SelectedValue), Long?), Nothing)
            .ShipToName = txtShipToName.Text
            .ShipToAddress1 = txtShipToAddress1.Text
            .ShipToAddress2 = txtShipToAddress2.Text
            .ShipToCity = txtShipToCity.Text
            .ShipToState = cmbShipToState.Text
            .ShipToZip = txtShipToZip.Text
            .FreightAmount = ConvertStringToDecimal(txtShipping.Text)
            .TaxSalesAmount = ConvertStringToDecimal(txtSalesTax.Text)
            .TotalAmount = ConvertStringToDecimal(txtTotalAmount.Text)
        End With
    End Sub

    Private Function SaveNewInvoice() As Boolean
        Dim decTotal As Decimal = ConvertStringToDecimal(txtTotalAmount.Text)
        Dim datInvoice As Date = CDate(dpInvoiceDate.Value)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                ' The whole total is due at first; the payment and credit steps below lower
                ' BalanceDue through UpdateInvoiceStatus with negative amounts.
                Dim inv As New AR_Invoices With {.InvoiceType = "INV", .Closed = False, .GLPosted = False}
                FillInvoice(inv)
                inv.BalanceDue = decTotal
                inv.CreateDate = Now.ToShortDateString
                inv.UserID = g_UserID
                For Each d In InvoiceLines()
                    inv.AR_InvoiceDetails.Add(d)
                Next
                db.AR_Invoices.InsertOnSubmit(inv)
                db.SubmitChanges()
                ' The Id exists only after SubmitChanges, and every payment and credit call below
                ' needs it.
                m_MyInvoiceID = inv.Id
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, "Error Trying To Save The Invoice." & vbCrLf & "Try Again Later.")
            Return False
        End Try

        ' Runs only after the insert succeeded, because a failed insert returns False before
        ' reaching it.
        UpdateCustomerBalanceAndLastActivityDate(m_CustomerID, decTotal, UpdateCustomerBalanceType._Invoices, UpdateCustomerBalanceOn._Add)
        ' The next number moves on only when the saved number is an integer at or above it, e.g.
        ' next 1050 and saved 1050 gives 1051, while a typed 1000 leaves 1050.
        If g_blnUseAutoInvoiceNumbering_Setup AndAlso IsInteger(txtInvoiceNumber.Text.Trim) AndAlso
           ConvertStringToInteger(txtInvoiceNumber.Text.Trim) >= GetNextInvoiceNumberToUseFromSetupDBTable() Then
            SaveNextInvoiceNumberToUse(ConvertStringToInteger(txtInvoiceNumber.Text.Trim) + 1)
        End If

        Dim blnErrorPass As Boolean = True
        ' Money received with the invoice: what is not kept as a deposit pays the invoice.
        Dim decPayment As Decimal = ConvertStringToDecimal(txtPaymentAmount.Text)
        If decPayment > 0 Then
            Dim decDeposit As Decimal = ConvertStringToDecimal(txtDepositAmount.Text)
            SaveInvoicePaymentAndOrDeposit(m_MyInvoiceID, m_CustomerID, datInvoice, decPayment, txtCheckNumber.Text, decDeposit, blnErrorPass)
            ' These two updates run only when blnErrorPass is True after the call; the invoice
            ' drops by payment less deposit, while the customer's payments go up by the whole
            ' payment.
            If blnErrorPass Then
                UpdateInvoiceStatus(m_MyInvoiceID, -(decPayment - decDeposit))
                UpdateCustomerBalanceAndLastActivityDate(m_CustomerID, decPayment, UpdateCustomerBalanceType._Payments, UpdateCustomerBalanceOn._Add)
            End If
        End If
        ' Customer credits drawn on.
        For intRow As Integer = fgCredits.Rows.Fixed To fgCredits.Rows.Count - 1
            Dim decApply As Decimal = ConvertStringToDecimal(fgCredits(intRow, 6) & "")
            If CBool(If(fgCredits(intRow, 1), False)) AndAlso decApply > 0 Then
                ' Credits grid: column 2 holds the credit's Id, column 4 the amount available and
                ' column 6 the amount applied; what is left is available less applied, e.g. 200.00
                ' - 150.00 = 50.00.
                SaveInvoiceCredit(CLng(fgCredits(intRow, 2)), m_MyInvoiceID, m_CustomerID, datInvoice, decApply, CDec(fgCredits(intRow, 4)) - decApply, blnErrorPass)
                UpdateInvoiceStatus(m_MyInvoiceID, -decApply)
                UpdateCustomerBalanceAndLastActivityDate(m_CustomerID, decApply, UpdateCustomerBalanceType._Payments, UpdateCustomerBalanceOn._Add)
            End If
        Next
        ' Unused payments the customer made before.
        For intRow As Integer = fgUnusedPayments.Rows.Fixed To fgUnusedPayments.Rows.Count - 1
            Dim decApply As Decimal = ConvertStringToDecimal(fgUnusedPayments(intRow, 5) & "")
            If CBool(If(fgUnusedPayments(intRow, 1), False)) AndAlso decApply > 0 Then
                ' Unused-payments grid: column 2 holds the payment's Id and column 5 the amount
                ' applied; unlike credits, no customer balance update is made here.
                UpdateInvoicePayment(CLng(fgUnusedPayments(intRow, 2)), m_MyInvoiceID, decApply)
                UpdateInvoiceStatus(m_MyInvoiceID, -decApply)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Saves the header and replaces the lines; the customer's balance moves by the change of the
    ''' total, and the balance due is worked out again from the payments on the invoice.
    ''' </summary>
    Private Function UpdateExistingInvoice() As Boolean
        Dim decTotal As Decimal = ConvertStringToDecimal(txtTotalAmount.Text)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                ' First throws when the invoice is gone, and the Catch below turns that into the
                ' error message.
                Dim inv = (From i In db.AR_Invoices Where i.Id = m_MyInvoiceID).First
                FillInvoice(inv)
                inv.ChangedDate = Now.ToShortDateString
                ' The old lines are deleted and the screen's lines added in the same
                ' SubmitChanges, so the stored lines are always replaced as a whole.
                db.AR_InvoiceDetails.DeleteAllOnSubmit(inv.AR_InvoiceDetails)
                For Each d In InvoiceLines()
                    inv.AR_InvoiceDetails.Add(d)
                Next
                db.SubmitChanges()
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, "Error Trying To Save The Invoice." & vbCrLf & "Try Again Later.")
            Return False
        End Try
        ' Only the change in total moves the customer's balance, e.g. from 500.00 to 560.00 adds
        ' 60.00, and to 450.00 adds -50.00.
        UpdateCustomerBalanceAndLastActivityDate(m_CustomerID, decTotal - m_OldTotalAmount, UpdateCustomerBalanceType._Invoices, UpdateCustomerBalanceOn._Add)
        ' The balance due is worked out again afterwards because the total may have changed while
        ' payments already on the invoice stay.
        RecalculateCustomerInvoiceBalance(m_MyInvoiceID)
        Return True
    End Function
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub AR_Invoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next field, except inside the lines, where it moves across.
        If e.KeyCode = Keys.Enter AndAlso Not fgInvoiceDetails.Focused AndAlso Not btnSave.Focused Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
End Class
