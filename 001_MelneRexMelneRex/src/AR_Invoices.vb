' Defines an invoice record mapped to a database table through LINQ to SQL attributes, with change
' notification so a DataContext can track edits. Each scalar property setter runs one sequence:
' compare old and new, call the Changing hook, raise PropertyChanging, store the field, raise
' PropertyChanged with the property name, then call the Changed hook. Three foreign-key columns
' are paired with single-parent references, and each pairing is kept consistent from both sides.
' Two child collections use attach and detach callbacks that point each added or removed child
' back at this invoice. The foreign-key ID setters refuse changes once their matching parent
' reference has been loaded or assigned.
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
<Table()>  _
Partial Public Class AR_Invoices
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance serves every PropertyChanging notification from every invoice. Because
    ''' it carries an empty property name, listeners learn that some property is about to change but
    ''' not which one.
    ''' </summary>
    Private Shared _EmptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _InvoiceType As String
    
    Private _PONumber As String
    
    Private _Closed As Boolean
    
    ''' <summary>
    ''' Nullable money fields let Nothing stand for a missing database value, which is distinct from
    ''' 0.
    ''' </summary>
    Private _TotalAmount As System.Nullable(Of Decimal)
    
    Private _BalanceDue As System.Nullable(Of Decimal)
    
    Private _Id As Long
    
    Private _InvoiceDate As System.Nullable(Of DateTime)
    
    Private _InvoiceNumber As String
    
    Private _TermsInfo As String
    
    Private _SalesTaxStatus As System.Nullable(Of Short)
    
    Private _TaxCodeID As System.Nullable(Of Long)
    
    Private _TaxRate As System.Nullable(Of Single)
    
    ''' <summary>
    ''' Holds the raw key behind the AR_Customers reference. The CustomerID setter and the
    ''' AR_Customers setter both write this field, and the CustomerID setter checks the reference
    ''' before it allows a write.
    ''' </summary>
    Private _CustomerID As System.Nullable(Of Long)
    
    Private _FreightAmount As System.Nullable(Of Decimal)
    
    Private _TaxSalesAmount As System.Nullable(Of Decimal)
    
    Private _InvoiceReturn As System.Nullable(Of Boolean)
    
    Private _InvoiceDueDate As System.Nullable(Of DateTime)
    
    Private _OldInvoicePostID As String
    
    Private _ShippedInfoID As System.Nullable(Of Long)
    
    Private _SalesPersonID As System.Nullable(Of Long)
    
    Private _SecondAddressID As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of DateTime)
    
    Private _ChangedDate As System.Nullable(Of DateTime)
    
    Private _UserID As System.Nullable(Of Short)
    
    Private _PostID As System.Nullable(Of Long)
    
    Private _GLPosted As System.Nullable(Of Boolean)
    
    Private _ShipperName As String
    
    Private _ShipToName As String
    
    Private _ShipToAddress1 As String
    
    Private _ShipToAddress2 As String
    
    Private _ShipToCity As String
    
    Private _ShipToState As String
    
    Private _ShipToZip As String
    
    ''' <summary>
    ''' Starts empty and reports HasLoadedOrAssignedValue as False until a parent is loaded or
    ''' assigned. The foreign-key setters test exactly that flag.
    ''' </summary>
    Private _AR_Customers As EntityRef(Of AR_Customers)
    
    ''' <summary>
    ''' Children whose InvoiceID matches this invoice's Id. The set is created once in the
    ''' constructor and kept for the object's lifetime, so the callbacks wired there stay attached.
    ''' </summary>
    Private _AR_InvoiceDetails As EntitySet(Of AR_InvoiceDetails)
    
    Private _AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)
    
    Private _AR_SalesPeople As EntityRef(Of AR_SalesPeople)
    
    Private _AR_Shippers As EntityRef(Of AR_Shippers)
    
#Region "Extensibility Method Definitions"
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnInvoiceTypeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnInvoiceTypeChanged()
    End Sub
    Partial Private Sub OnPONumberChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPONumberChanged()
    End Sub
    Partial Private Sub OnClosedChanging(ByVal value As Boolean)
    End Sub
    Partial Private Sub OnClosedChanged()
    End Sub
    Partial Private Sub OnTotalAmountChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnTotalAmountChanged()
    End Sub
    Partial Private Sub OnBalanceDueChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnBalanceDueChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnInvoiceDateChanging(ByVal value As System.Nullable(Of DateTime))
    End Sub
    Partial Private Sub OnInvoiceDateChanged()
    End Sub
    Partial Private Sub OnInvoiceNumberChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnInvoiceNumberChanged()
    End Sub
    Partial Private Sub OnTermsInfoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnTermsInfoChanged()
    End Sub
    Partial Private Sub OnSalesTaxStatusChanging(ByVal value As System.Nullable(Of Short))
    End Sub
    Partial Private Sub OnSalesTaxStatusChanged()
    End Sub
    Partial Private Sub OnTaxCodeIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnTaxCodeIDChanged()
    End Sub
    Partial Private Sub OnTaxRateChanging(ByVal value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnTaxRateChanged()
    End Sub
    Partial Private Sub OnCustomerIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnCustomerIDChanged()
    End Sub
    Partial Private Sub OnFreightAmountChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnFreightAmountChanged()
    End Sub
    Partial Private Sub OnTaxSalesAmountChanging(ByVal value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnTaxSalesAmountChanged()
    End Sub
    Partial Private Sub OnInvoiceReturnChanging(ByVal value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnInvoiceReturnChanged()
    End Sub
    Partial Private Sub OnInvoiceDueDateChanging(ByVal value As System.Nullable(Of DateTime))
    End Sub
    Partial Private Sub OnInvoiceDueDateChanged()
    End Sub
    Partial Private Sub OnOldInvoicePostIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnOldInvoicePostIDChanged()
    End Sub
    Partial Private Sub OnShippedInfoIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnShippedInfoIDChanged()
    End Sub
    Partial Private Sub OnSalesPersonIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnSalesPersonIDChanged()
    End Sub
    Partial Private Sub OnSecondAddressIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnSecondAddressIDChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of DateTime))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of DateTime))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    Partial Private Sub OnUserIDChanging(ByVal value As System.Nullable(Of Short))
    End Sub
    Partial Private Sub OnUserIDChanged()
    End Sub
    Partial Private Sub OnPostIDChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnPostIDChanged()
    End Sub
    Partial Private Sub OnGLPostedChanging(ByVal value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnGLPostedChanged()
    End Sub
    Partial Private Sub OnShipperNameChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipperNameChanged()
    End Sub
    Partial Private Sub OnShipToNameChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToNameChanged()
    End Sub
    Partial Private Sub OnShipToAddress1Changing(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToAddress1Changed()
    End Sub
    Partial Private Sub OnShipToAddress2Changing(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToAddress2Changed()
    End Sub
    Partial Private Sub OnShipToCityChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToCityChanged()
    End Sub
    Partial Private Sub OnShipToStateChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToStateChanged()
    End Sub
    Partial Private Sub OnShipToZipChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipToZipChanged()
    End Sub
#End Region
    
    ''' <summary>
    ''' Creates the association holders before anything can touch them. Every association getter and
    ''' setter dereferences these fields, so building them here keeps those calls off a Nothing
    ''' reference.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._AR_Customers = New EntityRef(Of AR_Customers)()
        ' The callbacks run whenever a child is added to or removed from the set. They keep each
        ' child's AR_Invoices reference in step with its membership.
        Me._AR_InvoiceDetails = New EntitySet(Of AR_InvoiceDetails)(AddressOf Me.attach_AR_InvoiceDetails, AddressOf Me.detach_AR_InvoiceDetails)
        Me._AR_PaymentDetails = New EntitySet(Of AR_PaymentDetails)(AddressOf Me.attach_AR_PaymentDetails, AddressOf Me.detach_AR_PaymentDetails)
        Me._AR_SalesPeople = New EntityRef(Of AR_SalesPeople)()
        Me._AR_Shippers = New EntityRef(Of AR_Shippers)()
        ' Runs last, so any body supplied for OnCreated elsewhere in the partial class sees fully
        ' built association holders. If no body is supplied, the call does nothing.
        OnCreated
    End Sub
    
    ''' <summary>
    ''' Storage names the backing field, which lets the framework fill _InvoiceType directly when it
    ''' loads rows, without running the setter or raising events. DbType describes the column only,
    ''' and the setter does not enforce the one-character limit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceType", DbType:="NVarChar(1)")>  _
    Public Property InvoiceType() As String
        Get
            Return Me._InvoiceType
        End Get
        Set
            ' The shared String.Equals compares ordinally and accepts Nothing on either side.
            ' Nothing to Nothing counts as equal, and "a" to "A" counts as a change, so only real
            ' differences raise events.
            If (String.Equals(Me._InvoiceType, value) = false) Then
                ' The Changing hook receives the incoming value while the old one is still stored,
                ' so a hook can inspect both before anything happens.
                Me.OnInvoiceTypeChanging(value)
                ' PropertyChanging must fire before the field is overwritten. The DataContext uses
                ' this notice to capture the original values, and a change made without it could
                ' go untracked when changes are submitted.
                Me.SendPropertyChanging
                Me._InvoiceType = value
                ' The name passed here must match the property name exactly, because bound
                ' controls use it to decide which value to refresh.
                Me.SendPropertyChanged("InvoiceType")
                Me.OnInvoiceTypeChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A value longer than 20 characters is stored in memory as given. Only the database sees the
    ''' NVarChar(20) limit, and it applies that limit when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PONumber", DbType:="NVarChar(20)")>  _
    Public Property PONumber() As String
        Get
            Return Me._PONumber
        End Get
        Set
            If (String.Equals(Me._PONumber, value) = false) Then
                Me.OnPONumberChanging(value)
                Me.SendPropertyChanging
                Me._PONumber = value
                Me.SendPropertyChanged("PONumber")
                Me.OnPONumberChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column is NOT NULL, so this is a plain Boolean. A newly constructed invoice starts as
    ''' False until a value is loaded or set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Closed", DbType:="Bit NOT NULL")>  _
    Public Property Closed() As Boolean
        Get
            Return Me._Closed
        End Get
        Set
            ' Compares directly with =, because a non-nullable Boolean has no Nothing case to
            ' handle.
            If ((Me._Closed = value)  _
                        = false) Then
                Me.OnClosedChanging(value)
                Me.SendPropertyChanging
                Me._Closed = value
                Me.SendPropertyChanged("Closed")
                Me.OnClosedChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter keeps full Decimal precision. A value such as 10.005 stays 10.005 in memory, and
    ''' only the Decimal(18,2) column limits its scale once it is stored.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
    Public Property TotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set
            ' Nullable(Of T).Equals treats two empty values as equal and an empty value as unequal
            ' to any number. Setting Nothing over Nothing raises no events, while setting 0 over
            ' Nothing counts as a change and raises both notifications.
            If (Me._TotalAmount.Equals(value) = false) Then
                Me.OnTotalAmountChanging(value)
                Me.SendPropertyChanging
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
                Me.OnTotalAmountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BalanceDue", DbType:="Decimal(18,2)")>  _
    Public Property BalanceDue() As System.Nullable(Of Decimal)
        Get
            Return Me._BalanceDue
        End Get
        Set
            If (Me._BalanceDue.Equals(value) = false) Then
                Me.OnBalanceDueChanging(value)
                Me.SendPropertyChanging
                Me._BalanceDue = value
                Me.SendPropertyChanged("BalanceDue")
                Me.OnBalanceDueChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database generates the key as an identity column. AutoSync.OnInsert makes the framework
    ''' read the generated value back into _Id after an insert, through Storage and not through this
    ''' setter. Assigning Id by hand still raises the usual notifications.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Same change test and event order as the other setters. Both child associations key
            ' on this Id, so a change here bears on which details belong to the invoice.
            If ((Me._Id = value)  _
                        = false) Then
                Me.OnIdChanging(value)
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDate", DbType:="DateTime")>  _
    Public Property InvoiceDate() As System.Nullable(Of DateTime)
        Get
            Return Me._InvoiceDate
        End Get
        Set
            If (Me._InvoiceDate.Equals(value) = false) Then
                Me.OnInvoiceDateChanging(value)
                Me.SendPropertyChanging
                Me._InvoiceDate = value
                Me.SendPropertyChanged("InvoiceDate")
                Me.OnInvoiceDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set
            If (String.Equals(Me._InvoiceNumber, value) = false) Then
                Me.OnInvoiceNumberChanging(value)
                Me.SendPropertyChanging
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
                Me.OnInvoiceNumberChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TermsInfo", DbType:="NVarChar(20)")>  _
    Public Property TermsInfo() As String
        Get
            Return Me._TermsInfo
        End Get
        Set
            If (String.Equals(Me._TermsInfo, value) = false) Then
                Me.OnTermsInfoChanging(value)
                Me.SendPropertyChanging
                Me._TermsInfo = value
                Me.SendPropertyChanged("TermsInfo")
                Me.OnTermsInfoChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
    Public Property SalesTaxStatus() As System.Nullable(Of Short)
        Get
            Return Me._SalesTaxStatus
        End Get
        Set
            If (Me._SalesTaxStatus.Equals(value) = false) Then
                Me.OnSalesTaxStatusChanging(value)
                Me.SendPropertyChanging
                Me._SalesTaxStatus = value
                Me.SendPropertyChanged("SalesTaxStatus")
                Me.OnSalesTaxStatusChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxCodeID", DbType:="BigInt")>  _
    Public Property TaxCodeID() As System.Nullable(Of Long)
        Get
            Return Me._TaxCodeID
        End Get
        Set
            If (Me._TaxCodeID.Equals(value) = false) Then
                Me.OnTaxCodeIDChanging(value)
                Me.SendPropertyChanging
                Me._TaxCodeID = value
                Me.SendPropertyChanged("TaxCodeID")
                Me.OnTaxCodeIDChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Single values are compared exactly. A rate computed as 0.1 + 0.2 can differ in its last bit
    ''' from a typed 0.3 and would be reported as a change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxRate", DbType:="Real")>  _
    Public Property TaxRate() As System.Nullable(Of Single)
        Get
            Return Me._TaxRate
        End Get
        Set
            If (Me._TaxRate.Equals(value) = false) Then
                Me.OnTaxRateChanging(value)
                Me.SendPropertyChanging
                Me._TaxRate = value
                Me.SendPropertyChanged("TaxRate")
                Me.OnTaxRateChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This key is also written by the AR_Customers setter, which bypasses this property entirely.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
    Public Property CustomerID() As System.Nullable(Of Long)
        Get
            Return Me._CustomerID
        End Get
        Set
            If (Me._CustomerID.Equals(value) = false) Then
                ' Once the customer reference has been loaded or assigned, changing the raw ID
                ' here would leave it disagreeing with the referenced customer, so the setter
                ' throws instead. To switch customers after that point, assign AR_Customers, which
                ' rewrites this key itself.
                If Me._AR_Customers.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnCustomerIDChanging(value)
                Me.SendPropertyChanging
                ' Only the key changes here. A customer reference that has not been loaded yet is
                ' resolved from this key later.
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
                Me.OnCustomerIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FreightAmount", DbType:="Decimal(18,2)")>  _
    Public Property FreightAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._FreightAmount
        End Get
        Set
            If (Me._FreightAmount.Equals(value) = false) Then
                Me.OnFreightAmountChanging(value)
                Me.SendPropertyChanging
                Me._FreightAmount = value
                Me.SendPropertyChanged("FreightAmount")
                Me.OnFreightAmountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxSalesAmount", DbType:="Decimal(18,2)")>  _
    Public Property TaxSalesAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TaxSalesAmount
        End Get
        Set
            If (Me._TaxSalesAmount.Equals(value) = false) Then
                Me.OnTaxSalesAmountChanging(value)
                Me.SendPropertyChanging
                Me._TaxSalesAmount = value
                Me.SendPropertyChanged("TaxSalesAmount")
                Me.OnTaxSalesAmountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceReturn", DbType:="Bit")>  _
    Public Property InvoiceReturn() As System.Nullable(Of Boolean)
        Get
            Return Me._InvoiceReturn
        End Get
        Set
            If (Me._InvoiceReturn.Equals(value) = false) Then
                Me.OnInvoiceReturnChanging(value)
                Me.SendPropertyChanging
                Me._InvoiceReturn = value
                Me.SendPropertyChanged("InvoiceReturn")
                Me.OnInvoiceReturnChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDueDate", DbType:="DateTime")>  _
    Public Property InvoiceDueDate() As System.Nullable(Of DateTime)
        Get
            Return Me._InvoiceDueDate
        End Get
        Set
            If (Me._InvoiceDueDate.Equals(value) = false) Then
                Me.OnInvoiceDueDateChanging(value)
                Me.SendPropertyChanging
                Me._InvoiceDueDate = value
                Me.SendPropertyChanged("InvoiceDueDate")
                Me.OnInvoiceDueDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldInvoicePostID", DbType:="NVarChar(15)")>  _
    Public Property OldInvoicePostID() As String
        Get
            Return Me._OldInvoicePostID
        End Get
        Set
            If (String.Equals(Me._OldInvoicePostID, value) = false) Then
                Me.OnOldInvoicePostIDChanging(value)
                Me.SendPropertyChanging
                Me._OldInvoicePostID = value
                Me.SendPropertyChanged("OldInvoicePostID")
                Me.OnOldInvoicePostIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShippedInfoID", DbType:="BigInt")>  _
    Public Property ShippedInfoID() As System.Nullable(Of Long)
        Get
            Return Me._ShippedInfoID
        End Get
        Set
            If (Me._ShippedInfoID.Equals(value) = false) Then
                ' Same guard as CustomerID, paired with the AR_Shippers reference. Once a shipper
                ' is loaded or assigned, only the AR_Shippers setter may change this key.
                If Me._AR_Shippers.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnShippedInfoIDChanging(value)
                Me.SendPropertyChanging
                Me._ShippedInfoID = value
                Me.SendPropertyChanged("ShippedInfoID")
                Me.OnShippedInfoIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesPersonID", DbType:="BigInt")>  _
    Public Property SalesPersonID() As System.Nullable(Of Long)
        Get
            Return Me._SalesPersonID
        End Get
        Set
            If (Me._SalesPersonID.Equals(value) = false) Then
                ' Guarded by the AR_SalesPeople reference in the same way. Changing sales people
                ' after the reference is set has to go through AR_SalesPeople.
                If Me._AR_SalesPeople.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnSalesPersonIDChanging(value)
                Me.SendPropertyChanging
                Me._SalesPersonID = value
                Me.SendPropertyChanged("SalesPersonID")
                Me.OnSalesPersonIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SecondAddressID", DbType:="BigInt")>  _
    Public Property SecondAddressID() As System.Nullable(Of Long)
        Get
            Return Me._SecondAddressID
        End Get
        Set
            ' No association is tied to this key, so it can be changed at any time without the
            ' foreign-key check.
            If (Me._SecondAddressID.Equals(value) = false) Then
                Me.OnSecondAddressIDChanging(value)
                Me.SendPropertyChanging
                Me._SecondAddressID = value
                Me.SendPropertyChanged("SecondAddressID")
                Me.OnSecondAddressIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of DateTime)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Me._CreateDate.Equals(value) = false) Then
                Me.OnCreateDateChanging(value)
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
                Me.OnCreateDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As System.Nullable(Of DateTime)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.OnChangedDateChanging(value)
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
                Me.OnChangedDateChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Declared as Short to match the SmallInt column, so any value must fit between -32768 and
    ''' 32767 before it reaches this setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>  _
    Public Property UserID() As System.Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set
            If (Me._UserID.Equals(value) = false) Then
                Me.OnUserIDChanging(value)
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
                Me.OnUserIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID() As System.Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set
            If (Me._PostID.Equals(value) = false) Then
                Me.OnPostIDChanging(value)
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
                Me.OnPostIDChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Boolean, so the value can be True, False or Nothing. Nothing is a third state that
    ''' compares unequal to both True and False.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPosted", DbType:="Bit")>  _
    Public Property GLPosted() As System.Nullable(Of Boolean)
        Get
            Return Me._GLPosted
        End Get
        Set
            If (Me._GLPosted.Equals(value) = false) Then
                Me.OnGLPostedChanging(value)
                Me.SendPropertyChanging
                Me._GLPosted = value
                Me.SendPropertyChanged("GLPosted")
                Me.OnGLPostedChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipperName", DbType:="NVarChar(50)")>  _
    Public Property ShipperName() As String
        Get
            Return Me._ShipperName
        End Get
        Set
            If (String.Equals(Me._ShipperName, value) = false) Then
                Me.OnShipperNameChanging(value)
                Me.SendPropertyChanging
                Me._ShipperName = value
                Me.SendPropertyChanged("ShipperName")
                Me.OnShipperNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToName", DbType:="NVarChar(50)")>  _
    Public Property ShipToName() As String
        Get
            Return Me._ShipToName
        End Get
        Set
            If (String.Equals(Me._ShipToName, value) = false) Then
                Me.OnShipToNameChanging(value)
                Me.SendPropertyChanging
                Me._ShipToName = value
                Me.SendPropertyChanged("ShipToName")
                Me.OnShipToNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress1", DbType:="NVarChar(50)")>  _
    Public Property ShipToAddress1() As String
        Get
            Return Me._ShipToAddress1
        End Get
        Set
            If (String.Equals(Me._ShipToAddress1, value) = false) Then
                Me.OnShipToAddress1Changing(value)
                Me.SendPropertyChanging
                Me._ShipToAddress1 = value
                Me.SendPropertyChanged("ShipToAddress1")
                Me.OnShipToAddress1Changed
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress2", DbType:="NVarChar(50)")>  _
    Public Property ShipToAddress2() As String
        Get
            Return Me._ShipToAddress2
        End Get
        Set
            If (String.Equals(Me._ShipToAddress2, value) = false) Then
                Me.OnShipToAddress2Changing(value)
                Me.SendPropertyChanging
                Me._ShipToAddress2 = value
                Me.SendPropertyChanged("ShipToAddress2")
                Me.OnShipToAddress2Changed
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToCity", DbType:="NVarChar(50)")>  _
    Public Property ShipToCity() As String
        Get
            Return Me._ShipToCity
        End Get
        Set
            If (String.Equals(Me._ShipToCity, value) = false) Then
                Me.OnShipToCityChanging(value)
                Me.SendPropertyChanging
                Me._ShipToCity = value
                Me.SendPropertyChanged("ShipToCity")
                Me.OnShipToCityChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most two characters. As with the other strings, the setter stores
    ''' whatever length it is given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToState", DbType:="NVarChar(2)")>  _
    Public Property ShipToState() As String
        Get
            Return Me._ShipToState
        End Get
        Set
            If (String.Equals(Me._ShipToState, value) = false) Then
                Me.OnShipToStateChanging(value)
                Me.SendPropertyChanging
                Me._ShipToState = value
                Me.SendPropertyChanged("ShipToState")
                Me.OnShipToStateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToZip", DbType:="NVarChar(15)")>  _
    Public Property ShipToZip() As String
        Get
            Return Me._ShipToZip
        End Get
        Set
            If (String.Equals(Me._ShipToZip, value) = false) Then
                Me.OnShipToZipChanging(value)
                Me.SendPropertyChanging
                Me._ShipToZip = value
                Me.SendPropertyChanged("ShipToZip")
                Me.OnShipToZipChanged
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links this invoice to one customer by matching CustomerID against the customer's Id.
    ''' IsForeignKey marks this side as the one that holds the key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers() As AR_Customers
        Get
            Return Me._AR_Customers.Entity
        End Get
        Set
            ' Captures the current parent before any change, so the parent can be unlinked from
            ' its collection afterwards.
            Dim previousValue As AR_Customers = Me._AR_Customers.Entity
            ' Uses reference identity rather than value equality. Assigning the same customer
            ' object again returns early, and so does assigning Nothing when no customer is set.
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before the invoice is removed from the old parent's
                    ' collection. If that removal sets this side back to Nothing, the setter then
                    ' sees Nothing Is Nothing and returns, which stops the two sides from calling
                    ' each other indefinitely.
                    Me._AR_Customers.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                ' The new parent is stored before the invoice is added to its collection. If the
                ' add assigns this side again, the identity check sees the same object and returns
                ' without repeating the work.
                Me._AR_Customers.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Adds this invoice to the new customer's AR_Invoices collection, so the link
                    ' is visible from the customer side as well.
                    value.AR_Invoices.Add(Me)
                    ' Writes the backing field directly. The CustomerID setter would throw at this
                    ' point, because the reference has just been assigned, and writing the field
                    ' also means no separate PropertyChanged is raised for CustomerID.
                    Me._CustomerID = value.Id
                Else
                    ' Clearing the parent also clears the key, so the invoice is saved with no
                    ' customer.
                    Me._CustomerID = Nothing
                End If
                ' Only the association name is announced, even though the key field changed along
                ' with it.
                Me.SendPropertyChanged("AR_Customers")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The details collection is matched on InvoiceID equal to this Id. NO ACTION is only the
    ''' mapped delete rule, and this class does not delete any child rows itself.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InvoiceID", Storage:="_AR_InvoiceDetails", ThisKey:="Id,Id", OtherKey:="InvoiceID,InvoiceID", DeleteRule:="NO ACTION")>  _
    Public Property AR_InvoiceDetails() As EntitySet(Of AR_InvoiceDetails)
        Get
            Return Me._AR_InvoiceDetails
        End Get
        Set
            ' Assign replaces the set's contents with the given items while keeping the same
            ' EntitySet object. This leaves the attach and detach callbacks from the constructor
            ' in place.
            Me._AR_InvoiceDetails.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Payments are related to the invoice on InvoiceID, the same way the details are.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InvoiceID", Storage:="_AR_PaymentDetails", ThisKey:="Id,Id", OtherKey:="InvoiceID,InvoiceID", DeleteRule:="NO ACTION")>  _
    Public Property AR_PaymentDetails() As EntitySet(Of AR_PaymentDetails)
        Get
            Return Me._AR_PaymentDetails
        End Get
        Set
            Me._AR_PaymentDetails.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Links to a sales person through SalesPersonID, using the same two-sided update as
    ''' AR_Customers.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesPeopleID", Storage:="_AR_SalesPeople", ThisKey:="SalesPersonID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_SalesPeople() As AR_SalesPeople
        Get
            Return Me._AR_SalesPeople.Entity
        End Get
        Set
            Dim previousValue As AR_SalesPeople = Me._AR_SalesPeople.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_SalesPeople.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                Me._AR_SalesPeople.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Invoices.Add(Me)
                    ' Writes the field directly, bypassing the guarded SalesPersonID setter, just
                    ' as the customer association does.
                    Me._SalesPersonID = value.Id
                Else
                    Me._SalesPersonID = Nothing
                End If
                Me.SendPropertyChanged("AR_SalesPeople")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links to a shipper by matching ShippedInfoID against the shipper's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShippersID", Storage:="_AR_Shippers", ThisKey:="ShippedInfoID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_Shippers() As AR_Shippers
        Get
            Return Me._AR_Shippers.Entity
        End Get
        Set
            Dim previousValue As AR_Shippers = Me._AR_Shippers.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_Shippers.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                Me._AR_Shippers.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Invoices.Add(Me)
                    ' Copies the shipper's Id into the key field without going through
                    ' ShippedInfoID, which would throw now that the reference is assigned.
                    Me._ShippedInfoID = value.Id
                Else
                    Me._ShippedInfoID = Nothing
                End If
                Me.SendPropertyChanged("AR_Shippers")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The DataContext listens to this event to detect changes. Other subscribers receive the
    ''' empty-name argument from _EmptyChangingEventArgs.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable, so a subclass can change or add to the notification. Every setter and every
    ''' collection callback in the class routes through here.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
        RaiseEvent PropertyChanging(Me, _EmptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Creates new event args on each call because the property name differs per setter, whereas
    ''' the changing notice reuses one shared instance.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
    ''' <summary>
    ''' Runs when a detail is added to AR_InvoiceDetails. It signals an upcoming change, then points
    ''' the child back at this invoice so both sides agree.
    ''' </summary>
    Private Sub attach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        ' Assigning the child's reference is what ties the child row to this invoice.
        entity.AR_Invoices = Me
    End Sub
    
    ''' <summary>
    ''' Runs when a detail leaves the set. It clears the child's back-reference, so the child no
    ''' longer points to an invoice whose collection no longer holds it.
    ''' </summary>
    Private Sub detach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Nothing
    End Sub
    
    ''' <summary>
    ''' Does the same job as the detail callbacks, for payment rows added to AR_PaymentDetails.
    ''' </summary>
    Private Sub attach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Me
    End Sub
    
    ''' <summary>
    ''' Clears a removed payment's link to this invoice, mirroring the attach callback.
    ''' </summary>
    Private Sub detach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Nothing
    End Sub
End Class
