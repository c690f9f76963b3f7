<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_SalesTaxes
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _SalesTaxID As String
    
    Private _Description As String
    
    Private _SalesTaxRate As Single
    
    Private _Id As Long
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _AR_Customers As System.Data.Linq.EntitySet(Of AR_Customers)
    
    Private _AR_SecondLocation As System.Data.Linq.EntitySet(Of AR_SecondLocation)
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnSalesTaxIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnSalesTaxIDChanged()
    End Sub
    Partial Private Sub OnDescriptionChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnDescriptionChanged()
    End Sub
    Partial Private Sub OnSalesTaxRateChanging(ByVal value As Single)
    End Sub
    Partial Private Sub OnSalesTaxRateChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    
    Public Sub New()
        MyBase.New
        Me._AR_Customers = New System.Data.Linq.EntitySet(Of AR_Customers)(AddressOf Me.attach_AR_Customers, AddressOf Me.detach_AR_Customers)
        Me._AR_SecondLocation = New System.Data.Linq.EntitySet(Of AR_SecondLocation)(AddressOf Me.attach_AR_SecondLocation, AddressOf Me.detach_AR_SecondLocation)
        OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxID", DbType:="NVarChar(8)")>  _
    Public Property SalesTaxID() As String
        Get
            Return Me._SalesTaxID
        End Get
        Set
            If (Object.Equals(Me._SalesTaxID, value) = false) Then
                Me.OnSalesTaxIDChanging(value)
                Me.SendPropertyChanging
                Me._SalesTaxID = value
                Me.SendPropertyChanged("SalesTaxID")
                Me.OnSalesTaxIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(30)")>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            If (Object.Equals(Me._Description, value) = false) Then
                Me.OnDescriptionChanging(value)
                Me.SendPropertyChanging
                Me._Description = value
                Me.SendPropertyChanged("Description")
                Me.OnDescriptionChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxRate", DbType:="Real NOT NULL")>  _
    Public Property SalesTaxRate() As Single
        Get
            Return Me._SalesTaxRate
        End Get
        Set
            If ((Me._SalesTaxRate = value)  _
                        = false) Then
                Me.OnSalesTaxRateChanging(value)
                Me.SendPropertyChanging
                Me._SalesTaxRate = value
                Me.SendPropertyChanged("SalesTaxRate")
                Me.OnSalesTaxRateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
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
    Public Property ChangedDate() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_Customers", ThisKey:="Id,Id", OtherKey:="IdSalesTaxes,IdSalesTaxes", DeleteRule:="NO ACTION")>  _
    Public Property AR_Customers() As System.Data.Linq.EntitySet(Of AR_Customers)
        Get
            Return Me._AR_Customers
        End Get
        Set
            Me._AR_Customers.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id", OtherKey:="IdSalesTaxes,IdSalesTaxes", DeleteRule:="NO ACTION")>  _
    Public Property AR_SecondLocation() As System.Data.Linq.EntitySet(Of AR_SecondLocation)
        Get
            Return Me._AR_SecondLocation
        End Get
        Set
            Me._AR_SecondLocation.Assign(value)
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
    
    Private Sub attach_AR_Customers(ByVal entity As AR_Customers)
        Me.SendPropertyChanging
        entity.AR_SalesTaxes = Me
    End Sub
    
    Private Sub detach_AR_Customers(ByVal entity As AR_Customers)
        Me.SendPropertyChanging
        entity.AR_SalesTaxes = Nothing
    End Sub
    
    Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        entity.AR_SalesTaxes = Me
    End Sub
    
    Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
        Me.SendPropertyChanging
        entity.AR_SalesTaxes = Nothing
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_SecondLocation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _ShipID As String
    
    Private _ShipName As String
    
    Private _SalesTaxStatus As System.Nullable(Of Short)
    
    Private _Id As Long
    
    Private _IdAddress As System.Nullable(Of Long)
    
    Private _IdCustomer As System.Nullable(Of Long)
    
    Private _IdSalesTaxes As System.Nullable(Of Long)
    
    Private _IdDepartment As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _Main_AddressInfo As System.Data.Linq.EntityRef(Of Main_AddressInfo)
    
    Private _AR_Customers As System.Data.Linq.EntityRef(Of AR_Customers)
    
    Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)
    
    Private _AR_SalesTaxes As System.Data.Linq.EntityRef(Of AR_SalesTaxes)
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnShipIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipIDChanged()
    End Sub
    Partial Private Sub OnShipNameChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipNameChanged()
    End Sub
    Partial Private Sub OnSalesTaxStatusChanging(ByVal value As System.Nullable(Of Short))
    End Sub
    Partial Private Sub OnSalesTaxStatusChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnIdAddressChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdAddressChanged()
    End Sub
    Partial Private Sub OnIdCustomerChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdCustomerChanged()
    End Sub
    Partial Private Sub OnIdSalesTaxesChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdSalesTaxesChanged()
    End Sub
    Partial Private Sub OnIdDepartmentChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdDepartmentChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    
    Public Sub New()
        MyBase.New
        Me._Main_AddressInfo = New System.Data.Linq.EntityRef(Of Main_AddressInfo)()
        Me._AR_Customers = New System.Data.Linq.EntityRef(Of AR_Customers)()
        Me._Main_Departments = New System.Data.Linq.EntityRef(Of Main_Departments)()
        Me._AR_SalesTaxes = New System.Data.Linq.EntityRef(Of AR_SalesTaxes)()
        OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipID", DbType:="NVarChar(8)")>  _
    Public Property ShipID() As String
        Get
            Return Me._ShipID
        End Get
        Set
            If (Object.Equals(Me._ShipID, value) = false) Then
                Me.OnShipIDChanging(value)
                Me.SendPropertyChanging
                Me._ShipID = value
                Me.SendPropertyChanged("ShipID")
                Me.OnShipIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipName", DbType:="NVarChar(50)")>  _
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set
            If (Object.Equals(Me._ShipName, value) = false) Then
                Me.OnShipNameChanging(value)
                Me.SendPropertyChanging
                Me._ShipName = value
                Me.SendPropertyChanged("ShipName")
                Me.OnShipNameChanged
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
    Public Property IdAddress() As System.Nullable(Of Long)
        Get
            Return Me._IdAddress
        End Get
        Set
            If (Me._IdAddress.Equals(value) = false) Then
                Me.OnIdAddressChanging(value)
                Me.SendPropertyChanging
                Me._IdAddress = value
                Me.SendPropertyChanged("IdAddress")
                Me.OnIdAddressChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idCustomer", Storage:="_IdCustomer", DbType:="BigInt")>  _
    Public Property IdCustomer() As System.Nullable(Of Long)
        Get
            Return Me._IdCustomer
        End Get
        Set
            If (Me._IdCustomer.Equals(value) = false) Then
                Me.OnIdCustomerChanging(value)
                Me.SendPropertyChanging
                Me._IdCustomer = value
                Me.SendPropertyChanged("IdCustomer")
                Me.OnIdCustomerChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idSalesTaxes", Storage:="_IdSalesTaxes", DbType:="BigInt")>  _
    Public Property IdSalesTaxes() As System.Nullable(Of Long)
        Get
            Return Me._IdSalesTaxes
        End Get
        Set
            If (Me._IdSalesTaxes.Equals(value) = false) Then
                Me.OnIdSalesTaxesChanging(value)
                Me.SendPropertyChanging
                Me._IdSalesTaxes = value
                Me.SendPropertyChanged("IdSalesTaxes")
                Me.OnIdSalesTaxesChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
    Public Property IdDepartment() As System.Nullable(Of Long)
        Get
            Return Me._IdDepartment
        End Get
        Set
            If (Me._IdDepartment.Equals(value) = false) Then
                Me.OnIdDepartmentChanging(value)
                Me.SendPropertyChanging
                Me._IdDepartment = value
                Me.SendPropertyChanged("IdDepartment")
                Me.OnIdDepartmentChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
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
    Public Property ChangedDate() As System.Nullable(Of Date)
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
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Main_AddressInfo.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.AR_SecondLocation.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_SecondLocation.Add(Me)
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="IdCustomer,IdCustomer,IdCustomer,IdCustomer,IdCustomer", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers() As AR_Customers
        Get
            Return Me._AR_Customers.Entity
        End Get
        Set
            Dim previousValue As AR_Customers = Me._AR_Customers.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AR_Customers.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.AR_SecondLocation.Remove(Me)
                End If
                Me._AR_Customers.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_SecondLocation.Add(Me)
                End If
                Me.SendPropertyChanged("AR_Customers")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Main_Departments.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.AR_SecondLocation.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_SecondLocation.Add(Me)
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_SalesTaxes", ThisKey:="IdSalesTaxes,IdSalesTaxes", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property AR_SalesTaxes() As AR_SalesTaxes
        Get
            Return Me._AR_SalesTaxes.Entity
        End Get
        Set
            Dim previousValue As AR_SalesTaxes = Me._AR_SalesTaxes.Entity
            If ((previousValue Is value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AR_SalesTaxes.Entity = Nothing
                If (Not (previousValue) Is Nothing) Then
                    previousValue.AR_SecondLocation.Remove(Me)
                End If
                Me._AR_SalesTaxes.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_SecondLocation.Add(Me)
                End If
                Me.SendPropertyChanged("AR_SalesTaxes")
            End If
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
