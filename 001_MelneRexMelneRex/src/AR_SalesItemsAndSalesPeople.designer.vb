Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_SalesItems
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _SalesItemID As String
    
    Private _UnitPrice As System.Nullable(Of Decimal)
    
    Private _GLAccount As System.Nullable(Of Long)
    
    Private _Taxable As System.Nullable(Of Boolean)
    
    Private _Description As String
    
    Private _ExtraDescription As String
    
    Private _Id As Long
    
    Private _DepartmentID As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
    
    Private _AR_InvoiceDetails As EntitySet(Of AR_InvoiceDetails)
    
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnSalesItemIDChanging(value As String)
    End Sub
    Partial Private Sub OnSalesItemIDChanged()
    End Sub
    Partial Private Sub OnUnitPriceChanging(value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnUnitPriceChanged()
    End Sub
    Partial Private Sub OnGLAccountChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnGLAccountChanged()
    End Sub
    Partial Private Sub OnTaxableChanging(value As System.Nullable(Of Boolean))
    End Sub
    Partial Private Sub OnTaxableChanged()
    End Sub
    Partial Private Sub OnDescriptionChanging(value As String)
    End Sub
    Partial Private Sub OnDescriptionChanged()
    End Sub
    Partial Private Sub OnExtraDescriptionChanging(value As String)
    End Sub
    Partial Private Sub OnExtraDescriptionChanged()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnDepartmentIDChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnDepartmentIDChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    #End Region
    
    Public Sub New()
        MyBase.New
        Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)
        Me._AR_InvoiceDetails = New EntitySet(Of AR_InvoiceDetails)(AddressOf Me.attach_AR_InvoiceDetails, AddressOf Me.detach_AR_InvoiceDetails)
        Me.OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesItemID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property SalesItemID() As String
        Get
            Return Me._SalesItemID
        End Get
        Set
            If (String.Equals(Me._SalesItemID, value) = false) Then
                Me.OnSalesItemIDChanging(value)
                Me.SendPropertyChanging
                Me._SalesItemID = value
                Me.SendPropertyChanged("SalesItemID")
                Me.OnSalesItemIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UnitPrice", DbType:="Decimal(18,2)")>  _
    Public Property UnitPrice() As System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            If ((Me._UnitPrice.Equals(value) = false)  _
                        OrElse (Me._UnitPrice.HasValue = false AndAlso value.HasValue = true)) Then
                Me.OnUnitPriceChanging(value)
                Me.SendPropertyChanging
                Me._UnitPrice = value
                Me.SendPropertyChanged("UnitPrice")
                Me.OnUnitPriceChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLAccount", DbType:="BigInt")>  _
    Public Property GLAccount() As System.Nullable(Of Long)
        Get
            Return Me._GLAccount
        End Get
        Set
            If ((Me._GLAccount.Equals(value) = false)  _
                        OrElse (Me._GLAccount.HasValue = false AndAlso value.HasValue = true)) Then
                If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnGLAccountChanging(value)
                Me.SendPropertyChanging
                Me._GLAccount = value
                Me.SendPropertyChanged("GLAccount")
                Me.OnGLAccountChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Taxable", DbType:="Bit")>  _
    Public Property Taxable() As System.Nullable(Of Boolean)
        Get
            Return Me._Taxable
        End Get
        Set
            If ((Me._Taxable.Equals(value) = false)  _
                        OrElse (Me._Taxable.HasValue = false AndAlso value.HasValue = true)) Then
                Me.OnTaxableChanging(value)
                Me.SendPropertyChanging
                Me._Taxable = value
                Me.SendPropertyChanged("Taxable")
                Me.OnTaxableChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)")>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            If (String.Equals(Me._Description, value) = false) Then
                Me.OnDescriptionChanging(value)
                Me.SendPropertyChanging
                Me._Description = value
                Me.SendPropertyChanged("Description")
                Me.OnDescriptionChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExtraDescription", DbType:="NVarChar(255)")>  _
    Public Property ExtraDescription() As String
        Get
            Return Me._ExtraDescription
        End Get
        Set
            If (String.Equals(Me._ExtraDescription, value) = false) Then
                Me.OnExtraDescriptionChanging(value)
                Me.SendPropertyChanging
                Me._ExtraDescription = value
                Me.SendPropertyChanged("ExtraDescription")
                Me.OnExtraDescriptionChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
    Public Property DepartmentID() As System.Nullable(Of Long)
        Get
            Return Me._DepartmentID
        End Get
        Set
            If ((Me._DepartmentID.Equals(value) = false)  _
                        OrElse (Me._DepartmentID.HasValue = false AndAlso value.HasValue = true)) Then
                Me.OnDepartmentIDChanging(value)
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
                Me.OnDepartmentIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If ((Me._CreateDate.Equals(value) = false)  _
                        OrElse (Me._CreateDate.HasValue = false AndAlso value.HasValue = true)) Then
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
            If ((Me._ChangedDate.Equals(value) = false)  _
                        OrElse (Me._ChangedDate.HasValue = false AndAlso value.HasValue = true)) Then
                Me.OnChangedDateChanging(value)
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
                Me.OnChangedDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_GLAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="GLAccount", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.AR_SalesItems.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AR_SalesItems.Add(Me)
                    Me._GLAccount = value.Id
                Else
                    Me._GLAccount = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idSalesItem", Storage:="_AR_InvoiceDetails", ThisKey:="Id", OtherKey:="SalesItemID", DeleteRule:="NO ACTION")>  _
    Public Property AR_InvoiceDetails() As EntitySet(Of AR_InvoiceDetails)
        Get
            Return Me._AR_InvoiceDetails
        End Get
        Set
            Me._AR_InvoiceDetails.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        entity.AR_SalesItems = Me
    End Sub
    
    Private Sub detach_AR_InvoiceDetails(ByVal entity As AR_InvoiceDetails)
        Me.SendPropertyChanging
        entity.AR_SalesItems = Nothing
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_SalesPeople
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _SalesPersonID As String
    
    Private _SSN As String
    
    Private _FName As String
    
    Private _MName As String
    
    Private _LName As String
    
    Private _Id As Long
    
    Private _AddressID As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    Private _AR_Invoices As EntitySet(Of AR_Invoices)
    
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnSalesPersonIDChanging(value As String)
    End Sub
    Partial Private Sub OnSalesPersonIDChanged()
    End Sub
    Partial Private Sub OnSSNChanging(value As String)
    End Sub
    Partial Private Sub OnSSNChanged()
    End Sub
    Partial Private Sub OnFNameChanging(value As String)
    End Sub
    Partial Private Sub OnFNameChanged()
    End Sub
    Partial Private Sub OnMNameChanging(value As String)
    End Sub
    Partial Private Sub OnMNameChanged()
    End Sub
    Partial Private Sub OnLNameChanging(value As String)
    End Sub
    Partial Private Sub OnLNameChanged()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnAddressIDChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnAddressIDChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    #End Region
    
    Public Sub New()
        MyBase.New
        Me._Main_AddressInfo = New EntityRef(Of Main_AddressInfo)
        Me._AR_Invoices = New EntitySet(Of AR_Invoices)(AddressOf Me.attach_AR_Invoices, AddressOf Me.detach_AR_Invoices)
        Me.OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesPersonID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property SalesPersonID() As String
        Get
            Return Me._SalesPersonID
        End Get
        Set
            If (String.Equals(Me._SalesPersonID, value) = false) Then
                Me.OnSalesPersonIDChanging(value)
                Me.SendPropertyChanging
                Me._SalesPersonID = value
                Me.SendPropertyChanged("SalesPersonID")
                Me.OnSalesPersonIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SSN", DbType:="NVarChar(30)")>  _
    Public Property SSN() As String
        Get
            Return Me._SSN
        End Get
        Set
            If (String.Equals(Me._SSN, value) = false) Then
                Me.OnSSNChanging(value)
                Me.SendPropertyChanging
                Me._SSN = value
                Me.SendPropertyChanged("SSN")
                Me.OnSSNChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FName", DbType:="NVarChar(30)")>  _
    Public Property FName() As String
        Get
            Return Me._FName
        End Get
        Set
            If (String.Equals(Me._FName, value) = false) Then
                Me.OnFNameChanging(value)
                Me.SendPropertyChanging
                Me._FName = value
                Me.SendPropertyChanged("FName")
                Me.OnFNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MName", DbType:="NVarChar(30)")>  _
    Public Property MName() As String
        Get
            Return Me._MName
        End Get
        Set
            If (String.Equals(Me._MName, value) = false) Then
                Me.OnMNameChanging(value)
                Me.SendPropertyChanging
                Me._MName = value
                Me.SendPropertyChanged("MName")
                Me.OnMNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LName", DbType:="NVarChar(50)")>  _
    Public Property LName() As String
        Get
            Return Me._LName
        End Get
        Set
            If (String.Equals(Me._LName, value) = false) Then
                Me.OnLNameChanging(value)
                Me.SendPropertyChanging
                Me._LName = value
                Me.SendPropertyChanged("LName")
                Me.OnLNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressID", DbType:="BigInt")>  _
    Public Property AddressID() As System.Nullable(Of Long)
        Get
            Return Me._AddressID
        End Get
        Set
            If ((Me._AddressID.Equals(value) = false)  _
                        OrElse (Me._AddressID.HasValue = false AndAlso value.HasValue = true)) Then
                If Me._Main_AddressInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnAddressIDChanging(value)
                Me.SendPropertyChanging
                Me._AddressID = value
                Me.SendPropertyChanged("AddressID")
                Me.OnAddressIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If ((Me._CreateDate.Equals(value) = false)  _
                        OrElse (Me._CreateDate.HasValue = false AndAlso value.HasValue = true)) Then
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
            If ((Me._ChangedDate.Equals(value) = false)  _
                        OrElse (Me._ChangedDate.HasValue = false AndAlso value.HasValue = true)) Then
                Me.OnChangedDateChanging(value)
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
                Me.OnChangedDateChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="AddressID,AddressID,AddressID,AddressID,AddressID,AddressID", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo() As Main_AddressInfo
        Get
            Return Me._Main_AddressInfo.Entity
        End Get
        Set
            Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Main_AddressInfo.Entity = Nothing
                    previousValue.AR_SalesPeople.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AR_SalesPeople.Add(Me)
                    Me._AddressID = value.Id
                Else
                    Me._AddressID = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesPeopleID", Storage:="_AR_Invoices", ThisKey:="Id", OtherKey:="SalesPersonID", DeleteRule:="NO ACTION")>  _
    Public Property AR_Invoices() As EntitySet(Of AR_Invoices)
        Get
            Return Me._AR_Invoices
        End Get
        Set
            Me._AR_Invoices.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_AR_Invoices(ByVal entity As AR_Invoices)
        Me.SendPropertyChanging
        entity.AR_SalesPeople = Me
    End Sub
    
    Private Sub detach_AR_Invoices(ByVal entity As AR_Invoices)
        Me.SendPropertyChanging
        entity.AR_SalesPeople = Nothing
    End Sub
End Class
