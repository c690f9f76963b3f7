<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_RecurringChargesInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As  _
		System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _CustomerID As System.Nullable(Of Long)
	
	Private _PONumber As String
	
	Private _TotalAmount As System.Nullable(Of Decimal)
	
	Private _ShipToID As System.Nullable(Of Long)
	
	Private _TermsInfo As String
	
	Private _SalesTaxStatus As System.Nullable(Of Short)
	
	Private _TaxCodeID As System.Nullable(Of Long)
	
	Private _TaxRate As System.Nullable(Of Single)
	
	Private _FreightAmount As System.Nullable(Of Decimal)
	
	Private _TaxSalesAmount As System.Nullable(Of Decimal)
	
	Private _LastPostedDate As System.Nullable(Of Date)
	
	Private _RecurringDescription As String
	
	Private _ShippedViaID As System.Nullable(Of Long)
	
	Private _SalesPersonID As System.Nullable(Of Long)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _ShipperName As String
	
	Private _ShipToName As String
	
	Private _ShipToAddress1 As String
	
	Private _ShipToAddress2 As String
	
	Private _ShipToCity As String
	
	Private _ShipToState As String
	
	Private _ShipToZip As String
	
	Private _AR_Customers As System.Data.Linq.EntityRef(Of AR_Customers)
	
	Private _AR_RecurringChargesDetails As System.Data.Linq.EntitySet(Of AR_RecurringChargesDetails)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The database assigns this identity value; AutoSync.OnInsert copies it back after the row
	''' is inserted. A new record therefore reads 0 until its changes are submitted.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Null means no customer is linked. The AR_Customers association joins through this key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
	Public Property CustomerID() As System.Nullable(Of Long)
		Get
			Return Me._CustomerID
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The column holds at most 20 characters.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PONumber", DbType:="NVarChar(20)")>  _
	Public Property PONumber() As String
		Get
			Return Me._PONumber
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Money columns are Decimal(18,2), which stores two places after the point. For example,
	''' 12.345 cannot be kept as written.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property TotalAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TotalAmount
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToID", DbType:="BigInt")>  _
	Public Property ShipToID() As System.Nullable(Of Long)
		Get
			Return Me._ShipToID
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TermsInfo", DbType:="NVarChar(20)")>  _
	Public Property TermsInfo() As String
		Get
			Return Me._TermsInfo
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
	Public Property SalesTaxStatus() As System.Nullable(Of Short)
		Get
			Return Me._SalesTaxStatus
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxCodeID", DbType:="BigInt")>  _
	Public Property TaxCodeID() As System.Nullable(Of Long)
		Get
			Return Me._TaxCodeID
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The rate is single precision (Real), unlike the money columns, so it can carry binary
	''' rounding error. Rounding for stored amounts has to be done in Decimal.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxRate", DbType:="Real")>  _
	Public Property TaxRate() As System.Nullable(Of Single)
		Get
			Return Me._TaxRate
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FreightAmount", DbType:="Decimal(18,2)")>  _
	Public Property FreightAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._FreightAmount
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxSalesAmount", DbType:="Decimal(18,2)")>  _
	Public Property TaxSalesAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TaxSalesAmount
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' This column has no NOT NULL, so a record that has never been posted can keep Nothing
	''' here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastPostedDate", DbType:="DateTime")>  _
	Public Property LastPostedDate() As System.Nullable(Of Date)
		Get
			Return Me._LastPostedDate
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecurringDescription", DbType:="NVarChar(50)")>  _
	Public Property RecurringDescription() As String
		Get
			Return Me._RecurringDescription
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShippedViaID", DbType:="BigInt")>  _
	Public Property ShippedViaID() As System.Nullable(Of Long)
		Get
			Return Me._ShippedViaID
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesPersonID", DbType:="BigInt")>  _
	Public Property SalesPersonID() As System.Nullable(Of Long)
		Get
			Return Me._SalesPersonID
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipperName", DbType:="NVarChar(50)")>  _
	Public Property ShipperName() As String
		Get
			Return Me._ShipperName
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToName", DbType:="NVarChar(50)")>  _
	Public Property ShipToName() As String
		Get
			Return Me._ShipToName
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress1", DbType:="NVarChar(50)")>  _
	Public Property ShipToAddress1() As String
		Get
			Return Me._ShipToAddress1
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress2", DbType:="NVarChar(50)")>  _
	Public Property ShipToAddress2() As String
		Get
			Return Me._ShipToAddress2
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToCity", DbType:="NVarChar(50)")>  _
	Public Property ShipToCity() As String
		Get
			Return Me._ShipToCity
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The column holds only two characters.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToState", DbType:="NVarChar(2)")>  _
	Public Property ShipToState() As String
		Get
			Return Me._ShipToState
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The column holds up to 15 characters.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToZip", DbType:="NVarChar(15)")>  _
	Public Property ShipToZip() As String
		Get
			Return Me._ShipToZip
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' IsForeignKey marks this class as the side that holds the key (CustomerID), while
	''' AR_Customers holds the matching Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property AR_Customers() As AR_Customers
		Get
			Return Me._AR_Customers.Entity
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Detail rows point back here through their RecurringChargesID, which matches this
	''' record's Id. NO ACTION means removing this record does not cascade to those detail rows.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InfoID", Storage:="_AR_RecurringChargesDetails", ThisKey:="Id", OtherKey:="RecurringChargesID", DeleteRule:="NO ACTION")>  _
	Public Property AR_RecurringChargesDetails() As System.Data.Linq.EntitySet(Of AR_RecurringChargesDetails)
		Get
			' The collection itself is returned, so callers add and remove detail lines on
			' this EntitySet rather than replacing it.
			Return Me._AR_RecurringChargesDetails
		End Get
		Set
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
	End Sub
	
	Private Sub attach_AR_RecurringChargesDetails(ByVal entity As AR_RecurringChargesDetails)
	End Sub
	
	Private Sub detach_AR_RecurringChargesDetails(ByVal entity As AR_RecurringChargesDetails)
	End Sub
End Class
