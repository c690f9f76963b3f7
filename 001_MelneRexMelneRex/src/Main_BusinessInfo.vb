Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' No Name is given, so the table name defaults to the class name. Implementing
''' INotifyPropertyChanging lets the DataContext track edits from change notices rather than by
''' keeping copies of the original values.
''' </summary>
<Table()>  _
Public Class Main_BusinessInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _BusinessID As String
    
    Private _FederalID As String
    
    Private _BusinessName As String
    
    Private _OwnerName As String
    
    Private _IdAddressInfo As System.Nullable(Of Long)
    
    Private _CustomerOwner As String
    
    Private _ActiveCompany As System.Nullable(Of Boolean)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _AlternativeCompanyID As String
    
    Private _NameOfBank As String
    
    Private _RoutingOrTransitNumber As String
    
    Private _AccountNumber As String
    
    Private _OverrideOriginName As String
    
    Private _OverrideOriginNumber As String
    
    Private _OverrideRoutingOrTransitNumber As String
    
    Private _FederalReserveNumber As String
    
    Private _EFTPSPhone As String
    
    Private _EFTPSPin As String
    
    Private _DirectDepositName As String
    
    Private _Id As Long
    
    Private _SignerName As String
    
    Private _SignerTitle As String
    
    Private _SignerPhome As String
    
    Private _SoleProprietorSSN As String
    
    ''' <summary>
    ''' EntityRef holds the related address for the association below, so LINQ to SQL can load it
    ''' when it is first read instead of with every business row.
    ''' </summary>
    Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The column is NOT NULL and CanBeNull is false, so a Nothing value fails when changes are
    ''' submitted. At most 8 characters fit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessID", DbType:="NVarChar(8) NOT NULL", CanBeNull:=false)>  _
    Public Property BusinessID As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' Storage names the private field that LINQ to SQL reads and writes directly when it loads
    ''' rows, bypassing the property. Renaming a backing field requires changing its Storage value
    ''' too. Widths such as 12 here are the column limits, and longer strings are rejected on
    ''' submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalID", DbType:="NVarChar(12)")>  _
    Public Property FederalID As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BusinessName", DbType:="NVarChar(40)")>  _
    Public Property BusinessName As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OwnerName", DbType:="NVarChar(40)")>  _
    Public Property OwnerName As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable because the BigInt column allows NULL. Nothing means the business has no address
    ''' linked. The column is spelled "idAddressInfo" in the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddressInfo", Storage:="_IdAddressInfo", DbType:="BigInt")>  _
    Public Property IdAddressInfo As System.Nullable(Of Long)
        Get
            Return Me._IdAddressInfo
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerOwner", DbType:="NVarChar(10)")>  _
    Public Property CustomerOwner As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Bit, so a company can be active, inactive, or unset.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActiveCompany", DbType:="Bit")>  _
    Public Property ActiveCompany As System.Nullable(Of Boolean)
        Get
            Return Me._ActiveCompany
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternativeCompanyID", DbType:="NVarChar(15)")>  _
    Public Property AlternativeCompanyID As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NameOfBank", DbType:="NVarChar(30)")>  _
    Public Property NameOfBank As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RoutingOrTransitNumber", DbType:="NVarChar(30)")>  _
    Public Property RoutingOrTransitNumber As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(30)")>  _
    Public Property AccountNumber As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideOriginName", DbType:="NVarChar(30)")>  _
    Public Property OverrideOriginName As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideOriginNumber", DbType:="NVarChar(30)")>  _
    Public Property OverrideOriginNumber As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OverrideRoutingOrTransitNumber", DbType:="NVarChar(30)")>  _
    Public Property OverrideRoutingOrTransitNumber As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalReserveNumber", DbType:="NVarChar(15)")>  _
    Public Property FederalReserveNumber As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFTPSPhone", DbType:="NVarChar(30)")>  _
    Public Property EFTPSPhone As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most 4 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFTPSPin", DbType:="NVarChar(4)")>  _
    Public Property EFTPSPin As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DirectDepositName", DbType:="NVarChar(30)")>  _
    Public Property DirectDepositName As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' This is the primary key, mapped to column "id". The DataContext tracks loaded rows by this
    ''' value. Because it is a non-nullable Long, a new object starts at 0 until a value is
    ''' assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL", IsPrimaryKey:=true)>  _
    Public Property Id As Long
        Get
            Return 0L
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerName", DbType:="NVarChar(30)")>  _
    Public Property SignerName As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerTitle", DbType:="NVarChar(30)")>  _
    Public Property SignerTitle As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignerPhome", DbType:="NVarChar(30)")>  _
    Public Property SignerPhome As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SoleProprietorSSN", DbType:="NVarChar(30)")>  _
    Public Property SoleProprietorSSN As String
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    ''' <summary>
    ''' The foreign key lives on this side: IdAddressInfo on this row is matched against Id on
    ''' Main_AddressInfo. Changing either key name here without changing the other breaks the link.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property Main_AddressInfo As Main_AddressInfo
        Get
            Return Nothing
        End Get
        Set
             
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        
    End Sub
End Class
