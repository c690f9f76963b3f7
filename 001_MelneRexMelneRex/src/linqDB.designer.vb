Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_AccountsGL
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _Debit As Global.System.Nullable(Of Long)

    Private _Credit As Global.System.Nullable(Of Long)

    Private _CreateDate As Global.System.Nullable(Of Date)

    Private _ChangeDate As Global.System.Nullable(Of Date)

    Private _GL_ChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

    Private _DebitGL_ChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

    Public Sub New()
    End Sub


    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>  _
    Public Property Id() As Long
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Debit", DbType:="BigInt")>  _
    Public Property Debit() As Global.System.Nullable(Of Long)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="BigInt")>  _
    Public Property Credit() As Global.System.Nullable(Of Long)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As Global.System.Nullable(Of Date)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeDate", DbType:="DateTime")>  _
    Public Property ChangeDate() As Global.System.Nullable(Of Date)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_CreditID", Storage:="_GL_ChartOfAccounts", ThisKey:="Credit", OtherKey:="Id", IsForeignKey:=True)>
    Public Property GL_ChartOfAccounts As GL_ChartOfAccounts
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_DebitID", Storage:="_DebitGL_ChartOfAccounts", ThisKey:="Debit", OtherKey:="Id", IsForeignKey:=True)>
    Public Property DebitGL_ChartOfAccounts As GL_ChartOfAccounts
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_CreditDetails
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Amount As Global.System.Nullable(Of Decimal)

    Private _Date As Global.System.Nullable(Of Date)

    Private _CheckNumber As String

    Private _InvoiceNumber As String

    Private _InvoicePostID As String

    Private _AppliedToPaymentID As String

    Private _OriginatedFromInvoiceID As String

    Private _PaymentPostID As String

    Private _OriginatedFromInvoiceNumber As String

    Private _GLPostDate As Global.System.Nullable(Of Date)

    Private _GLPostID As String

    Private _PostedGL As Global.System.Nullable(Of Boolean)

    Private _CreditMemo As String

    Private _Id As Long

    Private _CreditID As Global.System.Nullable(Of Long)

    Private _AR_Credits As Global.System.Data.Linq.EntityRef(Of AR_Credits)

    Public Sub New()
    End Sub


    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As Global.System.Nullable(Of Decimal)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Date", Storage:="_Date", DbType:="DateTime")>  _
    Public Property [Date]() As Global.System.Nullable(Of Date)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(20)")>  _
    Public Property CheckNumber() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoicePostID", DbType:="NVarChar(20)")>  _
    Public Property InvoicePostID() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppliedToPaymentID", DbType:="NVarChar(20)")>  _
    Public Property AppliedToPaymentID() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginatedFromInvoiceID", DbType:="NVarChar(20)")>  _
    Public Property OriginatedFromInvoiceID() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentPostID", DbType:="NVarChar(20)")>  _
    Public Property PaymentPostID() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginatedFromInvoiceNumber", DbType:="NVarChar(20)")>  _
    Public Property OriginatedFromInvoiceNumber() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPostDate", DbType:="DateTime")>  _
    Public Property GLPostDate() As Global.System.Nullable(Of Date)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPostID", DbType:="NVarChar(15)")>  _
    Public Property GLPostID() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostedGL", DbType:="Bit")>  _
    Public Property PostedGL() As Global.System.Nullable(Of Boolean)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditMemo", DbType:="NVarChar(250)")>  _
    Public Property CreditMemo() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>  _
    Public Property Id() As Long
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditID", DbType:="BigInt")>  _
    Public Property CreditID() As Global.System.Nullable(Of Long)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property


    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditID", Storage:="_AR_Credits", ThisKey:="CreditID", OtherKey:="Id", IsForeignKey:=True)>
    Public Property AR_Credits As AR_Credits
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

End Class
