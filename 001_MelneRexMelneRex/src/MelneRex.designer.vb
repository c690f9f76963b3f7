Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_RangeOfAccounts
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CurrentAssets As System.Nullable(Of Double)
	
	Private _FixedAssets As System.Nullable(Of Double)
	
	Private _OtherAssets As System.Nullable(Of Double)
	
	Private _CurrentLiabilities As System.Nullable(Of Double)
	
	Private _LongLiabilities As System.Nullable(Of Double)
	
	Private _CapitalEquity As System.Nullable(Of Double)
	
	Private _SalesIncome As System.Nullable(Of Double)
	
	Private _CostSales As System.Nullable(Of Double)
	
	Private _OperatingExpenses As System.Nullable(Of Double)
	
	Private _OtherIncome As System.Nullable(Of Double)
	
	Private _OtherExpenses As System.Nullable(Of Double)
	
	Private _TaxMisc As System.Nullable(Of Double)
	
	Private _LastAccount As System.Nullable(Of Double)
	
	Private _Id As Long
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentAssets", DbType:="Float")>  _
	Public Property CurrentAssets() As System.Nullable(Of Double)
		Get
			Return Me._CurrentAssets
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FixedAssets", DbType:="Float")>  _
	Public Property FixedAssets() As System.Nullable(Of Double)
		Get
			Return Me._FixedAssets
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherAssets", DbType:="Float")>  _
	Public Property OtherAssets() As System.Nullable(Of Double)
		Get
			Return Me._OtherAssets
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentLiabilities", DbType:="Float")>  _
	Public Property CurrentLiabilities() As System.Nullable(Of Double)
		Get
			Return Me._CurrentLiabilities
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongLiabilities", DbType:="Float")>  _
	Public Property LongLiabilities() As System.Nullable(Of Double)
		Get
			Return Me._LongLiabilities
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CapitalEquity", DbType:="Float")>  _
	Public Property CapitalEquity() As System.Nullable(Of Double)
		Get
			Return Me._CapitalEquity
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesIncome", DbType:="Float")>  _
	Public Property SalesIncome() As System.Nullable(Of Double)
		Get
			Return Me._SalesIncome
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CostSales", DbType:="Float")>  _
	Public Property CostSales() As System.Nullable(Of Double)
		Get
			Return Me._CostSales
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OperatingExpenses", DbType:="Float")>  _
	Public Property OperatingExpenses() As System.Nullable(Of Double)
		Get
			Return Me._OperatingExpenses
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherIncome", DbType:="Float")>  _
	Public Property OtherIncome() As System.Nullable(Of Double)
		Get
			Return Me._OtherIncome
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherExpenses", DbType:="Float")>  _
	Public Property OtherExpenses() As System.Nullable(Of Double)
		Get
			Return Me._OtherExpenses
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxMisc", DbType:="Float")>  _
	Public Property TaxMisc() As System.Nullable(Of Double)
		Get
			Return Me._TaxMisc
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastAccount", DbType:="Float")>  _
	Public Property LastAccount() As System.Nullable(Of Double)
		Get
			Return Me._LastAccount
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_RecurringEntries
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CheckNumber As String
	
	Private _TotalAmount As System.Nullable(Of Decimal)
	
	Private _VendorItemDesc As String
	
	Private _AdditionalEntryDesc As String
	
	Private _Id As Long
	
	Private _EntryDate As System.Nullable(Of Date)
	
	Private _IdVendor As System.Nullable(Of Long)
	
	Private _IdJournal As System.Nullable(Of Long)
	
	Private _IdLedger As System.Nullable(Of Long)
	
	Private _GL_Ledger As EntityRef(Of GL_Ledger)
	
	Private _GL_Journal As EntityRef(Of GL_Journal)
	
	Private _GL_RecurringEntriesDetails As EntitySet(Of GL_RecurringEntriesDetails)
	
	Private _Main_Vendors As EntityRef(Of Main_Vendors)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(10)")>  _
	Public Property CheckNumber() As String
		Get
			Return Me._CheckNumber
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property TotalAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TotalAmount
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(50)")>  _
	Public Property VendorItemDesc() As String
		Get
			Return Me._VendorItemDesc
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdditionalEntryDesc", DbType:="NVarChar(100)")>  _
	Public Property AdditionalEntryDesc() As String
		Get
			Return Me._AdditionalEntryDesc
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")>  _
	Public Property EntryDate() As System.Nullable(Of Date)
		Get
			Return Me._EntryDate
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idVendor", Storage:="_IdVendor", DbType:="BigInt")>  _
	Public Property IdVendor() As System.Nullable(Of Long)
		Get
			Return Me._IdVendor
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idJournal", Storage:="_IdJournal", DbType:="BigInt")>  _
	Public Property IdJournal() As System.Nullable(Of Long)
		Get
			Return Me._IdJournal
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idLedger", Storage:="_IdLedger", DbType:="BigInt")>  _
	Public Property IdLedger() As System.Nullable(Of Long)
		Get
			Return Me._IdLedger
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Ledger() As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_Journal", ThisKey:="IdJournal,IdJournal", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Journal() As GL_Journal
		Get
			Return Me._GL_Journal.Entity
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecurringEntryId", Storage:="_GL_RecurringEntriesDetails", ThisKey:="Id", OtherKey:="IdRecurringEntries", DeleteRule:="NO ACTION")>  _
	Public Property GL_RecurringEntriesDetails() As EntitySet(Of GL_RecurringEntriesDetails)
		Get
			Return Me._GL_RecurringEntriesDetails
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="IdVendor,IdVendor,IdVendor", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Vendors() As Main_Vendors
		Get
			Return Me._Main_Vendors.Entity
		End Get
		Set
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	Private Sub GL_RecurringEntriesDetails_Attach(ByVal entity As GL_RecurringEntriesDetails)
		entity.GL_RecurringEntries = Me
	End Sub
	
	Private Sub GL_RecurringEntriesDetails_Detach(ByVal entity As GL_RecurringEntriesDetails)
		entity.GL_RecurringEntries = Nothing
	End Sub
End Class
