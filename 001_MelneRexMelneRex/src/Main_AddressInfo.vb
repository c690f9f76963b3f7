' Maps an address row to a database table through LINQ to SQL and tracks its edits. Each scalar
' property setter compares the incoming value with the stored one and, only when they differ,
' raises PropertyChanging before the write and PropertyChanged after it, which is how a
' DataContext learns the row has changed. Seven EntitySet collections hold rows from other tables
' that refer to this address by its Id. The constructor wires each collection to an attach/detach
' pair, so adding an item points the item's Main_AddressInfo back at this object and removing it
' clears that reference.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' With no Name given, LINQ to SQL takes the table name from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class Main_AddressInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance is reused for every PropertyChanging raise, so no allocation
    ''' happens per edit. Its empty property name means listeners are not told which member is about
    ''' to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Backing fields are named in each column's Storage setting, so LINQ to SQL writes them
    ''' directly when loading a row, bypassing the setters and their events.
    ''' </summary>
    Private _Address1 As String

    Private _Address2 As String

    Private _City As String

    Private _State As String

    Private _Zip As String

    Private _Phone As String

    Private _Fax As String

    Private _Email As String

    ''' <summary>
    ''' Holds 0 on a new object until an insert reads back the database-generated value.
    ''' </summary>
    Private _Id As Long

    Private _ContactPerson As String

    ''' <summary>
    ''' Nothing here stands for a NULL DateTime column value.
    ''' </summary>
    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    ''' <summary>
    ''' The collection fields are created once in the constructor and never reassigned; the
    ''' association setters only replace their contents.
    ''' </summary>
    Private _AR_Customers As EntitySet(Of AR_Customers)

    Private _AR_SalesPeople As EntitySet(Of AR_SalesPeople)

    Private _AR_SecondLocation As EntitySet(Of AR_SecondLocation)

    Private _Main_BusinessInfo As EntitySet(Of Main_BusinessInfo)

    Private _Main_Vendors As EntitySet(Of Main_Vendors)

    Private _PR_EmployeeInfo As EntitySet(Of PR_EmployeeInfo)

    Private _AR_Shippers As EntitySet(Of AR_Shippers)

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Diagnostics.DebuggerNonUserCodeAttribute.#ctor()")> _
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Diagnostics.DebuggerNonUserCodeAttribute.#ctor()")> _
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Sub New()
        MyBase.New
        ' The first delegate runs when an entity is added to the set and the second when one is
        ' removed, keeping the child's reference to this address in step with the collection.
        Me._AR_Customers = New EntitySet(Of AR_Customers)(AddressOf Me.attach_AR_Customers, AddressOf Me.detach_AR_Customers)
        Me._AR_SalesPeople = New EntitySet(Of AR_SalesPeople)(AddressOf Me.attach_AR_SalesPeople, AddressOf Me.detach_AR_SalesPeople)
        Me._AR_SecondLocation = New EntitySet(Of AR_SecondLocation)(AddressOf Me.attach_AR_SecondLocation, AddressOf Me.detach_AR_SecondLocation)
        Me._Main_BusinessInfo = New EntitySet(Of Main_BusinessInfo)(AddressOf Me.attach_Main_BusinessInfo, AddressOf Me.detach_Main_BusinessInfo)
        Me._Main_Vendors = New EntitySet(Of Main_Vendors)(AddressOf Me.attach_Main_Vendors, AddressOf Me.detach_Main_Vendors)
        Me._PR_EmployeeInfo = New EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_PR_EmployeeInfo, AddressOf Me.detach_PR_EmployeeInfo)
        Me._AR_Shippers = New EntitySet(Of AR_Shippers)(AddressOf Me.attach_AR_Shippers, AddressOf Me.detach_AR_Shippers)
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)")> _
    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side: Nothing against Nothing is
            ' equal, so no events fire, while Nothing against an empty string differs. The
            ' comparison is ordinal and case-sensitive, so changing "main st" to "Main St" raises
            ' both events.
            If (String.Equals(Me._Address1, value) = false) Then
                ' PropertyChanging must fire before the field is overwritten, so a tracker can
                ' still capture the original value.
                Me.SendPropertyChanging
                Me._Address1 = value
                Me.SendPropertyChanged("Address1")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="NVarChar(50)")> _
    Public Property Address2() As String
        Get
            Return Me._Address2
        End Get
        Set
            If (String.Equals(Me._Address2, value) = false) Then
                Me.SendPropertyChanging
                Me._Address2 = value
                Me.SendPropertyChanged("Address2")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_City", DbType:="NVarChar(50)")> _
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set
            If (String.Equals(Me._City, value) = false) Then
                Me.SendPropertyChanging
                Me._City = value
                Me.SendPropertyChanged("City")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The two-character column limit is declared only in the mapping; the setter accepts a string
    ''' of any length.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")> _
    Public Property State() As String
        Get
            Return Me._State
        End Get
        Set
            If (String.Equals(Me._State, value) = false) Then
                Me.SendPropertyChanging
                Me._State = value
                Me.SendPropertyChanged("State")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zip", DbType:="NVarChar(15)")> _
    Public Property Zip() As String
        Get
            Return Me._Zip
        End Get
        Set
            If (String.Equals(Me._Zip, value) = false) Then
                Me.SendPropertyChanging
                Me._Zip = value
                Me.SendPropertyChanged("Zip")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Phone", DbType:="NVarChar(15)")> _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            If (String.Equals(Me._Phone, value) = false) Then
                Me.SendPropertyChanging
                Me._Phone = value
                Me.SendPropertyChanged("Phone")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(15)")> _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            If (String.Equals(Me._Fax, value) = false) Then
                Me.SendPropertyChanging
                Me._Fax = value
                Me.SendPropertyChanged("Fax")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)")> _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me.SendPropertyChanging
                Me._Email = value
                Me.SendPropertyChanged("Email")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The primary key is an identity column named "id". IsDbGenerated together with
    ''' AutoSync.OnInsert makes LINQ to SQL copy the generated value into _Id after the row is
    ''' inserted, so a new object reports 0 until changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, _
     IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Setting the same number again, such as 5 when Id is already 5, raises no events.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContactPerson", DbType:="NVarChar(50)")> _
    Public Property ContactPerson() As String
        Get
            Return Me._ContactPerson
        End Get
        Set
            If (String.Equals(Me._ContactPerson, value) = false) Then
                Me.SendPropertyChanging
                Me._ContactPerson = value
                Me.SendPropertyChanged("ContactPerson")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            ' Nullable equality treats two Nothing values as equal and Nothing against any date as
            ' different. Two dates compare by tick count only, so a value that differs only in its
            ' Kind raises no events.
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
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

    ''' <summary>
    ''' Links this address's Id to the IdAddress column of customer rows. The delete rule is
    ''' recorded as NO ACTION, so no cascading delete is declared for the children.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_Customers", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_Customers() As EntitySet(Of AR_Customers)
        Get
            Return Me._AR_Customers
        End Get
        Set
            ' Assign replaces the contents of the existing set rather than the set itself, so the
            ' attach and detach callbacks wired in the constructor keep running for the items that
            ' are added and removed.
            Me._AR_Customers.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Salespeople refer back through a column named AddressID rather than IdAddress.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_SalesPeople", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="AddressID,AddressID,AddressID,AddressID,AddressID,AddressID", DeleteRule:="NO ACTION")> _
    Public Property AR_SalesPeople() As EntitySet(Of AR_SalesPeople)
        Get
            Return Me._AR_SalesPeople
        End Get
        Set
            Me._AR_SalesPeople.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_SecondLocation() As EntitySet(Of AR_SecondLocation)
        Get
            Return Me._AR_SecondLocation
        End Get
        Set
            Me._AR_SecondLocation.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Business info and vendor rows refer back through IdAddressInfo.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_BusinessInfo", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", DeleteRule:="NO ACTION")> _
    Public Property Main_BusinessInfo() As EntitySet(Of Main_BusinessInfo)
        Get
            Return Me._Main_BusinessInfo
        End Get
        Set
            Me._Main_BusinessInfo.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_Vendors", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", DeleteRule:="NO ACTION")> _
    Public Property Main_Vendors() As EntitySet(Of Main_Vendors)
        Get
            Return Me._Main_Vendors
        End Get
        Set
            Me._Main_Vendors.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_PR_EmployeeInfo", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property PR_EmployeeInfo() As EntitySet(Of PR_EmployeeInfo)
        Get
            Return Me._PR_EmployeeInfo
        End Get
        Set
            Me._PR_EmployeeInfo.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other associations, this one uses its own name and a single Id-to-IdAddress key
    ''' pair.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShipperAddressID", Storage:="_AR_Shippers", ThisKey:="Id", OtherKey:="IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_Shippers() As EntitySet(Of AR_Shippers)
        Get
            Return Me._AR_Shippers
        End Get
        Set
            Me._AR_Shippers.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Overridable so a subclass can change how the pre-change notice is sent. Every scalar setter
    ''' and every attach or detach callback routes through here.
    ''' </summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Protected Overridable Sub SendPropertyChanging()
        ' When nothing has subscribed, no event is raised, so an object used outside a DataContext
        ' still works without listeners.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Runs when a customer is added to AR_Customers. It flags this address as changing, then sets
    ''' the customer's Main_AddressInfo to this object; adding customer c to addr.AR_Customers
    ''' leaves c.Main_AddressInfo equal to addr. Only PropertyChanging is raised here, never
    ''' PropertyChanged.
    ''' </summary>
    Private Sub attach_AR_Customers(ByVal entity As AR_Customers)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    ''' <summary>
    ''' Runs when a customer is removed from the set; the customer's reference to this address
    ''' becomes Nothing.
    ''' </summary>
    Private Sub detach_AR_Customers(ByVal entity As AR_Customers)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Salespeople follow the same pattern, keeping their Main_AddressInfo in step with
    ''' AR_SalesPeople.
    ''' </summary>
    Private Sub attach_AR_SalesPeople(ByVal entity As AR_SalesPeople)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    Private Sub detach_AR_SalesPeople(ByVal entity As AR_SalesPeople)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Second-location rows are linked the same way when they are added to AR_SecondLocation.
    ''' </summary>
    Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Business info rows gain this address as their Main_AddressInfo when they are added to the
    ''' set.
    ''' </summary>
    Private Sub attach_Main_BusinessInfo(ByVal entity As Main_BusinessInfo)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    Private Sub detach_Main_BusinessInfo(ByVal entity As Main_BusinessInfo)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Vendors get the same back-reference on attach and lose it on detach.
    ''' </summary>
    Private Sub attach_Main_Vendors(ByVal entity As Main_Vendors)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    Private Sub detach_Main_Vendors(ByVal entity As Main_Vendors)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Employee rows are linked to this address when they join PR_EmployeeInfo.
    ''' </summary>
    Private Sub attach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    Private Sub detach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub

    ''' <summary>
    ''' Shippers use the separate ShipperAddressID association but the same back-reference property,
    ''' Main_AddressInfo.
    ''' </summary>
    Private Sub attach_AR_Shippers(ByVal entity As AR_Shippers)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Me
    End Sub

    ''' <summary>
    ''' Clearing the shipper's reference is the last step, after this address has been flagged as
    ''' changing.
    ''' </summary>
    Private Sub detach_AR_Shippers(ByVal entity As AR_Shippers)
        Me.SendPropertyChanging
        entity.Main_AddressInfo = Nothing
    End Sub
End Class
