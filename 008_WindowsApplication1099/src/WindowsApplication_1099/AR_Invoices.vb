' Maps one row of the AR_Invoices table to an object that LINQ to SQL can query, track and save.
' Each column property compares the new value with its field, raises PropertyChanging before the
' write and PropertyChanged after it, and does nothing when the value is equal, so the DataContext
' records only real edits. The foreign-key columns CustomerID, SalesPersonID and ShippedInfoID
' refuse direct changes once their matching EntityRef is loaded or assigned. The association
' setters keep both sides linked: they remove the invoice from the old parent's AR_Invoices
' collection, add it to the new one, and copy the parent's Id into the key field. The two
' EntitySets for invoice and payment detail rows call private attach and detach callbacks that set
' each child's AR_Invoices back-reference.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, the Table attribute maps this class to a table named after the class,
''' AR_Invoices.
''' </summary>
<Table()> _
Public Class AR_Invoices
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' A single instance is shared by every invoice and every PropertyChanging raise, so no object
	''' is allocated per edit. Because its property name is empty, listeners learn only that
	''' something is about to change, not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
    Private _InvoiceType As String
	
    Private _PONumber As String
	
    Private _Closed As Boolean
	
    ''' <summary>
    ''' Nullable fields like this one hold Nothing when the database column is NULL; Nothing and
    ''' zero are different values here.
    ''' </summary>
    Private _TotalAmount As System.Nullable(Of Decimal)
	
    Private _BalanceDue As System.Nullable(Of Decimal)
	
    ''' <summary>
    ''' Holds 0 for a new invoice until the database assigns the identity value on insert.
    ''' </summary>
    Private _Id As Long
	
    Private _InvoiceDate As System.Nullable(Of Date)
	
    Private _InvoiceNumber As String
	
    Private _TermsInfo As String
	
    Private _SalesTaxStatus As System.Nullable(Of Short)
	
    Private _TaxCodeID As System.Nullable(Of Long)
	
    Private _TaxRate As System.Nullable(Of Single)
	
    Private _CustomerID As System.Nullable(Of Long)
	
    Private _FreightAmount As System.Nullable(Of Decimal)
	
    Private _TaxSalesAmount As System.Nullable(Of Decimal)
	
    Private _InvoiceReturn As System.Nullable(Of Boolean)
	
    Private _InvoiceDueDate As System.Nullable(Of Date)
	
    Private _OldInvoicePostID As String
	
    Private _ShippedInfoID As System.Nullable(Of Long)
	
    Private _SalesPersonID As System.Nullable(Of Long)
	
    Private _SecondAddressID As System.Nullable(Of Long)
	
    Private _CreateDate As System.Nullable(Of Date)
	
    Private _ChangedDate As System.Nullable(Of Date)
	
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
    ''' Holds the related customer entity; it stays empty until the customer is loaded or an entity
    ''' is assigned through AR_Customers.
    ''' </summary>
    Private _AR_Customers As EntityRef(Of AR_Customers)
	
    ''' <summary>
    ''' Holds the invoice's detail rows; items added or removed here trigger
    ''' attach_AR_InvoiceDetails or detach_AR_InvoiceDetails.
    ''' </summary>
    Private _AR_InvoiceDetails As EntitySet(Of AR_InvoiceDetails)
	
    Private _AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)
	
    Private _AR_SalesPeople As EntityRef(Of AR_SalesPeople)
	
    Private _AR_Shippers As EntityRef(Of AR_Shippers)
	
    ''' <summary>
    ''' The association holders are created here so that every property getter and setter can use
    ''' them without a Nothing check.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._AR_Customers = New EntityRef(Of AR_Customers)
        ' Passing the attach and detach callbacks makes every add or remove on this set also
        ' update the child's back-reference to this invoice.
        Me._AR_InvoiceDetails = New EntitySet(Of AR_InvoiceDetails)(AddressOf Me.attach_AR_InvoiceDetails, AddressOf Me.detach_AR_InvoiceDetails)
        Me._AR_PaymentDetails = New EntitySet(Of AR_PaymentDetails)(AddressOf Me.attach_AR_PaymentDetails, AddressOf Me.detach_AR_PaymentDetails)
        Me._AR_SalesPeople = New EntityRef(Of AR_SalesPeople)
        Me._AR_Shippers = New EntityRef(Of AR_Shippers)
    End Sub
	
    <Column(Storage:="_InvoiceType", DbType:="NVarChar(1)")>  _
    Public Property InvoiceType() As String
        Get
            Return Me._InvoiceType
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side, so changing Nothing to
            ' Nothing does not throw and raises no events. Setting "A" on a field that already
            ' holds "A" also raises nothing.
            If (String.Equals(Me._InvoiceType, value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceType = value
                Me.SendPropertyChanged("InvoiceType")
            End If
        End Set
    End Property
	
    <Column(Storage:="_PONumber", DbType:="NVarChar(20)")>  _
    Public Property PONumber() As String
        Get
            Return Me._PONumber
        End Get
        Set
            If (String.Equals(Me._PONumber, value) = false) Then
                Me.SendPropertyChanging
                Me._PONumber = value
                Me.SendPropertyChanged("PONumber")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Bit NOT NULL maps to a plain Boolean, so a new invoice starts with Closed = False rather
    ''' than NULL.
    ''' </summary>
    <Column(Storage:="_Closed", DbType:="Bit NOT NULL")>  _
    Public Property Closed() As Boolean
        Get
            Return Me._Closed
        End Get
        Set
            ' Events fire only when the flag actually flips.
            If ((Me._Closed = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Closed = value
                Me.SendPropertyChanged("Closed")
            End If
        End Set
    End Property
	
    <Column(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
    Public Property TotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal but Nothing and 0 as different.
            ' Setting TotalAmount to 0 when it is Nothing therefore raises both events and marks
            ' the row changed.
            If (Me._TotalAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
            End If
        End Set
    End Property
	
    <Column(Storage:="_BalanceDue", DbType:="Decimal(18,2)")>  _
    Public Property BalanceDue() As System.Nullable(Of Decimal)
        Get
            Return Me._BalanceDue
        End Get
        Set
            If (Me._BalanceDue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BalanceDue = value
                Me.SendPropertyChanged("BalanceDue")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' IsDbGenerated with AutoSync.OnInsert means SubmitChanges reads the identity value back into
    ''' _Id after the insert. The column is named "id" in the database while the property is Id.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' The setter has no guard, so assigning a different Id raises change events like any
            ' other column.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
	
    <Column(Storage:="_InvoiceDate", DbType:="DateTime")>  _
    Public Property InvoiceDate() As System.Nullable(Of Date)
        Get
            Return Me._InvoiceDate
        End Get
        Set
            If (Me._InvoiceDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceDate = value
                Me.SendPropertyChanged("InvoiceDate")
            End If
        End Set
    End Property
	
    <Column(Storage:="_InvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set
            If (String.Equals(Me._InvoiceNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
            End If
        End Set
    End Property
	
    <Column(Storage:="_TermsInfo", DbType:="NVarChar(20)")>  _
    Public Property TermsInfo() As String
        Get
            Return Me._TermsInfo
        End Get
        Set
            If (String.Equals(Me._TermsInfo, value) = false) Then
                Me.SendPropertyChanging
                Me._TermsInfo = value
                Me.SendPropertyChanged("TermsInfo")
            End If
        End Set
    End Property
	
    <Column(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
    Public Property SalesTaxStatus() As System.Nullable(Of Short)
        Get
            Return Me._SalesTaxStatus
        End Get
        Set
            If (Me._SalesTaxStatus.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SalesTaxStatus = value
                Me.SendPropertyChanged("SalesTaxStatus")
            End If
        End Set
    End Property
	
    <Column(Storage:="_TaxCodeID", DbType:="BigInt")>  _
    Public Property TaxCodeID() As System.Nullable(Of Long)
        Get
            Return Me._TaxCodeID
        End Get
        Set
            If (Me._TaxCodeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TaxCodeID = value
                Me.SendPropertyChanged("TaxCodeID")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Real maps to Single, and Equals compares the exact stored bits, so a rate recomputed with a
    ''' tiny rounding difference counts as a change.
    ''' </summary>
    <Column(Storage:="_TaxRate", DbType:="Real")>  _
    Public Property TaxRate() As System.Nullable(Of Single)
        Get
            Return Me._TaxRate
        End Get
        Set
            If (Me._TaxRate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TaxRate = value
                Me.SendPropertyChanged("TaxRate")
            End If
        End Set
    End Property
	
    <Column(Storage:="_CustomerID", DbType:="BigInt")>  _
    Public Property CustomerID() As System.Nullable(Of Long)
        Get
            Return Me._CustomerID
        End Get
        Set
            ' The key may change only while the AR_Customers reference is neither loaded nor
            ' assigned. After that, set AR_Customers instead, which updates _CustomerID itself.
            If (Me._CustomerID.Equals(value) = false) Then
                If Me._AR_Customers.HasLoadedOrAssignedValue Then
                    ' Thrown before any event fires or any field changes, so a rejected assignment
                    ' leaves the invoice untouched.
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_FreightAmount", DbType:="Decimal(18,2)")>  _
    Public Property FreightAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._FreightAmount
        End Get
        Set
            If (Me._FreightAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FreightAmount = value
                Me.SendPropertyChanged("FreightAmount")
            End If
        End Set
    End Property
	
    <Column(Storage:="_TaxSalesAmount", DbType:="Decimal(18,2)")>  _
    Public Property TaxSalesAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TaxSalesAmount
        End Get
        Set
            If (Me._TaxSalesAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TaxSalesAmount = value
                Me.SendPropertyChanged("TaxSalesAmount")
            End If
        End Set
    End Property
	
    <Column(Storage:="_InvoiceReturn", DbType:="Bit")>  _
    Public Property InvoiceReturn() As System.Nullable(Of Boolean)
        Get
            Return Me._InvoiceReturn
        End Get
        Set
            If (Me._InvoiceReturn.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceReturn = value
                Me.SendPropertyChanged("InvoiceReturn")
            End If
        End Set
    End Property
	
    <Column(Storage:="_InvoiceDueDate", DbType:="DateTime")>  _
    Public Property InvoiceDueDate() As System.Nullable(Of Date)
        Get
            Return Me._InvoiceDueDate
        End Get
        Set
            If (Me._InvoiceDueDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceDueDate = value
                Me.SendPropertyChanged("InvoiceDueDate")
            End If
        End Set
    End Property
	
    <Column(Storage:="_OldInvoicePostID", DbType:="NVarChar(15)")>  _
    Public Property OldInvoicePostID() As String
        Get
            Return Me._OldInvoicePostID
        End Get
        Set
            If (String.Equals(Me._OldInvoicePostID, value) = false) Then
                Me.SendPropertyChanging
                Me._OldInvoicePostID = value
                Me.SendPropertyChanged("OldInvoicePostID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShippedInfoID", DbType:="BigInt")>  _
    Public Property ShippedInfoID() As System.Nullable(Of Long)
        Get
            Return Me._ShippedInfoID
        End Get
        Set
            If (Me._ShippedInfoID.Equals(value) = false) Then
                ' Same guard as CustomerID, tied to the AR_Shippers reference.
                If Me._AR_Shippers.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._ShippedInfoID = value
                Me.SendPropertyChanged("ShippedInfoID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_SalesPersonID", DbType:="BigInt")>  _
    Public Property SalesPersonID() As System.Nullable(Of Long)
        Get
            Return Me._SalesPersonID
        End Get
        Set
            If (Me._SalesPersonID.Equals(value) = false) Then
                ' Same guard as CustomerID, tied to the AR_SalesPeople reference.
                If Me._AR_SalesPeople.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._SalesPersonID = value
                Me.SendPropertyChanged("SalesPersonID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_SecondAddressID", DbType:="BigInt")>  _
    Public Property SecondAddressID() As System.Nullable(Of Long)
        Get
            Return Me._SecondAddressID
        End Get
        Set
            If (Me._SecondAddressID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SecondAddressID = value
                Me.SendPropertyChanged("SecondAddressID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
	
    <Column(Storage:="_UserID", DbType:="SmallInt")>  _
    Public Property UserID() As System.Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set
            If (Me._UserID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID() As System.Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set
            If (Me._PostID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
            End If
        End Set
    End Property
	
    <Column(Storage:="_GLPosted", DbType:="Bit")>  _
    Public Property GLPosted() As System.Nullable(Of Boolean)
        Get
            Return Me._GLPosted
        End Get
        Set
            If (Me._GLPosted.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GLPosted = value
                Me.SendPropertyChanged("GLPosted")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipperName", DbType:="NVarChar(50)")>  _
    Public Property ShipperName() As String
        Get
            Return Me._ShipperName
        End Get
        Set
            If (String.Equals(Me._ShipperName, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipperName = value
                Me.SendPropertyChanged("ShipperName")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipToName", DbType:="NVarChar(50)")>  _
    Public Property ShipToName() As String
        Get
            Return Me._ShipToName
        End Get
        Set
            If (String.Equals(Me._ShipToName, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToName = value
                Me.SendPropertyChanged("ShipToName")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipToAddress1", DbType:="NVarChar(50)")>  _
    Public Property ShipToAddress1() As String
        Get
            Return Me._ShipToAddress1
        End Get
        Set
            If (String.Equals(Me._ShipToAddress1, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToAddress1 = value
                Me.SendPropertyChanged("ShipToAddress1")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipToAddress2", DbType:="NVarChar(50)")>  _
    Public Property ShipToAddress2() As String
        Get
            Return Me._ShipToAddress2
        End Get
        Set
            If (String.Equals(Me._ShipToAddress2, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToAddress2 = value
                Me.SendPropertyChanged("ShipToAddress2")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipToCity", DbType:="NVarChar(50)")>  _
    Public Property ShipToCity() As String
        Get
            Return Me._ShipToCity
        End Get
        Set
            If (String.Equals(Me._ShipToCity, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToCity = value
                Me.SendPropertyChanged("ShipToCity")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' The setter does not check the two-character limit; a longer string is caught only when the
    ''' database receives it.
    ''' </summary>
    <Column(Storage:="_ShipToState", DbType:="NVarChar(2)")>  _
    Public Property ShipToState() As String
        Get
            Return Me._ShipToState
        End Get
        Set
            If (String.Equals(Me._ShipToState, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToState = value
                Me.SendPropertyChanged("ShipToState")
            End If
        End Set
    End Property
	
    <Column(Storage:="_ShipToZip", DbType:="NVarChar(15)")>  _
    Public Property ShipToZip() As String
        Get
            Return Me._ShipToZip
        End Get
        Set
            If (String.Equals(Me._ShipToZip, value) = false) Then
                Me.SendPropertyChanging
                Me._ShipToZip = value
                Me.SendPropertyChanged("ShipToZip")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Links the invoice to its customer by matching CustomerID against the customer's Id.
    ''' IsForeignKey marks this side as the one that holds the key.
    ''' </summary>
    <Association(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers() As AR_Customers
        Get
            Return Me._AR_Customers.Entity
        End Get
        Set
            Dim previousValue As AR_Customers = Me._AR_Customers.Entity
            ' The body runs when the new customer differs from the current one, or when the
            ' reference has never been loaded or assigned. So even assigning Nothing to an
            ' untouched reference runs once and marks it as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' The reference is cleared before the invoice leaves the old customer's
                ' collection. If that removal calls back into this setter with Nothing, the
                ' comparison sees no change and returns instead of recursing.
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_Customers.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                ' The new entity is stored before it is added to the new customer's collection. A
                ' callback that assigns this same customer back then finds an equal, assigned
                ' value and does nothing.
                Me._AR_Customers.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Invoices.Add(Me)
                    ' The key is written to the field, not through CustomerID. The property's
                    ' guard would throw here because the reference is now assigned, and only the
                    ' AR_Customers change is announced. Example: assigning a customer whose Id is
                    ' 42 leaves CustomerID = 42.
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                Else
                    ' Detaching from any customer leaves CustomerID as Nothing, which is saved as
                    ' NULL.
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_Customers")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' One-to-many link from this invoice's Id to each detail row's InvoiceID. DeleteRule NO ACTION
    ''' is the rule recorded for the database constraint.
    ''' </summary>
    <Association(Name:="InvoiceID", Storage:="_AR_InvoiceDetails", ThisKey:="Id,Id", OtherKey:="InvoiceID,InvoiceID", DeleteRule:="NO ACTION")>  _
    Public Property AR_InvoiceDetails() As EntitySet(Of AR_InvoiceDetails)
        Get
            Return Me._AR_InvoiceDetails
        End Get
        Set
            ' Assign replaces the whole contents of the set rather than the set object. Each
            ' removed or added item passes through the detach or attach callback.
            Me._AR_InvoiceDetails.Assign(value)
        End Set
    End Property
	
    ''' <summary>
    ''' Same shape as AR_InvoiceDetails, but for payment detail rows whose InvoiceID equals this
    ''' invoice's Id.
    ''' </summary>
    <Association(Name:="InvoiceID", Storage:="_AR_PaymentDetails", ThisKey:="Id,Id", OtherKey:="InvoiceID,InvoiceID", DeleteRule:="NO ACTION")>  _
    Public Property AR_PaymentDetails() As EntitySet(Of AR_PaymentDetails)
        Get
            Return Me._AR_PaymentDetails
        End Get
        Set
            ' Replacing the contents runs detach_AR_PaymentDetails for each removed row and
            ' attach_AR_PaymentDetails for each added one.
            Me._AR_PaymentDetails.Assign(value)
        End Set
    End Property
	
    ''' <summary>
    ''' Links the invoice to a salesperson by matching SalesPersonID against that entity's Id.
    ''' </summary>
    <Association(Name:="SalesPeopleID", Storage:="_AR_SalesPeople", ThisKey:="SalesPersonID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_SalesPeople() As AR_SalesPeople
        Get
            Return Me._AR_SalesPeople.Entity
        End Get
        Set
            Dim previousValue As AR_SalesPeople = Me._AR_SalesPeople.Entity
            ' Same entry rule as AR_Customers: the body runs on a real change, or on the first
            ' assignment to an unloaded reference.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_SalesPeople.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Clearing first lets a callback from the old salesperson's collection find
                    ' nothing left to change.
                    Me._AR_SalesPeople.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                Me._AR_SalesPeople.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Invoices.Add(Me)
                    ' Written to the field directly, past the SalesPersonID guard; for example, a
                    ' salesperson with Id 7 gives SalesPersonID = 7.
                    Me._SalesPersonID = value.Id
                Else
                    Me._SalesPersonID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_SalesPeople")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Links the invoice to a shipper through ShippedInfoID, which is matched against the shipper's
    ''' Id.
    ''' </summary>
    <Association(Name:="ShippersID", Storage:="_AR_Shippers", ThisKey:="ShippedInfoID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_Shippers() As AR_Shippers
        Get
            Return Me._AR_Shippers.Entity
        End Get
        Set
            Dim previousValue As AR_Shippers = Me._AR_Shippers.Entity
            ' Same entry rule as the other reference setters.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_Shippers.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' Cleared before removal from the old shipper's collection, for the same
                    ' reason as in AR_Customers.
                    Me._AR_Shippers.Entity = Nothing
                    previousValue.AR_Invoices.Remove(Me)
                End If
                Me._AR_Shippers.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Invoices.Add(Me)
                    ' Written past the ShippedInfoID guard, which would throw now that the
                    ' reference is assigned.
                    Me._ShippedInfoID = value.Id
                Else
                    ' Without a shipper, ShippedInfoID becomes Nothing and is stored as NULL.
                    Me._ShippedInfoID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_Shippers")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' The change tracker can listen to this event to learn that the object is about to change
    ''' before any field is overwritten.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
    ''' <summary>
    ''' Every setter calls this before writing its field, so a listener can still read the old
    ''' values. Checking for listeners first skips the raise when nobody is subscribed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
	
    ''' <summary>
    ''' Unlike the changing notification, each call builds new arguments carrying the property name,
    ''' so bound controls can refresh only the affected property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
	
    ''' <summary>
    ''' Runs when a detail row is added to AR_InvoiceDetails. It announces a change on the invoice,
    ''' then points the row's AR_Invoices at this invoice so the row's side of the link matches the
    ''' collection.
    ''' </summary>
    Private Sub attach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Me
    End Sub
	
    ''' <summary>
    ''' Runs when a detail row leaves the set; setting the row's AR_Invoices to Nothing breaks the
    ''' link on the row's side as well.
    ''' </summary>
    Private Sub detach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Nothing
    End Sub
	
    ''' <summary>
    ''' Runs when a payment detail row is added; it announces the change and points the row's
    ''' AR_Invoices at this invoice.
    ''' </summary>
    Private Sub attach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Me
    End Sub
	
    ''' <summary>
    ''' Runs when a payment detail row is removed; it announces the change and clears the row's
    ''' AR_Invoices reference.
    ''' </summary>
    Private Sub detach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Invoices = Nothing
    End Sub
End Class
End Namespace
