' Maps one row of the AR_Customers table to an object for LINQ to SQL, and keeps the object, its
' related rows and its listeners in step as values change. Each scalar property compares the
' incoming value with its backing field and, only when they differ, raises PropertyChanging,
' writes the field, then raises PropertyChanged with the property's name. Three single references
' (address, department, sales tax) rest on a foreign key held in this row. Their setters unhook
' the customer from the old parent's AR_Customers set, hook it into the new one and copy the
' parent's Id into the key field. Five child sets (credits, invoices, payments, recurring charges,
' second locations) use attach and detach callbacks that point each child back at this customer or
' clear that link.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

''' <summary>
''' With no Name given, the table name is taken from the class name, AR_Customers.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class AR_Customers
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging raise,
    ''' meaning "some property is about to change".
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Terms As String
    
    Private _TypeCode As String
    
    Private _SalesTaxStatus As System.Nullable(Of Short)
    
    Private _CurrentBalance As System.Nullable(Of Decimal)
    
    Private _CreditLimit As System.Nullable(Of Decimal)
    
    Private _BillingCycle As System.Nullable(Of Short)
    
    Private _Comment As String
    
    Private _SuppressStatements As System.Nullable(Of Boolean)
    
    Private _Id As Long
    
    Private _CustomerName As String
    
    Private _CustomerActive As System.Nullable(Of Boolean)
    
    Private _IdSalesTaxes As System.Nullable(Of Long)
    
    Private _IdDepartment As System.Nullable(Of Long)
    
    ''' <summary>
    ''' Written by the IdAddress setter and also, with no IdAddress event of its own, by the
    ''' Main_AddressInfo setter, so both paths end in this one field.
    ''' </summary>
    Private _IdAddress As System.Nullable(Of Long)
    
    Private _CustomerCode As String
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _LastActivityDate As System.Nullable(Of Date)
    
    Private _LastStatementDate As System.Nullable(Of Date)
    
    ''' <summary>
    ''' EntityRef is a structure, so the constructor leaves it at its default: no entity, and
    ''' HasLoadedOrAssignedValue False until a load or an assignment.
    ''' </summary>
    Private _Main_AddressInfo As System.Data.Linq.EntityRef(Of Main_AddressInfo)
    
    ''' <summary>
    ''' The five EntitySet fields are created once in the constructor and never replaced; the
    ''' property setters only change what they contain.
    ''' </summary>
    Private _AR_Credits As System.Data.Linq.EntitySet(Of AR_Credits)
    
    Private _AR_Invoices As System.Data.Linq.EntitySet(Of AR_Invoices)
    
    Private _AR_Payments As System.Data.Linq.EntitySet(Of AR_Payments)
    
    Private _AR_RecurringChargesInfo As System.Data.Linq.EntitySet(Of AR_RecurringChargesInfo)
    
    Private _AR_SecondLocation As System.Data.Linq.EntitySet(Of AR_SecondLocation)
    
    ''' <summary>
    ''' Like _Main_AddressInfo, this is left at its default by the constructor; the Main_Departments
    ''' setter is what fills it and keeps _IdDepartment in step with it.
    ''' </summary>
    Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)
    
    Private _AR_SalesTaxes As System.Data.Linq.EntityRef(Of AR_SalesTaxes)
    
    ''' <summary>
    ''' The EntityRef fields need no setup here; only the sets are built, and they must exist before
    ''' any child is added, since the property getters hand out these same instances.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Each child set gets attach and detach callbacks so that adding or removing a child also
        ' sets or clears that child's AR_Customers reference.
        Me._AR_Credits = New System.Data.Linq.EntitySet(Of AR_Credits)(AddressOf Me.attach_AR_Credits, AddressOf Me.detach_AR_Credits)
        Me._AR_Invoices = New System.Data.Linq.EntitySet(Of AR_Invoices)(AddressOf Me.attach_AR_Invoices, AddressOf Me.detach_AR_Invoices)
        Me._AR_Payments = New System.Data.Linq.EntitySet(Of AR_Payments)(AddressOf Me.attach_AR_Payments, AddressOf Me.detach_AR_Payments)
        Me._AR_RecurringChargesInfo = New System.Data.Linq.EntitySet(Of AR_RecurringChargesInfo)(AddressOf Me.attach_AR_RecurringChargesInfo, AddressOf Me.detach_AR_RecurringChargesInfo)
        Me._AR_SecondLocation = New System.Data.Linq.EntitySet(Of AR_SecondLocation)(AddressOf Me.attach_AR_SecondLocation, AddressOf Me.detach_AR_SecondLocation)
    End Sub
    
    ''' <summary>
    ''' Storage makes LINQ to SQL read and write _Terms directly when loading and saving, so code in
    ''' this setter does not run for rows read from the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Terms", DbType:="NVarChar(20)")>  _
    Public Overloads Property Terms() As String
        Get
            Return Me._Terms
        End Get
        Set
            ' String.Equals compares ordinally and case-sensitively, and Nothing differs from an
            ' empty string. Changing "net30" to "NET30", or Nothing to "", raises both events,
            ' while assigning the same text again raises neither.
            If (String.Equals(Me._Terms, value) = false) Then
                ' The changing event must come before the field write: a DataContext tracking this
                ' object uses it to copy the original values before the first change, and builds
                ' the UPDATE from that copy.
                Me.SendPropertyChanging
                Me._Terms = value
                Me.SendPropertyChanged("Terms")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TypeCode", DbType:="NVarChar(10)")>  _
    Public Overloads Property TypeCode() As String
        Get
            Return Me._TypeCode
        End Get
        Set
            If (String.Equals(Me._TypeCode, value) = false) Then
                Me.SendPropertyChanging
                Me._TypeCode = value
                Me.SendPropertyChanged("TypeCode")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
    Public Overloads Property SalesTaxStatus() As System.Nullable(Of Short)
        Get
            Return Me._SalesTaxStatus
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing against a number as
            ' different, so setting Nothing over Nothing is silent while setting 0 over Nothing
            ' raises both events.
            If (Me._SalesTaxStatus.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SalesTaxStatus = value
                Me.SendPropertyChanged("SalesTaxStatus")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column keeps two decimal places, so an amount such as 12.345 cannot be stored exactly as
    ''' given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentBalance", DbType:="Decimal(18,2)")>  _
    Public Overloads Property CurrentBalance() As System.Nullable(Of Decimal)
        Get
            Return Me._CurrentBalance
        End Get
        Set
            ' Decimal equality ignores scale, so replacing 10.0 with 10.00 counts as no change and
            ' raises nothing.
            If (Me._CurrentBalance.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CurrentBalance = value
                Me.SendPropertyChanged("CurrentBalance")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditLimit", DbType:="Decimal(18,2)")>  _
    Public Overloads Property CreditLimit() As System.Nullable(Of Decimal)
        Get
            Return Me._CreditLimit
        End Get
        Set
            If (Me._CreditLimit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditLimit = value
                Me.SendPropertyChanged("CreditLimit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BillingCycle", DbType:="SmallInt")>  _
    Public Overloads Property BillingCycle() As System.Nullable(Of Short)
        Get
            Return Me._BillingCycle
        End Get
        Set
            ' Nothing and 0 are different values here, so clearing a cycle of 0 to Nothing raises
            ' both events.
            If (Me._BillingCycle.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BillingCycle = value
                Me.SendPropertyChanged("BillingCycle")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most 250 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Comment", DbType:="NVarChar(250)")>  _
    Public Overloads Property Comment() As String
        Get
            Return Me._Comment
        End Get
        Set
            If (String.Equals(Me._Comment, value) = false) Then
                Me.SendPropertyChanging
                Me._Comment = value
                Me.SendPropertyChanged("Comment")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SuppressStatements", DbType:="Bit")>  _
    Public Overloads Property SuppressStatements() As System.Nullable(Of Boolean)
        Get
            Return Me._SuppressStatements
        End Get
        Set
            ' Three states: True, False or Nothing; moving from Nothing to False counts as a
            ' change and raises both events.
            If (Me._SuppressStatements.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SuppressStatements = value
                Me.SendPropertyChanged("SuppressStatements")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database generates Id as an identity; AutoSync.OnInsert copies the new key back into _Id
    ''' after the insert is submitted, so a new customer has Id 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Overloads Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Id is a plain Long, so an ordinary = comparison is enough; assigning the same key
            ' again raises no events.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most 50 characters; longer names do not fit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerName", DbType:="NVarChar(50)")>  _
    Public Overloads Property CustomerName() As String
        Get
            Return Me._CustomerName
        End Get
        Set
            If (String.Equals(Me._CustomerName, value) = false) Then
                Me.SendPropertyChanging
                Me._CustomerName = value
                Me.SendPropertyChanged("CustomerName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerActive", DbType:="Bit")>  _
    Public Overloads Property CustomerActive() As System.Nullable(Of Boolean)
        Get
            Return Me._CustomerActive
        End Get
        Set
            If (Me._CustomerActive.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CustomerActive = value
                Me.SendPropertyChanged("CustomerActive")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Maps to the idSalesTaxes column; Nothing means the customer has no sales tax record linked.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idSalesTaxes", Storage:="_IdSalesTaxes", DbType:="BigInt")>  _
    Public Overloads Property IdSalesTaxes() As System.Nullable(Of Long)
        Get
            Return Me._IdSalesTaxes
        End Get
        Set
            ' Setting this key by hand leaves the AR_SalesTaxes reference as it is; only the
            ' AR_SalesTaxes setter writes the key and the reference together.
            If (Me._IdSalesTaxes.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdSalesTaxes = value
                Me.SendPropertyChanged("IdSalesTaxes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Maps to the idDepartment column; Nothing means no department is linked.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
    Public Overloads Property IdDepartment() As System.Nullable(Of Long)
        Get
            Return Me._IdDepartment
        End Get
        Set
            If (Me._IdDepartment.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdDepartment = value
                Me.SendPropertyChanged("IdDepartment")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Maps to the idAddress column; Nothing means no address is linked.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
    Public Overloads Property IdAddress() As System.Nullable(Of Long)
        Get
            Return Me._IdAddress
        End Get
        Set
            ' Changing the key here does not touch _Main_AddressInfo; an address already loaded
            ' stays referenced until the reference is reassigned or reloaded.
            If (Me._IdAddress.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdAddress = value
                Me.SendPropertyChanged("IdAddress")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerCode", DbType:="NVarChar(20)")>  _
    Public Overloads Property CustomerCode() As String
        Get
            Return Me._CustomerCode
        End Get
        Set
            If (String.Equals(Me._CustomerCode, value) = false) Then
                Me.SendPropertyChanging
                Me._CustomerCode = value
                Me.SendPropertyChanged("CustomerCode")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Overloads Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            ' Date equality compares ticks, so two times one millisecond apart count as a change.
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Overloads Property ChangedDate() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastActivityDate", DbType:="DateTime")>  _
    Public Overloads Property LastActivityDate() As System.Nullable(Of Date)
        Get
            Return Me._LastActivityDate
        End Get
        Set
            If (Me._LastActivityDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastActivityDate = value
                Me.SendPropertyChanged("LastActivityDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastStatementDate", DbType:="DateTime")>  _
    Public Overloads Property LastStatementDate() As System.Nullable(Of Date)
        Get
            Return Me._LastStatementDate
        End Get
        Set
            If (Me._LastStatementDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastStatementDate = value
                Me.SendPropertyChanged("LastStatementDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsForeignKey marks this row as the one holding the key: IdAddress here refers to
    ''' Main_AddressInfo.Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            ' With deferred loading on, the first read of Entity can make LINQ to SQL query the
            ' address; later reads return the object already loaded.
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            ' The old parent is captured before anything changes, because the steps below clear
            ' the reference but still need it in order to unhook from it.
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            ' A False HasLoadedOrAssignedValue forces the body even when both sides are Nothing.
            ' For a new customer with IdAddress 7 and no address ever assigned, setting
            ' Main_AddressInfo to Nothing still runs and clears _IdAddress to Nothing.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before Remove. If removal leads back into this
                    ' setter with Nothing, previousValue and value are then both Nothing with a
                    ' value already assigned, and the guard keeps the work from repeating.
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.AR_Customers.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Entity is set before Add for the same reason: a call back into this setter
                    ' with the same address finds Object.Equals True and returns at once.
                    value.AR_Customers.Add(Me)
                    ' The key is written to the field rather than through IdAddress, so no
                    ' separate IdAddress event is raised; listeners learn of it only through the
                    ' Main_AddressInfo notification. Assigning an address whose Id is 12 leaves
                    ' _IdAddress at 12.
                    Me._IdAddress = value.Id
                    Me._IdAddress = value.Id
                    Me._IdAddress = value.Id
                    Me._IdAddress = value.Id
                    Me._IdAddress = value.Id
                    Me._IdAddress = value.Id
                Else
                    ' Clearing the reference clears the key as well, so a customer without an
                    ' address is saved with a null idAddress.
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                    Me._IdAddress = CType(Nothing, Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DeleteRule NO ACTION means the database refuses to delete a customer that still has credit
    ''' rows pointing at it; children must be removed or moved first.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Credits", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", DeleteRule:="NO ACTION")>  _
    Public Property AR_Credits() As System.Data.Linq.EntitySet(Of AR_Credits)
        Get
            ' Always the same set instance; callers may Add to it or Remove from it directly, and
            ' the attach and detach callbacks still run for each child.
            Return Me._AR_Credits
        End Get
        Set
            ' Assign replaces the whole set: each removed child goes through detach_AR_Credits and
            ' each added one through attach_AR_Credits, so their back references follow.
            Me._AR_Credits.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' As with credits, the database refuses to delete a customer that still has invoices.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Invoices", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", DeleteRule:="NO ACTION")>  _
    Public Property AR_Invoices() As System.Data.Linq.EntitySet(Of AR_Invoices)
        Get
            Return Me._AR_Invoices
        End Get
        Set
            ' Assigning an empty collection takes every invoice out of the set, and each one
            ' passes through detach_AR_Invoices on the way.
            Me._AR_Invoices.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' As with credits, the database refuses to delete a customer that still has payments.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Payments", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", DeleteRule:="NO ACTION")>  _
    Public Property AR_Payments() As System.Data.Linq.EntitySet(Of AR_Payments)
        Get
            Return Me._AR_Payments
        End Get
        Set
            ' Replaces all payments the same way as AR_Credits; each payment removed ends with its
            ' customer reference cleared by detach_AR_Payments.
            Me._AR_Payments.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' As with credits, the database refuses to delete a customer that still has recurring charges.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_RecurringChargesInfo", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", DeleteRule:="NO ACTION")>  _
    Public Property AR_RecurringChargesInfo() As System.Data.Linq.EntitySet(Of AR_RecurringChargesInfo)
        Get
            Return Me._AR_RecurringChargesInfo
        End Get
        Set
            Me._AR_RecurringChargesInfo.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Second locations point back through their IdCustomer column, not CustomerID as the other
    ''' child sets do.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdCustomer,IdCustomer,IdCustomer,IdCustomer,IdCustomer", DeleteRule:="NO ACTION")>  _
    Public Property AR_SecondLocation() As System.Data.Linq.EntitySet(Of AR_SecondLocation)
        Get
            Return Me._AR_SecondLocation
        End Get
        Set
            Me._AR_SecondLocation.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Links to Main_Departments through IdDepartment, with this row holding the key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set
            ' Moving a customer from a department with Id 3 to one with Id 8 runs in order:
            ' changing event, reference cleared, removal from the first department's AR_Customers,
            ' reference set, addition to the second's set, _IdDepartment set to 8, then the
            ' Main_Departments changed event.
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._Main_Departments.Entity = Nothing
                    previousValue.AR_Customers.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Customers.Add(Me)
                    Me._IdDepartment = value.Id
                    Me._IdDepartment = value.Id
                    Me._IdDepartment = value.Id
                    Me._IdDepartment = value.Id
                    Me._IdDepartment = value.Id
                Else
                    ' A Nothing department leaves _IdDepartment as Nothing, the same state as a
                    ' customer loaded with no department linked.
                    Me._IdDepartment = CType(Nothing, Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing, Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing, Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing, Nullable(Of Long))
                    Me._IdDepartment = CType(Nothing, Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links to AR_SalesTaxes through IdSalesTaxes, with this row holding the key.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_SalesTaxes", ThisKey:="IdSalesTaxes,IdSalesTaxes", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property AR_SalesTaxes() As AR_SalesTaxes
        Get
            Return Me._AR_SalesTaxes.Entity
        End Get
        Set
            ' Follows the same sequence as the address and department setters, ending with
            ' _IdSalesTaxes holding the new tax record's Id, or Nothing when the reference is
            ' cleared.
            Dim previousValue As AR_SalesTaxes = Me._AR_SalesTaxes.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_SalesTaxes.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_SalesTaxes.Entity = Nothing
                    previousValue.AR_Customers.Remove(Me)
                End If
                Me._AR_SalesTaxes.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Customers.Add(Me)
                    Me._IdSalesTaxes = value.Id
                    Me._IdSalesTaxes = value.Id
                Else
                    Me._IdSalesTaxes = CType(Nothing, Nullable(Of Long))
                    Me._IdSalesTaxes = CType(Nothing, Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_SalesTaxes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers receive only the empty-name args from SendPropertyChanging, so this event says that
    ''' something is about to change but not which property.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Each raise names the property just changed, such as "Terms" or "Main_AddressInfo"; key
    ''' fields written by the reference setters get no event of their own.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a subclass can add work around the changing notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' RaiseEvent does nothing when no handler is attached, so an entity used outside any
        ' DataContext or binding only pays for the call itself.
        RaiseEvent PropertyChanging(Me, AR_Customers.emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Builds new event args on each call, carrying the name of the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' Handlers run synchronously on the calling thread, so every listener has seen the change
        ' before the setter returns.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
    
    ''' <summary>
    ''' Raised before the child's back reference is set, so listeners hear of the change before it
    ''' happens.
    ''' </summary>
    Private Sub attach_AR_Credits(ByVal entity As AR_Credits)
        ' The changing event is raised on the customer because one of its child sets is changing,
        ' even though no column of the customer row changes.
        Me.SendPropertyChanging
        entity.AR_Customers = Me
    End Sub
    
    ''' <summary>
    ''' Clears the child's back reference when it leaves AR_Credits, so the child no longer points
    ''' at this customer.
    ''' </summary>
    Private Sub detach_AR_Credits(ByVal entity As AR_Credits)
        Me.SendPropertyChanging
        entity.AR_Customers = Nothing
    End Sub
    
    Private Sub attach_AR_Invoices(ByVal entity As AR_Invoices)
        ' Runs when an invoice joins AR_Invoices, by Add or by Assign, and points it back at this
        ' customer, as attach_AR_Credits does for credits.
        Me.SendPropertyChanging
        entity.AR_Customers = Me
    End Sub
    
    Private Sub detach_AR_Invoices(ByVal entity As AR_Invoices)
        Me.SendPropertyChanging
        ' Runs when an invoice leaves the set; its reference to this customer becomes Nothing.
        entity.AR_Customers = Nothing
    End Sub
    
    Private Sub attach_AR_Payments(ByVal entity As AR_Payments)
        Me.SendPropertyChanging
        ' Runs when a payment joins AR_Payments and points it back at this customer.
        entity.AR_Customers = Me
    End Sub
    
    Private Sub detach_AR_Payments(ByVal entity As AR_Payments)
        Me.SendPropertyChanging
        ' Runs when a payment leaves AR_Payments, setting its customer reference to Nothing.
        entity.AR_Customers = Nothing
    End Sub
    
    Private Sub attach_AR_RecurringChargesInfo(ByVal entity As AR_RecurringChargesInfo)
        Me.SendPropertyChanging
        ' Runs when a recurring charge joins AR_RecurringChargesInfo and points it back at this
        ' customer.
        entity.AR_Customers = Me
    End Sub
    
    Private Sub detach_AR_RecurringChargesInfo(ByVal entity As AR_RecurringChargesInfo)
        Me.SendPropertyChanging
        ' Runs when a recurring charge leaves the set, setting its customer reference to Nothing.
        entity.AR_Customers = Nothing
    End Sub
    
    Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        ' Runs when a second location joins AR_SecondLocation and points it back at this customer.
        entity.AR_Customers = Me
    End Sub
    
    Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        ' Runs when a second location leaves AR_SecondLocation, setting its customer reference to
        ' Nothing.
        entity.AR_Customers = Nothing
    End Sub
End Class
