Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_Payments
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _CustomerID As Nullable(Of Long)

    Private _PaymentDate As Nullable(Of Date)

    Private _PaymentCheckNumber As String

    Private _PaymentAmount As Nullable(Of Decimal)

    Private _PaymentUsed As Nullable(Of Boolean)

    Private _CreateDate As Nullable(Of Date)

    Private _ChangedDate As Nullable(Of Date)

    Private _UserID As Nullable(Of Short)

    Private _PostID As Nullable(Of Long)

    Private _GLPosted As Nullable(Of Boolean)

    Private _AR_Customers As EntityRef(Of AR_Customers)

    Private _AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Partial Private Sub OnCreated()
    End Sub

    Public Sub New()

        MyBase.New
        Me._AR_Customers = New EntityRef(Of AR_Customers)()
        ' The EntitySet calls attach_AR_PaymentDetails when a detail is added and
        ' detach_AR_PaymentDetails when one is removed. The set is built before OnCreated, so the
        ' hook sees it.
        Me._AR_PaymentDetails = New EntitySet(Of AR_PaymentDetails)(AddressOf Me.attach_AR_PaymentDetails, AddressOf Me.detach_AR_PaymentDetails)
        OnCreated
    End Sub

    ''' <summary>
    ''' The database identity generates this key. AutoSync.OnInsert copies the generated value back
    ''' after insert, and a value set beforehand is not inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id As Long
        Get
            Return 0L
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
    Public Property CustomerID As Nullable(Of Long)
        Get
            Return Me._CustomerID
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' SQL DateTime cannot hold Date.MinValue or other very early dates, so an unknown date should
    ''' stay Nothing. The same applies to CreateDate and ChangedDate.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentDate", DbType:="DateTime")>  _
    Public Property PaymentDate As Nullable(Of Date)
        Get
            Return Me._PaymentDate
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' The column holds at most 20 characters, and a longer check number fails when changes are
    ''' submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentCheckNumber", DbType:="NVarChar(20)")>  _
    Public Property PaymentCheckNumber As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Two decimal places and up to 16 digits before the point, e.g. 1250.75 fits.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentAmount", DbType:="Decimal(18,2)")>  _
    Public Property PaymentAmount As Nullable(Of Decimal)
        Get
            Return Me._PaymentAmount
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' A nullable Bit keeps Nothing distinct from False, so callers checking whether a payment is
    ''' used must handle Nothing explicitly. GLPosted behaves the same way.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentUsed", DbType:="Bit")>  _
    Public Property PaymentUsed As Nullable(Of Boolean)
        Get
            Return Me._PaymentUsed
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate As Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate As Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' SmallInt matches Short, with a range of -32768 to 32767.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>  _
    Public Property UserID As Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID As Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPosted", DbType:="Bit")>  _
    Public Property GLPosted As Nullable(Of Boolean)
        Get
            Return Me._GLPosted
        End Get
        Set
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers As AR_Customers
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' One payment has many details, matched where a detail's PaymentID equals this Id. NO ACTION
    ''' declares that deleting a payment does not cascade to its detail rows.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PaymentID", Storage:="_AR_PaymentDetails", ThisKey:="Id", OtherKey:="PaymentID", DeleteRule:="NO ACTION")>  _
    Public Property AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property

    Protected Overridable Sub SendPropertyChanging()
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
    End Sub

    Private Sub attach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
    End Sub

    Private Sub detach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
    End Sub
End Class
