Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_Shippers
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ShipperID As String
    
    Private _Name As String
    
    Private _CustomerCode As String
    
    Private _Website As String
    
    Private _Id As Long
    
    Private _IdAddress As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    Private _AR_Invoices As EntitySet(Of AR_Invoices)
    
    #Region "Extensibility Method Declarations"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnShipperIDChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnShipperIDChanged()
    End Sub
    Partial Private Sub OnNameChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnNameChanged()
    End Sub
    Partial Private Sub OnCustomerCodeChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnCustomerCodeChanged()
    End Sub
    Partial Private Sub OnWebsiteChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnWebsiteChanged()
    End Sub
    Partial Private Sub OnIdChanging(ByVal value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnIdAddressChanging(ByVal value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnIdAddressChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    #End Region
    
    Public Sub New()
        MyBase.New
        Me._Main_AddressInfo = CType(Nothing,EntityRef(Of Main_AddressInfo))
        Me._AR_Invoices = New EntitySet(Of AR_Invoices)(AddressOf Me.attach_AR_Invoices, AddressOf Me.detach_AR_Invoices)
        OnCreated
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipperID", DbType:="NVarChar(8)")>  _
    Public Property ShipperID() As String
        Get
            Return Me._ShipperID
        End Get
        Set
            If (String.CompareOrdinal(Me._ShipperID, value) <> 0) Then
                Me.OnShipperIDChanging(value)
                Me.SendPropertyChanging
                Me._ShipperID = value
                Me.SendPropertyChanged("ShipperID")
                Me.OnShipperIDChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="NVarChar(50)")>  _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set
            If (String.CompareOrdinal(Me._Name, value) <> 0) Then
                Me.OnNameChanging(value)
                Me.SendPropertyChanging
                Me._Name = value
                Me.SendPropertyChanged("Name")
                Me.OnNameChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerCode", DbType:="NVarChar(30)")>  _
    Public Property CustomerCode() As String
        Get
            Return Me._CustomerCode
        End Get
        Set
            If (String.CompareOrdinal(Me._CustomerCode, value) <> 0) Then
                Me.OnCustomerCodeChanging(value)
                Me.SendPropertyChanging
                Me._CustomerCode = value
                Me.SendPropertyChanged("CustomerCode")
                Me.OnCustomerCodeChanged
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Website", DbType:="NVarChar(50)")>  _
    Public Property Website() As String
        Get
            Return Me._Website
        End Get
        Set
            If (String.CompareOrdinal(Me._Website, value) <> 0) Then
                Me.OnWebsiteChanging(value)
                Me.SendPropertyChanging
                Me._Website = value
                Me.SendPropertyChanged("Website")
                Me.OnWebsiteChanged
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
    Public Property IdAddress() As System.Nullable(Of Long)
        Get
            Return Me._IdAddress
        End Get
        Set
            If (Me._IdAddress.Equals(value) = false) Then
                If Me._Main_AddressInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnIdAddressChanging(value)
                Me.SendPropertyChanging
                Me._IdAddress = value
                Me.SendPropertyChanged("IdAddress")
                Me.OnIdAddressChanged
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
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShipperAddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress", OtherKey:="Id", IsForeignKey:=true)>  _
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
                    previousValue.AR_Shippers.Remove(Me)
                End If
                Me._Main_AddressInfo.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_Shippers.Add(Me)
                    Me._IdAddress = value.Id
                Else
                    Me._IdAddress = CType(Nothing,Long?)
                End If
                Me.SendPropertyChanged("Main_AddressInfo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShippersID", Storage:="_AR_Invoices", ThisKey:="Id", OtherKey:="ShippedInfoID", DeleteRule:="NO ACTION")>  _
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
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    
    Private Sub attach_AR_Invoices(ByVal entity As AR_Invoices)
        Me.SendPropertyChanging
        entity.AR_Shippers = Me
    End Sub
    
    Private Sub detach_AR_Invoices(ByVal entity As AR_Invoices)
        Me.SendPropertyChanging
        entity.AR_Shippers = Nothing
    End Sub
End Class
