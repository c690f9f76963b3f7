Option Strict On
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class Main_Vendors
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _AccountNumber As String

    Private _Comments As String

    Private _FederalID As String

    Private _PaymentTermsDays As System.Nullable(Of Integer)

    Private _DiscountPercentage As System.Nullable(Of Single)

    Private _DaysForDiscount As System.Nullable(Of Integer)

    Private _Type1099 As String

    Private _BoxNumber1099 As String

    Private _VendorName As String

    Private _VendorID As String

    Private _Id As Long

    Private _IdAddressInfo As System.Nullable(Of Long)

    Private _ActiveVendor As System.Nullable(Of Boolean)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _Main_AddressInfo As System.Data.Linq.EntityRef(Of Main_AddressInfo)

    Private _AP_Ledger As System.Data.Linq.EntitySet(Of AP_Ledger)

    Private _GL_Ledger As System.Data.Linq.EntitySet(Of GL_Ledger)

    Private _GL_RecurringEntries As System.Data.Linq.EntitySet(Of GL_RecurringEntries)

    Private _Main_VendorDetails As System.Data.Linq.EntitySet(Of Main_VendorDetails)

    Partial Private Sub OnCreated()
    End Sub

    Public Sub New()
        MyBase.New
        Me._Main_AddressInfo = CType(Nothing,System.Data.Linq.EntityRef(Of Main_AddressInfo))
        Me._AP_Ledger = New System.Data.Linq.EntitySet(Of AP_Ledger)(AddressOf Me.attach_AP_Ledger, AddressOf Me.detach_AP_Ledger)
        Me._GL_Ledger = New System.Data.Linq.EntitySet(Of GL_Ledger)(AddressOf Me.attach_GL_Ledger, AddressOf Me.detach_GL_Ledger)
        Me._GL_RecurringEntries = New System.Data.Linq.EntitySet(Of GL_RecurringEntries)(AddressOf Me.attach_GL_RecurringEntries, AddressOf Me.detach_GL_RecurringEntries)
        Me._Main_VendorDetails = New System.Data.Linq.EntitySet(Of Main_VendorDetails)(AddressOf Me.attach_Main_VendorDetails, AddressOf Me.detach_Main_VendorDetails)
        OnCreated
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
    Public Property AccountNumber() As String
        Get
            Return Me._AccountNumber
        End Get
        Set
            If (Not (Me._AccountNumber = value)) Then
                Me.SendPropertyChanging
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Comments", DbType:="NVarChar(50)")>  _
    Public Property Comments() As String
        Get
            Return Me._Comments
        End Get
        Set
            If (Not (Me._Comments = value)) Then
                Me.SendPropertyChanging
                Me._Comments = value
                Me.SendPropertyChanged("Comments")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalID", DbType:="NVarChar(30)")>  _
    Public Property FederalID() As String
        Get
            Return Me._FederalID
        End Get
        Set
            If (Not (Me._FederalID = value)) Then
                Me.SendPropertyChanging
                Me._FederalID = value
                Me.SendPropertyChanged("FederalID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentTermsDays", DbType:="Int")>  _
    Public Property PaymentTermsDays() As System.Nullable(Of Integer)
        Get
            Return Me._PaymentTermsDays
        End Get
        Set
            If (Not (Me._PaymentTermsDays.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._PaymentTermsDays = value
                Me.SendPropertyChanged("PaymentTermsDays")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DiscountPercentage", DbType:="Real")>  _
    Public Property DiscountPercentage() As System.Nullable(Of Single)
        Get
            Return Me._DiscountPercentage
        End Get
        Set
            If (Not (Me._DiscountPercentage.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._DiscountPercentage = value
                Me.SendPropertyChanged("DiscountPercentage")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DaysForDiscount", DbType:="Int")>  _
    Public Property DaysForDiscount() As System.Nullable(Of Integer)
        Get
            Return Me._DaysForDiscount
        End Get
        Set
            If (Not (Me._DaysForDiscount.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._DaysForDiscount = value
                Me.SendPropertyChanged("DaysForDiscount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Type1099", DbType:="NVarChar(10)")>  _
    Public Property Type1099() As String
        Get
            Return Me._Type1099
        End Get
        Set
            If (Not (Me._Type1099 = value)) Then
                Me.SendPropertyChanging
                Me._Type1099 = value
                Me.SendPropertyChanged("Type1099")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BoxNumber1099", DbType:="NVarChar(5)")>  _
    Public Property BoxNumber1099() As String
        Get
            Return Me._BoxNumber1099
        End Get
        Set
            If (Not (Me._BoxNumber1099 = value)) Then
                Me.SendPropertyChanging
                Me._BoxNumber1099 = value
                Me.SendPropertyChanged("BoxNumber1099")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorName", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property VendorName() As String
        Get
            Return Me._VendorName
        End Get
        Set
            If (Not (Me._VendorName = value)) Then
                Me.SendPropertyChanging
                Me._VendorName = value
                Me.SendPropertyChanged("VendorName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property VendorID() As String
        Get
            Return Me._VendorID
        End Get
        Set
            If (Not (Me._VendorID = value)) Then
                Me.SendPropertyChanging
                Me._VendorID = value
                Me.SendPropertyChanged("VendorID")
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
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddressInfo", Storage:="_IdAddressInfo", DbType:="BigInt")>  _
    Public Property IdAddressInfo() As System.Nullable(Of Long)
        Get
            Return Me._IdAddressInfo
        End Get
        Set
            If (Not (Me._IdAddressInfo.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._IdAddressInfo = value
                Me.SendPropertyChanged("IdAddressInfo")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActiveVendor", DbType:="Bit")>  _
    Public Property ActiveVendor() As System.Nullable(Of Boolean)
        Get
            Return Me._ActiveVendor
        End Get
        Set
            If (Not (Me._ActiveVendor.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._ActiveVendor = value
                Me.SendPropertyChanged("ActiveVendor")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Not (Me._CreateDate.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Not (Me._ChangedDate.Equals(value) = true)) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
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
                    previousValue.Main_Vendors.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.Main_Vendors.Add(Me)
                    Me._IdAddressInfo = value.Id
                Else
                    Me._IdAddressInfo = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idVendor", Storage:="_AP_Ledger", ThisKey:="Id", OtherKey:="IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property AP_Ledger() As System.Data.Linq.EntitySet(Of AP_Ledger)
        Get
            Return Me._AP_Ledger
        End Get
        Set
            Me._AP_Ledger.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_GL_Ledger", ThisKey:="Id,Id,Id", OtherKey:="IdVendor,IdVendor,IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property GL_Ledger() As System.Data.Linq.EntitySet(Of GL_Ledger)
        Get
            Return Me._GL_Ledger
        End Get
        Set
            Me._GL_Ledger.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_GL_RecurringEntries", ThisKey:="Id,Id,Id", OtherKey:="IdVendor,IdVendor,IdVendor", DeleteRule:="NO ACTION")>  _
    Public Property GL_RecurringEntries() As System.Data.Linq.EntitySet(Of GL_RecurringEntries)
        Get
            Return Me._GL_RecurringEntries
        End Get
        Set
            Me._GL_RecurringEntries.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_VendorDetails", ThisKey:="Id,Id,Id", OtherKey:="VendorID,VendorID,VendorID", DeleteRule:="NO ACTION")>  _
    Public Property Main_VendorDetails() As System.Data.Linq.EntitySet(Of Main_VendorDetails)
        Get
            Return Me._Main_VendorDetails
        End Get
        Set
            Me._Main_VendorDetails.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Private Sub attach_AP_Ledger(ByVal entity As AP_Ledger)

        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub

    Private Sub detach_AP_Ledger(ByVal entity As AP_Ledger)

        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub

    Private Sub attach_GL_Ledger(ByVal entity As GL_Ledger)

        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub

    Private Sub detach_GL_Ledger(ByVal entity As GL_Ledger)

        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub

    Private Sub attach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)

        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub

    Private Sub detach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)

        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub

    Private Sub attach_Main_VendorDetails(ByVal entity As Main_VendorDetails)

        Me.SendPropertyChanging
        entity.Main_Vendors = Me
    End Sub

    Private Sub detach_Main_VendorDetails(ByVal entity As Main_VendorDetails)

        Me.SendPropertyChanging
        entity.Main_Vendors = Nothing
    End Sub

End Class
