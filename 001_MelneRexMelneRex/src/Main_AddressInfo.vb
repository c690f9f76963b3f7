Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

''' <summary>
''' With no Name given, the table name is taken from the class name, Main_AddressInfo.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class Main_AddressInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Address1 As String

    Private _Address2 As String

    Private _City As String

    Private _State As String

    Private _Zip As String

    Private _Phone As String

    Private _Fax As String

    Private _Email As String

    Private _Id As Long

    Private _ContactPerson As String

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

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

    ''' <summary>
    ''' LINQ to SQL needs a public parameterless constructor to build instances when it reads
    ''' rows.
    ''' </summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' NVarChar(50) limits each address line to 50 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)")> _
    Public Property Address1() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="NVarChar(50)")> _
    Public Property Address2() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_City", DbType:="NVarChar(50)")> _
    Public Property City() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' The column holds at most two characters. Longer values do not fit and fail when the
    ''' change is written.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")> _
    Public Property State() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Postal codes up to 15 characters fit here, so ZIP+4 and longer foreign formats are
    ''' covered.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zip", DbType:="NVarChar(15)")> _
    Public Property Zip() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' The 15-character limit counts any formatting characters stored with the number, such as
    ''' dashes, spaces and parentheses.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Phone", DbType:="NVarChar(15)")> _
    Public Property Phone() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(15)")> _
    Public Property Fax() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)")> _
    Public Property Email() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' The database assigns this identity key on insert, and AutoSync.OnInsert reads it back
    ''' after SubmitChanges. A new record therefore has no meaningful key until it has been
    ''' submitted. The storage column is named "id" in lower case.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, _
     IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return 0
        End Get
        Set(ByVal value As Long)
        End Set
    End Property

    ''' <summary>
    ''' Like the other 50-character text fields, this accepts null, which is stored as NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContactPerson", DbType:="NVarChar(50)")> _
    Public Property ContactPerson() As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Null maps to a NULL DateTime column. A non-null value must fall within the SQL DateTime
    ''' range, which starts in 1753, so Date.MinValue cannot be stored.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
        End Set
    End Property

    ''' <summary>
    ''' This has the same range rule as CreateDate, and null is stored as NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
        End Set
    End Property

    ''' <summary>
    ''' DeleteRule is used only when LINQ to SQL generates the schema through CreateDatabase. It
    ''' does not change how deletes behave against an existing database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_Customers", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_Customers() As EntitySet(Of AR_Customers)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of AR_Customers))
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_SalesPeople", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="AddressID,AddressID,AddressID,AddressID,AddressID,AddressID", DeleteRule:="NO ACTION")> _
    Public Property AR_SalesPeople() As EntitySet(Of AR_SalesPeople)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of AR_SalesPeople))
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_SecondLocation() As EntitySet(Of AR_SecondLocation)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of AR_SecondLocation))
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_BusinessInfo", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", DeleteRule:="NO ACTION")> _
    Public Property Main_BusinessInfo() As EntitySet(Of Main_BusinessInfo)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of Main_BusinessInfo))
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_Vendors", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo,IdAddressInfo", DeleteRule:="NO ACTION")> _
    Public Property Main_Vendors() As EntitySet(Of Main_Vendors)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of Main_Vendors))
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_PR_EmployeeInfo", ThisKey:="Id,Id,Id,Id,Id,Id", OtherKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", DeleteRule:="NO ACTION")> _
    Public Property PR_EmployeeInfo() As EntitySet(Of PR_EmployeeInfo)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of PR_EmployeeInfo))
        End Set
    End Property

    ''' <summary>
    ''' This link uses its own association name and a single-column key pair. It joins this
    ''' record's Id to the shipper's IdAddress.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShipperAddressID", Storage:="_AR_Shippers", ThisKey:="Id", OtherKey:="IdAddress", DeleteRule:="NO ACTION")> _
    Public Property AR_Shippers() As EntitySet(Of AR_Shippers)
        Get
            Return Nothing
        End Get
        Set(ByVal value As EntitySet(Of AR_Shippers))
        End Set
    End Property

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Protected Overridable Sub SendPropertyChanging()
    End Sub

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
    End Sub

    Private Sub attach_AR_Customers(ByVal entity As AR_Customers)
    End Sub

    Private Sub detach_AR_Customers(ByVal entity As AR_Customers)
    End Sub

    Private Sub attach_AR_SalesPeople(ByVal entity As AR_SalesPeople)
    End Sub

    Private Sub detach_AR_SalesPeople(ByVal entity As AR_SalesPeople)
    End Sub

    Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
    End Sub

    Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
    End Sub

    Private Sub attach_Main_BusinessInfo(ByVal entity As Main_BusinessInfo)
    End Sub

    Private Sub detach_Main_BusinessInfo(ByVal entity As Main_BusinessInfo)
    End Sub

    Private Sub attach_Main_Vendors(ByVal entity As Main_Vendors)
    End Sub

    Private Sub detach_Main_Vendors(ByVal entity As Main_Vendors)
    End Sub

    Private Sub attach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
    End Sub

    Private Sub detach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
    End Sub

    Private Sub attach_AR_Shippers(ByVal entity As AR_Shippers)
    End Sub

    Private Sub detach_AR_Shippers(ByVal entity As AR_Shippers)
    End Sub
End Class
