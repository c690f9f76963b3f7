<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AR_Invoice
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpCustomer = New System.Windows.Forms.GroupBox()
        Me.lblCustomerCode = New System.Windows.Forms.Label()
        Me.cmbCustomerCode = New C1.Win.C1List.C1Combo()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.cmbCustomerName = New C1.Win.C1List.C1Combo()
        Me.txtBillTo = New System.Windows.Forms.TextBox()
        Me.lblTerms = New System.Windows.Forms.Label()
        Me.txtTerms = New System.Windows.Forms.TextBox()
        Me.lblTaxStatus = New System.Windows.Forms.Label()
        Me.cmbTaxStatus = New System.Windows.Forms.ComboBox()
        Me.grpShipTo = New System.Windows.Forms.GroupBox()
        Me.lblShipTo = New System.Windows.Forms.Label()
        Me.cmbShipTo = New System.Windows.Forms.ComboBox()
        Me.lblShipToName = New System.Windows.Forms.Label()
        Me.txtShipToName = New System.Windows.Forms.TextBox()
        Me.lblShipToAddress = New System.Windows.Forms.Label()
        Me.txtShipToAddress1 = New System.Windows.Forms.TextBox()
        Me.txtShipToAddress2 = New System.Windows.Forms.TextBox()
        Me.lblShipToCity = New System.Windows.Forms.Label()
        Me.txtShipToCity = New System.Windows.Forms.TextBox()
        Me.cmbShipToState = New System.Windows.Forms.ComboBox()
        Me.txtShipToZip = New System.Windows.Forms.TextBox()
        Me.lblShippedVia = New System.Windows.Forms.Label()
        Me.cmbShippedVia = New System.Windows.Forms.ComboBox()
        Me.txtShippedVia = New System.Windows.Forms.TextBox()
        Me.grpInvoice = New System.Windows.Forms.GroupBox()
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.txtInvoiceNumber = New System.Windows.Forms.TextBox()
        Me.lblInvoiceDate = New System.Windows.Forms.Label()
        Me.dpInvoiceDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.dpDueDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblPONum = New System.Windows.Forms.Label()
        Me.txtPONum = New System.Windows.Forms.TextBox()
        Me.lblSalesman = New System.Windows.Forms.Label()
        Me.cmbSalesman = New System.Windows.Forms.ComboBox()
        Me.lblTaxCode = New System.Windows.Forms.Label()
        Me.cmbTaxCode = New System.Windows.Forms.ComboBox()
        Me.lblTaxRate = New System.Windows.Forms.Label()
        Me.fgInvoiceDetails = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grpPayment = New System.Windows.Forms.GroupBox()
        Me.lblPaymentAmount = New System.Windows.Forms.Label()
        Me.txtPaymentAmount = New System.Windows.Forms.TextBox()
        Me.lblCheckNumber = New System.Windows.Forms.Label()
        Me.txtCheckNumber = New System.Windows.Forms.TextBox()
        Me.lblDepositAmount = New System.Windows.Forms.Label()
        Me.txtDepositAmount = New System.Windows.Forms.TextBox()
        Me.fgCredits = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgUnusedPayments = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblSubtotal = New System.Windows.Forms.Label()
        Me.txtSubtotal = New System.Windows.Forms.TextBox()
        Me.lblSalesTax = New System.Windows.Forms.Label()
        Me.txtSalesTax = New System.Windows.Forms.TextBox()
        Me.lblShipping = New System.Windows.Forms.Label()
        Me.txtShipping = New System.Windows.Forms.TextBox()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.lblPaymentCredit = New System.Windows.Forms.Label()
        Me.txtPaymentCredit = New System.Windows.Forms.TextBox()
        Me.lblBalanceDue = New System.Windows.Forms.Label()
        Me.txtBalanceDue = New System.Windows.Forms.TextBox()
        Me.btnSave = New C1.Win.C1Input.C1Button()
        Me.btnClose = New C1.Win.C1Input.C1Button()
        CType(Me.cmbCustomerCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgInvoiceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgCredits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgUnusedPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCustomer.SuspendLayout()
        Me.grpShipTo.SuspendLayout()
        Me.grpInvoice.SuspendLayout()
        Me.grpPayment.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCustomer
        '
        Me.grpCustomer.Text = "Bill To"
        Me.grpCustomer.Location = New System.Drawing.Point(10, 8)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(435, 225)
        '
        'lblCustomerCode
        '
        Me.lblCustomerCode.Text = "Customer Code"
        Me.lblCustomerCode.AutoSize = False
        Me.lblCustomerCode.Location = New System.Drawing.Point(10, 26)
        Me.lblCustomerCode.Name = "lblCustomerCode"
        Me.lblCustomerCode.Size = New System.Drawing.Size(95, 17)
        Me.grpCustomer.Controls.Add(Me.lblCustomerCode)
        '
        'cmbCustomerCode
        '
        Me.cmbCustomerCode.DropDownWidth = 400
        Me.cmbCustomerCode.AutoCompletion = True
        Me.cmbCustomerCode.Location = New System.Drawing.Point(110, 22)
        Me.cmbCustomerCode.Name = "cmbCustomerCode"
        Me.cmbCustomerCode.Size = New System.Drawing.Size(130, 23)
        Me.cmbCustomerCode.TabIndex = 0
        Me.grpCustomer.Controls.Add(Me.cmbCustomerCode)
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Text = "Customer Name"
        Me.lblCustomerName.AutoSize = False
        Me.lblCustomerName.Location = New System.Drawing.Point(10, 54)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(95, 17)
        Me.grpCustomer.Controls.Add(Me.lblCustomerName)
        '
        'cmbCustomerName
        '
        Me.cmbCustomerName.AutoCompletion = True
        Me.cmbCustomerName.Location = New System.Drawing.Point(110, 50)
        Me.cmbCustomerName.Name = "cmbCustomerName"
        Me.cmbCustomerName.Size = New System.Drawing.Size(310, 23)
        Me.cmbCustomerName.TabIndex = 1
        Me.grpCustomer.Controls.Add(Me.cmbCustomerName)
        '
        'txtBillTo
        '
        Me.txtBillTo.Multiline = True
        Me.txtBillTo.ReadOnly = True
        Me.txtBillTo.TabStop = False
        Me.txtBillTo.Location = New System.Drawing.Point(110, 78)
        Me.txtBillTo.Name = "txtBillTo"
        Me.txtBillTo.Size = New System.Drawing.Size(310, 78)
        Me.txtBillTo.TabIndex = 2
        Me.grpCustomer.Controls.Add(Me.txtBillTo)
        '
        'lblTerms
        '
        Me.lblTerms.Text = "Terms"
        Me.lblTerms.AutoSize = False
        Me.lblTerms.Location = New System.Drawing.Point(10, 166)
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Size = New System.Drawing.Size(95, 17)
        Me.grpCustomer.Controls.Add(Me.lblTerms)
        '
        'txtTerms
        '
        Me.txtTerms.Location = New System.Drawing.Point(110, 162)
        Me.txtTerms.Name = "txtTerms"
        Me.txtTerms.Size = New System.Drawing.Size(130, 23)
        Me.txtTerms.TabIndex = 3
        Me.grpCustomer.Controls.Add(Me.txtTerms)
        '
        'lblTaxStatus
        '
        Me.lblTaxStatus.Text = "Tax Status"
        Me.lblTaxStatus.AutoSize = False
        Me.lblTaxStatus.Location = New System.Drawing.Point(10, 194)
        Me.lblTaxStatus.Name = "lblTaxStatus"
        Me.lblTaxStatus.Size = New System.Drawing.Size(95, 17)
        Me.grpCustomer.Controls.Add(Me.lblTaxStatus)
        '
        'cmbTaxStatus
        '
        Me.cmbTaxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxStatus.Location = New System.Drawing.Point(110, 190)
        Me.cmbTaxStatus.Name = "cmbTaxStatus"
        Me.cmbTaxStatus.Size = New System.Drawing.Size(130, 23)
        Me.cmbTaxStatus.TabIndex = 4
        Me.grpCustomer.Controls.Add(Me.cmbTaxStatus)
        '
        'grpShipTo
        '
        Me.grpShipTo.Text = "Ship To"
        Me.grpShipTo.Location = New System.Drawing.Point(455, 8)
        Me.grpShipTo.Name = "grpShipTo"
        Me.grpShipTo.Size = New System.Drawing.Size(435, 225)
        '
        'lblShipTo
        '
        Me.lblShipTo.Text = "Location"
        Me.lblShipTo.AutoSize = False
        Me.lblShipTo.Location = New System.Drawing.Point(10, 26)
        Me.lblShipTo.Name = "lblShipTo"
        Me.lblShipTo.Size = New System.Drawing.Size(85, 17)
        Me.grpShipTo.Controls.Add(Me.lblShipTo)
        '
        'cmbShipTo
        '
        Me.cmbShipTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShipTo.Location = New System.Drawing.Point(100, 22)
        Me.cmbShipTo.Name = "cmbShipTo"
        Me.cmbShipTo.Size = New System.Drawing.Size(200, 23)
        Me.cmbShipTo.TabIndex = 5
        Me.grpShipTo.Controls.Add(Me.cmbShipTo)
        '
        'lblShipToName
        '
        Me.lblShipToName.Text = "Name"
        Me.lblShipToName.AutoSize = False
        Me.lblShipToName.Location = New System.Drawing.Point(10, 54)
        Me.lblShipToName.Name = "lblShipToName"
        Me.lblShipToName.Size = New System.Drawing.Size(85, 17)
        Me.grpShipTo.Controls.Add(Me.lblShipToName)
        '
        'txtShipToName
        '
        Me.txtShipToName.Location = New System.Drawing.Point(100, 50)
        Me.txtShipToName.Name = "txtShipToName"
        Me.txtShipToName.Size = New System.Drawing.Size(320, 23)
        Me.txtShipToName.TabIndex = 6
        Me.grpShipTo.Controls.Add(Me.txtShipToName)
        '
        'lblShipToAddress
        '
        Me.lblShipToAddress.Text = "Address"
        Me.lblShipToAddress.AutoSize = False
        Me.lblShipToAddress.Location = New System.Drawing.Point(10, 82)
        Me.lblShipToAddress.Name = "lblShipToAddress"
        Me.lblShipToAddress.Size = New System.Drawing.Size(85, 17)
        Me.grpShipTo.Controls.Add(Me.lblShipToAddress)
        '
        'txtShipToAddress1
        '
        Me.txtShipToAddress1.Location = New System.Drawing.Point(100, 78)
        Me.txtShipToAddress1.Name = "txtShipToAddress1"
        Me.txtShipToAddress1.Size = New System.Drawing.Size(320, 23)
        Me.txtShipToAddress1.TabIndex = 7
        Me.grpShipTo.Controls.Add(Me.txtShipToAddress1)
        '
        'txtShipToAddress2
        '
        Me.txtShipToAddress2.Location = New System.Drawing.Point(100, 106)
        Me.txtShipToAddress2.Name = "txtShipToAddress2"
        Me.txtShipToAddress2.Size = New System.Drawing.Size(320, 23)
        Me.txtShipToAddress2.TabIndex = 8
        Me.grpShipTo.Controls.Add(Me.txtShipToAddress2)
        '
        'lblShipToCity
        '
        Me.lblShipToCity.Text = "City/State/Zip"
        Me.lblShipToCity.AutoSize = False
        Me.lblShipToCity.Location = New System.Drawing.Point(10, 138)
        Me.lblShipToCity.Name = "lblShipToCity"
        Me.lblShipToCity.Size = New System.Drawing.Size(85, 17)
        Me.grpShipTo.Controls.Add(Me.lblShipToCity)
        '
        'txtShipToCity
        '
        Me.txtShipToCity.Location = New System.Drawing.Point(100, 134)
        Me.txtShipToCity.Name = "txtShipToCity"
        Me.txtShipToCity.Size = New System.Drawing.Size(160, 23)
        Me.txtShipToCity.TabIndex = 9
        Me.grpShipTo.Controls.Add(Me.txtShipToCity)
        '
        'cmbShipToState
        '
        Me.cmbShipToState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShipToState.Location = New System.Drawing.Point(265, 134)
        Me.cmbShipToState.Name = "cmbShipToState"
        Me.cmbShipToState.Size = New System.Drawing.Size(60, 23)
        Me.cmbShipToState.TabIndex = 10
        Me.grpShipTo.Controls.Add(Me.cmbShipToState)
        '
        'txtShipToZip
        '
        Me.txtShipToZip.Location = New System.Drawing.Point(330, 134)
        Me.txtShipToZip.Name = "txtShipToZip"
        Me.txtShipToZip.Size = New System.Drawing.Size(90, 23)
        Me.txtShipToZip.TabIndex = 11
        Me.grpShipTo.Controls.Add(Me.txtShipToZip)
        '
        'lblShippedVia
        '
        Me.lblShippedVia.Text = "Shipped Via"
        Me.lblShippedVia.AutoSize = False
        Me.lblShippedVia.Location = New System.Drawing.Point(10, 166)
        Me.lblShippedVia.Name = "lblShippedVia"
        Me.lblShippedVia.Size = New System.Drawing.Size(85, 17)
        Me.grpShipTo.Controls.Add(Me.lblShippedVia)
        '
        'cmbShippedVia
        '
        Me.cmbShippedVia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShippedVia.Location = New System.Drawing.Point(100, 162)
        Me.cmbShippedVia.Name = "cmbShippedVia"
        Me.cmbShippedVia.Size = New System.Drawing.Size(160, 23)
        Me.cmbShippedVia.TabIndex = 12
        Me.grpShipTo.Controls.Add(Me.cmbShippedVia)
        '
        'txtShippedVia
        '
        Me.txtShippedVia.Location = New System.Drawing.Point(265, 162)
        Me.txtShippedVia.Name = "txtShippedVia"
        Me.txtShippedVia.Size = New System.Drawing.Size(155, 23)
        Me.txtShippedVia.TabIndex = 13
        Me.grpShipTo.Controls.Add(Me.txtShippedVia)
        '
        'grpInvoice
        '
        Me.grpInvoice.Text = "Invoice"
        Me.grpInvoice.Location = New System.Drawing.Point(10, 238)
        Me.grpInvoice.Name = "grpInvoice"
        Me.grpInvoice.Size = New System.Drawing.Size(880, 82)
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Text = "Invoice #"
        Me.lblInvoiceNumber.AutoSize = False
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(10, 25)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(65, 17)
        Me.grpInvoice.Controls.Add(Me.lblInvoiceNumber)
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(80, 21)
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Size = New System.Drawing.Size(110, 23)
        Me.txtInvoiceNumber.TabIndex = 14
        Me.grpInvoice.Controls.Add(Me.txtInvoiceNumber)
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.Text = "Date"
        Me.lblInvoiceDate.AutoSize = False
        Me.lblInvoiceDate.Location = New System.Drawing.Point(205, 25)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Size = New System.Drawing.Size(40, 17)
        Me.grpInvoice.Controls.Add(Me.lblInvoiceDate)
        '
        'dpInvoiceDate
        '
        Me.dpInvoiceDate.Location = New System.Drawing.Point(250, 21)
        Me.dpInvoiceDate.Name = "dpInvoiceDate"
        Me.dpInvoiceDate.Size = New System.Drawing.Size(115, 23)
        Me.dpInvoiceDate.TabIndex = 15
        Me.grpInvoice.Controls.Add(Me.dpInvoiceDate)
        '
        'lblDueDate
        '
        Me.lblDueDate.Text = "Due Date"
        Me.lblDueDate.AutoSize = False
        Me.lblDueDate.Location = New System.Drawing.Point(380, 25)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(60, 17)
        Me.grpInvoice.Controls.Add(Me.lblDueDate)
        '
        'dpDueDate
        '
        Me.dpDueDate.Location = New System.Drawing.Point(445, 21)
        Me.dpDueDate.Name = "dpDueDate"
        Me.dpDueDate.Size = New System.Drawing.Size(115, 23)
        Me.dpDueDate.TabIndex = 16
        Me.grpInvoice.Controls.Add(Me.dpDueDate)
        '
        'lblPONum
        '
        Me.lblPONum.Text = "P.O. #"
        Me.lblPONum.AutoSize = False
        Me.lblPONum.Location = New System.Drawing.Point(580, 25)
        Me.lblPONum.Name = "lblPONum"
        Me.lblPONum.Size = New System.Drawing.Size(50, 17)
        Me.grpInvoice.Controls.Add(Me.lblPONum)
        '
        'txtPONum
        '
        Me.txtPONum.Location = New System.Drawing.Point(635, 21)
        Me.txtPONum.Name = "txtPONum"
        Me.txtPONum.Size = New System.Drawing.Size(130, 23)
        Me.txtPONum.TabIndex = 17
        Me.grpInvoice.Controls.Add(Me.txtPONum)
        '
        'lblSalesman
        '
        Me.lblSalesman.Text = "Salesman"
        Me.lblSalesman.AutoSize = False
        Me.lblSalesman.Location = New System.Drawing.Point(10, 53)
        Me.lblSalesman.Name = "lblSalesman"
        Me.lblSalesman.Size = New System.Drawing.Size(65, 17)
        Me.grpInvoice.Controls.Add(Me.lblSalesman)
        '
        'cmbSalesman
        '
        Me.cmbSalesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesman.Location = New System.Drawing.Point(80, 49)
        Me.cmbSalesman.Name = "cmbSalesman"
        Me.cmbSalesman.Size = New System.Drawing.Size(200, 23)
        Me.cmbSalesman.TabIndex = 18
        Me.grpInvoice.Controls.Add(Me.cmbSalesman)
        '
        'lblTaxCode
        '
        Me.lblTaxCode.Text = "Tax Code"
        Me.lblTaxCode.AutoSize = False
        Me.lblTaxCode.Location = New System.Drawing.Point(295, 53)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(60, 17)
        Me.grpInvoice.Controls.Add(Me.lblTaxCode)
        '
        'cmbTaxCode
        '
        Me.cmbTaxCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxCode.Location = New System.Drawing.Point(360, 49)
        Me.cmbTaxCode.Name = "cmbTaxCode"
        Me.cmbTaxCode.Size = New System.Drawing.Size(200, 23)
        Me.cmbTaxCode.TabIndex = 19
        Me.grpInvoice.Controls.Add(Me.cmbTaxCode)
        '
        'lblTaxRate
        '
        Me.lblTaxRate.Text = "Tax Rate (%): 0"
        Me.lblTaxRate.AutoSize = False
        Me.lblTaxRate.Location = New System.Drawing.Point(580, 53)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(180, 17)
        Me.grpInvoice.Controls.Add(Me.lblTaxRate)
        '
        'fgInvoiceDetails
        '
        Me.fgInvoiceDetails.ColumnInfo = "8,0,0,0,0,85,Columns:0{Caption:""Qty"";Width:60;}	1{Caption:""Item"";Width:120;}	2{Caption:""Description"";Width:330;}	3{Caption:""Unit Price"";Width:90;DataType:System.Decimal;Format:""#,##0.00"";}	4{Caption:""Amount"";Width:100;DataType:System.Decimal;Format:""#,##0.00"";AllowEditing:False;}	5{Caption:""Taxable"";Width:60;DataType:System.Boolean;}	6{Visible:False;}	7{Visible:False;}"
        Me.fgInvoiceDetails.Rows.Count = 2
        Me.fgInvoiceDetails.Rows.Fixed = 1
        Me.fgInvoiceDetails.ExtendLastCol = True
        Me.fgInvoiceDetails.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.fgInvoiceDetails.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.fgInvoiceDetails.Location = New System.Drawing.Point(10, 328)
        Me.fgInvoiceDetails.Name = "fgInvoiceDetails"
        Me.fgInvoiceDetails.Size = New System.Drawing.Size(880, 190)
        Me.fgInvoiceDetails.TabIndex = 20
        '
        'grpPayment
        '
        Me.grpPayment.Text = "Payment / Credits"
        Me.grpPayment.Location = New System.Drawing.Point(10, 524)
        Me.grpPayment.Name = "grpPayment"
        Me.grpPayment.Size = New System.Drawing.Size(520, 190)
        '
        'lblPaymentAmount
        '
        Me.lblPaymentAmount.Text = "Payment Amount"
        Me.lblPaymentAmount.AutoSize = False
        Me.lblPaymentAmount.Location = New System.Drawing.Point(10, 26)
        Me.lblPaymentAmount.Name = "lblPaymentAmount"
        Me.lblPaymentAmount.Size = New System.Drawing.Size(105, 17)
        Me.grpPayment.Controls.Add(Me.lblPaymentAmount)
        '
        'txtPaymentAmount
        '
        Me.txtPaymentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPaymentAmount.Location = New System.Drawing.Point(120, 22)
        Me.txtPaymentAmount.Name = "txtPaymentAmount"
        Me.txtPaymentAmount.Size = New System.Drawing.Size(100, 23)
        Me.txtPaymentAmount.TabIndex = 21
        Me.grpPayment.Controls.Add(Me.txtPaymentAmount)
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Text = "Check #"
        Me.lblCheckNumber.AutoSize = False
        Me.lblCheckNumber.Location = New System.Drawing.Point(235, 26)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(55, 17)
        Me.grpPayment.Controls.Add(Me.lblCheckNumber)
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.Location = New System.Drawing.Point(295, 22)
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.txtCheckNumber.Size = New System.Drawing.Size(120, 23)
        Me.txtCheckNumber.TabIndex = 22
        Me.grpPayment.Controls.Add(Me.txtCheckNumber)
        '
        'lblDepositAmount
        '
        Me.lblDepositAmount.Text = "Kept as Deposit"
        Me.lblDepositAmount.AutoSize = False
        Me.lblDepositAmount.Location = New System.Drawing.Point(10, 54)
        Me.lblDepositAmount.Name = "lblDepositAmount"
        Me.lblDepositAmount.Size = New System.Drawing.Size(105, 17)
        Me.grpPayment.Controls.Add(Me.lblDepositAmount)
        '
        'txtDepositAmount
        '
        Me.txtDepositAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDepositAmount.Location = New System.Drawing.Point(120, 50)
        Me.txtDepositAmount.Name = "txtDepositAmount"
        Me.txtDepositAmount.Size = New System.Drawing.Size(100, 23)
        Me.txtDepositAmount.TabIndex = 23
        Me.grpPayment.Controls.Add(Me.txtDepositAmount)
        '
        'fgCredits
        '
        Me.fgCredits.ColumnInfo = "7,1,0,0,0,60,Columns:0{Width:20;}	1{Caption:""Use"";Width:35;DataType:System.Boolean;}	2{Visible:False;}	3{Caption:""Credit Date"";AllowEditing:False;}	4{Caption:""Balance"";DataType:System.Decimal;Format:""#,##0.00"";AllowEditing:False;}	5{Visible:False;}	6{Caption:""Apply"";DataType:System.Decimal;Format:""#,##0.00"";}"
        Me.fgCredits.Rows.Count = 1
        Me.fgCredits.Location = New System.Drawing.Point(10, 80)
        Me.fgCredits.Name = "fgCredits"
        Me.fgCredits.Size = New System.Drawing.Size(245, 102)
        Me.fgCredits.TabIndex = 24
        Me.grpPayment.Controls.Add(Me.fgCredits)
        '
        'fgUnusedPayments
        '
        Me.fgUnusedPayments.ColumnInfo = "6,1,0,0,0,60,Columns:0{Width:20;}	1{Caption:""Use"";Width:35;DataType:System.Boolean;}	2{Visible:False;}	3{Caption:""Paid On"";AllowEditing:False;}	4{Caption:""Unused"";DataType:System.Decimal;Format:""#,##0.00"";AllowEditing:False;}	5{Caption:""Apply"";DataType:System.Decimal;Format:""#,##0.00"";}"
        Me.fgUnusedPayments.Rows.Count = 1
        Me.fgUnusedPayments.Location = New System.Drawing.Point(265, 80)
        Me.fgUnusedPayments.Name = "fgUnusedPayments"
        Me.fgUnusedPayments.Size = New System.Drawing.Size(245, 102)
        Me.fgUnusedPayments.TabIndex = 25
        Me.grpPayment.Controls.Add(Me.fgUnusedPayments)
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.AutoSize = False
        Me.lblSubtotal.Location = New System.Drawing.Point(600, 534)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(150, 17)
        '
        'txtSubtotal
        '
        Me.txtSubtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSubtotal.ReadOnly = True
        Me.txtSubtotal.Location = New System.Drawing.Point(755, 530)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(135, 23)
        Me.txtSubtotal.TabIndex = 26
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Text = "Sales Tax"
        Me.lblSalesTax.AutoSize = False
        Me.lblSalesTax.Location = New System.Drawing.Point(600, 562)
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Size = New System.Drawing.Size(150, 17)
        '
        'txtSalesTax
        '
        Me.txtSalesTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalesTax.ReadOnly = True
        Me.txtSalesTax.Location = New System.Drawing.Point(755, 558)
        Me.txtSalesTax.Name = "txtSalesTax"
        Me.txtSalesTax.Size = New System.Drawing.Size(135, 23)
        Me.txtSalesTax.TabIndex = 27
        '
        'lblShipping
        '
        Me.lblShipping.Text = "Shipping"
        Me.lblShipping.AutoSize = False
        Me.lblShipping.Location = New System.Drawing.Point(600, 590)
        Me.lblShipping.Name = "lblShipping"
        Me.lblShipping.Size = New System.Drawing.Size(150, 17)
        '
        'txtShipping
        '
        Me.txtShipping.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtShipping.ReadOnly = False
        Me.txtShipping.Location = New System.Drawing.Point(755, 586)
        Me.txtShipping.Name = "txtShipping"
        Me.txtShipping.Size = New System.Drawing.Size(135, 23)
        Me.txtShipping.TabIndex = 28
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.AutoSize = False
        Me.lblTotalAmount.Location = New System.Drawing.Point(600, 618)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(150, 17)
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAmount.ReadOnly = True
        Me.txtTotalAmount.Location = New System.Drawing.Point(755, 614)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(135, 23)
        Me.txtTotalAmount.TabIndex = 29
        '
        'lblPaymentCredit
        '
        Me.lblPaymentCredit.Text = "Payments/Credits"
        Me.lblPaymentCredit.AutoSize = False
        Me.lblPaymentCredit.Location = New System.Drawing.Point(600, 646)
        Me.lblPaymentCredit.Name = "lblPaymentCredit"
        Me.lblPaymentCredit.Size = New System.Drawing.Size(150, 17)
        '
        'txtPaymentCredit
        '
        Me.txtPaymentCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPaymentCredit.ReadOnly = True
        Me.txtPaymentCredit.Location = New System.Drawing.Point(755, 642)
        Me.txtPaymentCredit.Name = "txtPaymentCredit"
        Me.txtPaymentCredit.Size = New System.Drawing.Size(135, 23)
        Me.txtPaymentCredit.TabIndex = 30
        '
        'lblBalanceDue
        '
        Me.lblBalanceDue.Text = "Balance Due"
        Me.lblBalanceDue.AutoSize = False
        Me.lblBalanceDue.Location = New System.Drawing.Point(600, 674)
        Me.lblBalanceDue.Name = "lblBalanceDue"
        Me.lblBalanceDue.Size = New System.Drawing.Size(150, 17)
        '
        'txtBalanceDue
        '
        Me.txtBalanceDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBalanceDue.ReadOnly = True
        Me.txtBalanceDue.Location = New System.Drawing.Point(755, 670)
        Me.txtBalanceDue.Name = "txtBalanceDue"
        Me.txtBalanceDue.Size = New System.Drawing.Size(135, 23)
        Me.txtBalanceDue.TabIndex = 31
        '
        'btnSave
        '
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Location = New System.Drawing.Point(690, 708)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 30)
        Me.btnSave.TabIndex = 32
        '
        'btnClose
        '
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Location = New System.Drawing.Point(795, 708)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 30)
        Me.btnClose.TabIndex = 33
        '
        'AR_Invoice
        '
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(900, 748)
        Me.Controls.Add(Me.grpCustomer)
        Me.Controls.Add(Me.grpShipTo)
        Me.Controls.Add(Me.grpInvoice)
        Me.Controls.Add(Me.fgInvoiceDetails)
        Me.Controls.Add(Me.grpPayment)
        Me.Controls.Add(Me.lblSubtotal)
        Me.Controls.Add(Me.txtSubtotal)
        Me.Controls.Add(Me.lblSalesTax)
        Me.Controls.Add(Me.txtSalesTax)
        Me.Controls.Add(Me.lblShipping)
        Me.Controls.Add(Me.txtShipping)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.txtTotalAmount)
        Me.Controls.Add(Me.lblPaymentCredit)
        Me.Controls.Add(Me.txtPaymentCredit)
        Me.Controls.Add(Me.lblBalanceDue)
        Me.Controls.Add(Me.txtBalanceDue)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AR_Invoice"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invoice"
        CType(Me.cmbCustomerCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgInvoiceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgCredits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgUnusedPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCustomer.ResumeLayout(False)
        Me.grpCustomer.PerformLayout()
        Me.grpShipTo.ResumeLayout(False)
        Me.grpShipTo.PerformLayout()
        Me.grpInvoice.ResumeLayout(False)
        Me.grpInvoice.PerformLayout()
        Me.grpPayment.ResumeLayout(False)
        Me.grpPayment.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents lblCustomerCode As System.Windows.Forms.Label
    Friend WithEvents cmbCustomerCode As C1.Win.C1List.C1Combo
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents cmbCustomerName As C1.Win.C1List.C1Combo
    Friend WithEvents txtBillTo As System.Windows.Forms.TextBox
    Friend WithEvents lblTerms As System.Windows.Forms.Label
    Friend WithEvents txtTerms As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxStatus As System.Windows.Forms.Label
    Friend WithEvents cmbTaxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents grpShipTo As System.Windows.Forms.GroupBox
    Friend WithEvents lblShipTo As System.Windows.Forms.Label
    Friend WithEvents cmbShipTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblShipToName As System.Windows.Forms.Label
    Friend WithEvents txtShipToName As System.Windows.Forms.TextBox
    Friend WithEvents lblShipToAddress As System.Windows.Forms.Label
    Friend WithEvents txtShipToAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtShipToAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblShipToCity As System.Windows.Forms.Label
    Friend WithEvents txtShipToCity As System.Windows.Forms.TextBox
    Friend WithEvents cmbShipToState As System.Windows.Forms.ComboBox
    Friend WithEvents txtShipToZip As System.Windows.Forms.TextBox
    Friend WithEvents lblShippedVia As System.Windows.Forms.Label
    Friend WithEvents cmbShippedVia As System.Windows.Forms.ComboBox
    Friend WithEvents txtShippedVia As System.Windows.Forms.TextBox
    Friend WithEvents grpInvoice As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceDate As System.Windows.Forms.Label
    Friend WithEvents dpInvoiceDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents dpDueDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPONum As System.Windows.Forms.Label
    Friend WithEvents txtPONum As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesman As System.Windows.Forms.Label
    Friend WithEvents cmbSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents cmbTaxCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents fgInvoiceDetails As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grpPayment As System.Windows.Forms.GroupBox
    Friend WithEvents lblPaymentAmount As System.Windows.Forms.Label
    Friend WithEvents txtPaymentAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents txtCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDepositAmount As System.Windows.Forms.Label
    Friend WithEvents txtDepositAmount As System.Windows.Forms.TextBox
    Friend WithEvents fgCredits As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgUnusedPayments As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblSubtotal As System.Windows.Forms.Label
    Friend WithEvents txtSubtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesTax As System.Windows.Forms.Label
    Friend WithEvents txtSalesTax As System.Windows.Forms.TextBox
    Friend WithEvents lblShipping As System.Windows.Forms.Label
    Friend WithEvents txtShipping As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentCredit As System.Windows.Forms.Label
    Friend WithEvents txtPaymentCredit As System.Windows.Forms.TextBox
    Friend WithEvents lblBalanceDue As System.Windows.Forms.Label
    Friend WithEvents txtBalanceDue As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As C1.Win.C1Input.C1Button
    Friend WithEvents btnClose As C1.Win.C1Input.C1Button
End Class
